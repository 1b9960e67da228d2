using System.Drawing;
using System.Drawing.Drawing2D;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Ellipse is the primitive used to represent 
	/// two-dimensional ellipses.
	/// </summary>
	public class Ellipse : PrimitiveShape
	{
		public Point p1;
		public Point p2;

		#region Construction/Destruction
		/// <summary>Create an ellipse instance using two points.</summary>
		public Ellipse(Point p1, Point p2)
		{
			this.p1 = p1;
			this.p2 = p2;
		}
		/// <summary>Create an ellipse instance using two points and a line style.</summary>
		public Ellipse(Point p1, Point p2, LineStyle style) : base(style)
		{
			this.p1 = p1;
			this.p2 = p2;
		}
		/// <summary>A circle of the given radius around a centre point.</summary>
		public Ellipse(Point center, int radius) : this(new Point(center.X - radius, center.Y - radius), new Point(2 * radius, 2 * radius)) { }
		#endregion Construction/Destruction

		#region Overrides
		/// <summary>Returns a value indicating whether the point is inside the bounding box of this primitive.</summary>
		public override bool HitTest (Point point)
		{
			// p2 is used as width and height, not as a second corner.
			System.Drawing.Drawing2D.GraphicsPath gp = new GraphicsPath();
			// This test does not check hitMe, unlike Box and DataPoint, and a new GraphicsPath is
			// made on every call.
			gp.AddEllipse(p1.X, p1.Y, p2.X, p2.Y);
			return gp.IsVisible(point);
		}


		/// <summary>Add a highlight ellipse with specified color, following these rules: the outline color is specified by the user and ignoring fill color</summary>
		public override void Highlight(SceneGraph scene, Color outlineColor, Color fillColor)
		{
			// The highlight keeps the fill color passed in, although the summary says it is
			// ignored.
			Ellipse	ellipse = new Ellipse(p1, p2);
			ellipse.fillColor = fillColor;
			ellipse.drawColor = outlineColor;
			ellipse.drawThickness = 3;
			scene.Add(ellipse);
		}
		#endregion Overrides
	}
}
