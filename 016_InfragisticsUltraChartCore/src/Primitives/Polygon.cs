using System.Drawing;
using System.Collections;
using System.Drawing.Drawing2D;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Polygon is the primitive used to represent 
	/// closed shapes in 2-dimensional space.
	/// </summary>
	public class Polygon : PrimitiveShape
	{
		#region Public Instance Methods
		/// <summary> An array of Points used to represent the verticies of this polygon.</summary>
		public DataPoint[]			DataPoints = null;
		///<summary> An array of Points used to represent the verticies of this polygon.</summary>
		public Point[]				Points = null;
		#endregion Public Instance Methods

		#region Construction/Destruction
		/// <summary>Constructs a polygon from the given DataPoints using the default line style.</summary>
		public Polygon(DataPoint[] points)
		{
			// Only DataPoints are set here, so HitTest returns false until Points is assigned.
			DataPoints = points;
		}
		/// <summary>Constructs a polygon from the given Points using the default line style.</summary>
		public Polygon(Point[] points)
		{
			this.Points = points;
		}
		/// <summary>Constructs a polygon from the given DataPoints and LineStyle.</summary>
		public Polygon(DataPoint[] points, LineStyle style) : base (style)
		{
			DataPoints = points;
		}
		/// <summary>Constructs a polygon from the given Points and LineStyle.</summary>
		public Polygon(Point[] points, LineStyle style) : base (style)
		{
			this.Points = points ;
		}

		#endregion Construction/Destruction

		#region Overrides
		/// <summary>Returns a reference to the primitives (DataPoint objects) of this primitive.</summary>
		/// <returns>
		/// An IList reference to the list of DataPoints; this is a const reference.  If you modify the
		/// contained items, you <I>must</I> call IChartRenderer.CacheDataPoints() afterwards to keep the 
		/// primitive hit test cache in good shape.
		/// </returns>
		public override IList GetPrimitives()
		{
			// Null for polygons built from Point arrays.
			return this.DataPoints;
		}


		/// <summary>Returns a value representing whether the given point is inside this primitive.</summary>
		/// <param name="point">Point to hit test.</param>
		/// <returns>True if the point is inside this primitive.</returns>
		public override bool HitTest(Point point)
		{
			// Only the Point array is tested; DataPoints are ignored for hits.
			if (hitMe && (Points != null))
			{
				// The winding rule set next replaces the alternate mode given here, so
				// self-overlapping areas count as inside.
				GraphicsPath gp = new System.Drawing.Drawing2D.GraphicsPath(System.Drawing.Drawing2D.FillMode.Alternate);
				gp.FillMode = System.Drawing.Drawing2D.FillMode.Winding;
				gp.AddPolygon(Points);
				return gp.IsVisible(point);
			}
			return false;
		}


		/// <summary>Add a highlight polygon with specified color, following these rules:  outlineColor is specified by the user and ignoring fillColor. </summary>
		public override void Highlight(SceneGraph scene, Color outlineColor, Color fillColor)
		{
			// The highlight shares both arrays with this polygon rather than copying them.
			Polygon pg=new Polygon(this.DataPoints);
			pg.Points = Points;
			pg.fillColor = fillColor;
			pg.drawColor = outlineColor;
			pg.drawThickness = 3;
			scene.Add(pg);
		}
		#endregion Overrides
	}
}
