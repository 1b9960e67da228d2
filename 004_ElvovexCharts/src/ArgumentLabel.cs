namespace Elvovex.Charts
{
    /// <summary>
    /// Represents a argument label for the chart.
    /// </summary>
    public class ArgumentLabel : AxisLabelBase
    {
    }
}
