namespace Elvovex.Charts
{
    /// <summary>
    /// Represents a base class for representing a data point.
    /// </summary>
    public class SeriesPoint
    {
        /// <summary>
        /// Class constructor. Instantiates Axis and sets standard values.
        /// </summary>
        public SeriesPoint()
        {
            // Each point owns its AxisY, so changing one point's scale leaves the others
            // untouched.
            AxisY = new AxisY();

            // F0 rounds to a whole number with no decimals, e.g. 3.6 is shown as "4".
            ValueFormat = "F0";
        }
        /// <summary>
        /// Gets or sets the argument (data point name).
        /// </summary>
        public string Argument { get; set; }

        /// <summary>
        /// Gets or sets the value of data point.
        /// </summary>
        public double Value { get; set; }

        /// <summary>
        /// Gets or sets the axis data used by the chart.
        /// </summary>
        public AxisY AxisY { get; set; }

        /// <summary>
        /// Gets or sets the format by which the p>Value</p> will be represented in string format.
        /// </summary>
        public string ValueFormat { get; set; }

        /// <summary>
        /// Gets or sets _DisplayArgumentWithValue</p>.
        /// If it is true, the argument will be display combined with value of the data point.
        /// </summary>
        public bool DisplayArgumentWithValue { get; set; }

        /// <summary>
        /// Method that returns the argument combined to the value, if p>DisplayArgumentWithValue</p> is true.
        /// If it is not true, it will return only the argument.
        /// </summary>
        public string GetArgumentWithValue()
        {
            // An argument with a {0} placeholder is the format string and Value fills it, e.g.
            // "Speed {0:F1}" with 3.14 gives "Speed 3.1". Any other argument is followed by Value
            // in ValueFormat, e.g. "Speed 3", and a null or empty one gives Value alone.
            if (!DisplayArgumentWithValue) return Argument;
            if (string.IsNullOrEmpty(Argument)) return Value.ToString(ValueFormat);
            return Argument.Contains("{0") ? string.Format(Argument, Value) : Argument + " " + Value.ToString(ValueFormat);
        }
    }
}
