#region

using System.ComponentModel;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// Base class for the series to display in the chart.
    /// </summary>
    public abstract class SeriesBase
    {
        /// <summary>
        /// Class constructor.
        /// </summary>
        public SeriesBase()
        {
            // BindingList raises ListChanged on each add or remove, so bound listeners can react
            // to point changes.
            Points = new BindingList<SeriesPoint>();
        }
        /// <summary>
        /// Gets or sets the data points of the series.
        /// </summary>
        public virtual BindingList<SeriesPoint> Points { get; set; }
    }
}
