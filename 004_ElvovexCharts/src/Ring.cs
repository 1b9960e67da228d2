#region

using System.Collections.Generic;
using System.Drawing;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// Represents a begin circumference in a radar series.
    /// </summary>
    public class Ring
    {
        private List<Point> _Points;
        private Color _BackColor;
        private Color _ForeColor;

        /// <summary>
        /// Ring's class constructor. Sets standard values.
        /// </summary>
        public Ring()
        {
            // Starts empty rather than null so RadarSeries.ClearAllRingPoints can clear it.
            // Assigning null through the setter would make that call throw.
            Points = new List<Point>();

            // The fill is transparent by default, so only the black border shows unless BackColor
            // is changed.
            BackColor = Color.Transparent;
            ForeColor = Color.Black;
        }

        /// <summary>
        /// Gets or sets the ring's coordinates.
        /// </summary>
        public List<Point> Points
        {
            get { return _Points; }
            set { _Points = value; }
        }

        /// <summary>
        /// Gets or sets the background color used to draw the ring.
        /// </summary>
        public Color BackColor
        {
            get { return _BackColor; }
            set { _BackColor = value; }
        }

        /// <summary>
        /// Gets or sets the foreground color (pen) to draw the borders of the ring.
        /// </summary>
        public Color ForeColor
        {
            get { return _ForeColor; }
            set { _ForeColor = value; }
        }
    }
}
