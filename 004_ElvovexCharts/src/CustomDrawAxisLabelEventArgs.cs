#region

using System;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// Event argument to pass when a custom drawing occurs.
    /// </summary>
    public class CustomDrawAxisLabelEventArgs : EventArgs
    {
        /// <summary>
        /// Class constructor. Instantiates the label to draw.
        /// </summary>
        public CustomDrawAxisLabelEventArgs()
        {
            // Created up front so handlers can set Text, Font or Value directly. Until then Text
            // is null and Value is 0.
            Label = new AxisLabel();
        }
        /// <summary>
        /// Gets or sets the label that will be displayed in the axis:
        /// It can be either a vertical or horizontal label.
        /// </summary>
        public AxisLabel Label { get; set; }

        /// <summary>
        /// Gets or sets Cancel. If it is true, then it won't draw the label. 
        /// </summary>
        public bool Cancel { get; set; }
    }
}
