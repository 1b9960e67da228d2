#region

using System.Collections.Generic;
using System.ComponentModel;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// Representa a series that contains inforation about points to display.
    /// </summary>
    public class RadarSeries : SeriesBase
    {
        /// <summary>
        /// Class constructor.
        /// </summary>
        public RadarSeries()
        {
            Rings = new List<Ring>();

            // Assigns the hiding Points. Code holding this object as SeriesBase still sees the
            // base list, a separate empty BindingList<SeriesPoint> set by the base constructor.
            Points = new BindingList<RadarSeriesPoint>();
            
        }

        /// <summary>
        /// Gets or sets the rings that will form the beginning of the chart drawn area.
        /// </summary>
        public List<Ring> Rings { get; set; }
        /// <summary>
        /// Method that clears all rings' points.
        /// </summary>
        public void ClearAllRingPoints()
        {
            // The Ring objects stay, and only their coordinates are emptied.
            foreach (Ring ring in Rings)
            {
                ring.Points.Clear();
            }
        }
        /// <summary>
        /// Gets or sets the radar points to display in the chart control.
        /// </summary>
        public new BindingList<RadarSeriesPoint> Points { get; set; }
    }
}
