using System.Collections;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Polyline is the primitive used to represent 
	/// open shapes in 2-dimensional space.
	/// </summary>
	public class Polyline : PrimitiveShape
	{
		/// <summary>
		/// Kept by reference; the hit-test cache reads these through GetPrimitives.
		/// </summary>
		public DataPoint[]	points;

		/// <summary>Construct a Polyline primitive using the passed array of points.</summary>
		public Polyline (DataPoint[] points)
		{
			this.points = points;
		}

		/// <summary>Construct a Polyline primitive using the passed array of points and a line style.</summary>
		public Polyline (DataPoint[] points, LineStyle style) : base (style)
		{
			this.points = points;
		}

		/// <summary>Returns a reference to the primitives (DataPoint objects) of this primitive.</summary>
		/// <returns>
		/// An IList reference to the list of DataPoints; this is a const reference.  If you modify the
		/// contained items, you <I>must</I> call IChartRenderer.CacheDataPoints() afterwards to keep the 
		/// primitive hit test cache in good shape.
		/// </returns>
		public override IList GetPrimitives()
		{
			return this.points;
		}
	}
}
