#region

using System.Drawing;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// Base class for representing an axis label.
    /// </summary>
    public class AxisLabelBase
    {
        /// <summary>
        /// Gets or sets the label text.
        /// </summary>
        public string Text { get; set; }

        /// <summary>
        /// Gets or sets the fonts used to draw the label.
        /// </summary>
        public Font Font { get; set; }

        /// <summary>
        /// Gets or sets the radar point used in the label, if the label has been created by a radar point.
        /// </summary>
        public RadarSeriesPoint Point { get; set; }
    }
}
