namespace Elvovex.Charts
{
    /// <summary>
    ///  Base class that represents an axis for series.
    /// </summary>
    public abstract class Axis
    {
        /// <summary>
        /// Class constructor. Sets standard values.
        /// </summary>
        public Axis()
        {
            // Labels are on by default, while MinValue and MaxValue start at 0, so a new axis has
            // an empty range until both are set.
            DisplayAxisLabels = true;
        }
        /// <summary>
        /// Gets or sets the minimum value for the scale of the series.
        /// </summary>
        public double MinValue { get; set; }

        /// <summary>
        /// Gets or sets the maximum value for the scale of the series.
        /// </summary>
        public double MaxValue { get; set; }

        /// <summary>
        /// Gets or sets DisplayAxisLabels.
        /// If it is true, the chart will display the axis labels in the drawn area, based on the p>MinValue</p> and p>MaxValue</p>.
        /// </summary>
        public bool DisplayAxisLabels { get; set; }
    }
    /// <summary>
    /// Represents an axis for y values.
    /// </summary>
    public class AxisY : Axis
    {
        /// <summary>
        /// Class constructor.
        /// </summary>
        public AxisY()
        {

        }
    }
}
