namespace Elvovex.Charts
{
    /// <summary>
    /// Represents an axis label for the vertical axis of the chart.
    /// </summary>
    public class AxisLabel : AxisLabelBase
    {
        /// <summary>
        /// Gets or sets radar point value.
        /// </summary>
        public double Value { get; set; }
    }
}
