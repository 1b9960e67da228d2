#region

using System.Collections.Generic;
using System.Drawing;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// Represents a point to insert in a radar series.
    /// </summary>
    public class RadarSeriesPoint : SeriesPoint
    {
        private List<Point> _RingsCordinates;
        /// <summary>
        /// ArrowEdge starts at (0,0) and ArgumentSize at 0 x 0 until they are assigned.
        /// </summary>
        private Point _ArrowEdge;
        private SizeF _ArgumentSize;

        /// <summary>
        /// Class constructor. Instantiates the cordinates for every begin ring.
        /// </summary>
        public RadarSeriesPoint()
        {
            // Starts empty so ring coordinates can be appended without a null check.
            RingsCordinates = new List<Point>();

        }

        /// <summary>
        /// Gets or sets the cordinates of every ring to drawn, to display the point in the correct position.
        /// </summary>
        public List<Point> RingsCordinates
        {
            get { return _RingsCordinates; }
            set { _RingsCordinates = value; }
        }

        /// <summary>
        /// Gets or sets the point in the chart drawn area that represents the edge of the arrow representing the point.
        /// </summary>
        public Point ArrowEdge
        {
            get { return _ArrowEdge; }
            set { _ArrowEdge = value; }
        }

        /// <summary>
        /// Gets or sets the area used by the argument and its value combined.
        /// </summary>
        public SizeF ArgumentSize
        {
            get { return _ArgumentSize; }
            set { _ArgumentSize = value; }
        }
    }
}
