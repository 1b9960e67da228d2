using System.Drawing;
using System.Collections;
using System.Drawing.Drawing2D;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Holds either DataPoint3D corners or Vector3D corners; each constructor fills one and leaves
	/// the other null.
	/// </summary>
	public class Polygon3D : PrimitiveShape
	{
		#region Public Instance Fields
		public DataPoint3D[] dataPoints = null;
		public Vector3D[] points = null;
		#endregion Public Instance Fields

		#region Construction/Destruction
		/// <summary>Constructs a Polygon3D from given DataPoint3D's using the default line style.</summary>
		public Polygon3D(DataPoint3D[] points)
		{
			this.dataPoints = points;
		}

		/// <summary>Constructs a Polygon3D from Vector3D corners using the default line style.</summary>
		public Polygon3D(Vector3D[] points)
		{
			this.points = points;
		}

		/// <summary>Constructs a Polygon3D from given DataPoint3D's using the given line style.</summary>
		public Polygon3D(DataPoint3D[] points, LineStyle style): base(style)
		{
			this.dataPoints = points;
		}

		/// <summary>Constructs a Polygon3D from Vector3D corners using the given line style.</summary>
		public Polygon3D(Vector3D[] points, LineStyle style): base(style)
		{
			this.points = points;
		}

		#endregion Construction/Destruction

		#region Overrides
		/// <summary>Returns a reference to the primitives (DataPoint3D objects) of this primitive.</summary>
		/// <returns>
		/// An IList reference to the list of DataPoints; this is a const reference.  If you modify the
		/// contained items, you <I>must</I> call IChartRenderer.CacheDataPoints() afterwards to keep the 
		/// primitive hit test cache in good shape.
		/// </returns>
		public override IList GetPrimitives()
		{
			// Null when built from Vector3D corners.
			return this.dataPoints;
		}

		/// <summary>3D polygons are not hit tested.</summary> 
		/// <param name="point">The point to hit test.</param>
		/// <returns>Always false.</returns>
		public override bool HitTest(Point point)
		{
			// Always returns false, so 3D polygons never take part in hit testing.
			return false;
		}
		#endregion Overrides
	}
}
