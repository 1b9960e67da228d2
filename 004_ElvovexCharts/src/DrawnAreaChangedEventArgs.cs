#region

using System;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// Event argument to pass when the drawn area is recalculated.
    /// </summary>
    public class DrawnAreaChangedEventArgs : EventArgs
    {
        /// <summary>
        /// Gets or sets the surface available based on the chart client area and the p>AxisYLength</p>.
        /// </summary>
        public double Surface { get; set; }

        /// <summary>
        /// Gets or sets the length of a generic ring in pixel.
        /// For example: 
        /// if the drawn area is 500 pixels, and the length of the chart is of 200, then p>AxisYLength</p> is 2.5 pixels.
        /// </summary>
        public double AxisYLength { get; set; }

        /// <summary>
        /// Gets or sets the values in radiant of the chart drawn area.
        /// </summary>
        public double Radiant { get; set; }
    }
}
