#region

using System;
using System.Drawing;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// It will pass to this underlying event the brush and the pen to draw.
    /// </summary>
    public class CustomDrawAreaEventArgs : EventArgs
    {
        /// <summary>
        /// Gets or sets the fill color to draw.
        /// </summary>
        public Brush FillColor { get; set; }

        /// <summary>
        /// Gets or sets the pen to draw the borders of the radar.
        /// </summary>
        public Pen LineColor { get; set; }

        /// <summary>
        /// Gets or sets Cancel.
        /// If it is true, it will cancel the drawing of the radar.
        /// </summary>
        public bool Cancel { get; set; }
    }
}
