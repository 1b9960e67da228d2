using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	///		An encapsulation of a point used in scene drawing and processing.
	/// </summary>
	public class DataPoint:Primitive
	{
		#region Public Instance Fields
		/// <summary>
		///		A <see cref="System.Drawing.Point"/> based field representing a cartesian location.
		///	</summary>
		public Point point;
		/// <summary>
		///		An integer used to compute the circular hit test bounding region.
		///	</summary>
		public int hitTestRadius = 4;
		#endregion Public Instance Fields

		#region Construction/Destruction
		/// <summary>
		///		Constructor accepting a <see cref="System.Drawing.Point" /> point value.
		///	</summary>
		/// <param name="p"/>
		public DataPoint(Point p) {point = p;}
		public DataPoint(int x, int y) : this(new Point(x, y)) { }
		#endregion Construction/Destruction

		#region Overrides
		/// <summary>Overrides the Primitive.HitTest to determine whether this item is within the hit test boundary.</summary>
		/// <param name="point">The point to hit test.</param>
		/// <returns>True if the point is inside this primitive.</returns>
		public override bool HitTest (Point point)
		{
			// A square, not a circle, of side 2r around the point; with r = 4 at (10,10) it spans
			// 6..14.
			return hitMe && InsideRectangle (new Rectangle(this.point.X-this.hitTestRadius, this.point.Y-this.hitTestRadius, this.hitTestRadius+this.hitTestRadius, this.hitTestRadius+this.hitTestRadius), point);
		}


		/// <summary>Add a highlight point with specified color, following these rules: the outlineColor is specified by the user and ignoring fillColor.</summary>
		/// <param name="scene"/>
		/// <param name="outlineColor"/>
		/// <param name="fillColor"/>
		public override void Highlight(SceneGraph scene, Color outlineColor, Color fillColor)
		{
			// Highlight ring of radius 10 whatever the hit radius is; a transparent fill leaves
			// the point visible and ignores fillColor.
			Ellipse e = new Ellipse(point, 10);
            e.fillColor = Color.Transparent;
			e.drawColor = outlineColor;
			e.drawThickness = 3;
			scene.Add(e);
		}

		#endregion Overrides
	}
}
