using System.Drawing;
using System.Drawing.Drawing2D;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Arc is the primitive used to represent 
	/// segments of elliptical paths.
	/// </summary>
	public class Arc : PrimitiveShape
	{
		#region Public Variables
		/// <summary>
		/// Width and height are kept in a Point, with X as the width and Y as the height.
		/// </summary>
		public Point topLeft;		// The x and y coordinate to which to add the width and height
		public Point widthHeight;	// The width and height of the pie to draw
		public float startAngle;	// The angle (Relative to the positive X axis, 
									// Counter-clockwise wise,) at which to start the arc.
		public float angleSweep;	// The angle (Relative to the positive X axis, 
									// Counter-clockwise wise,) to sweep to draw the arc.
		#endregion Public Variables

		#region Construction/Destruction
		/// <summary>Constructs an Arc using a valid rectangle and starting and ending angles.</summary>
		/// <param name="location">Top left corner of the rectangle within which to draw the arc.</param>
		/// <param name="widthHeight">The dimensions of the rectangle within which to draw the arc.</param>
		/// <param name="startAngle">The angle at which to start the arc, starting from the positive X-axis in a CCW rotation.</param>
		/// <param name="angleSweep">The number of degrees through which to rotate in the CCW direction from the start angle.</param>
		public Arc(Point location, Point widthHeight, float startAngle, float angleSweep)
		{
			topLeft = location;
			this.widthHeight = widthHeight;
			// Each dimension is clamped to at least 1 so a zero or negative size still gives a
			// drawable, hit-testable arc.
			if (this.widthHeight.X<1) this.widthHeight.X = 1;
			if (this.widthHeight.Y<1) this.widthHeight.Y = 1;
			this.startAngle = startAngle;
			// Angles are in degrees as given, with no normalization; a negative sweep is kept as
			// is.
			this.angleSweep = angleSweep;			
		}

		/// <summary>Constructs an Arc using a valid rectangle, starting and ending angles, and a LineStyle.</summary>
		/// <param name="location">Point specifying the top left of the rectangle within which to draw the arc.</param>
		/// <param name="widthHeight">A Point containing the width and height dimensions of the rectangle within which to draw the arc.</param>
		/// <param name="startAngle">The angle (Relative to the positive X axis, CCW,) at which to start the arc.</param>
		/// <param name="angleSweep">The number of degrees through which to rotate in the CCW direction from the start angle.</param>
		/// <param name="style">A style applied to the drawing of the Arc primitive.</param>
		public Arc(Point location, Point widthHeight, float startAngle, float angleSweep, LineStyle style) : base (style)
		{
			topLeft = location;
			this.widthHeight = widthHeight;
			if (this.widthHeight.X<1) this.widthHeight.X = 1;
			if (this.widthHeight.Y<1) this.widthHeight.Y = 1;
			this.startAngle = startAngle;
			this.angleSweep = angleSweep;
		}
		/// <summary>An arc of the circle of the given radius around a centre point.</summary>
		public Arc(Point center, int radius, float startAngle, float angleSweep) : this(new Point(center.X - radius, center.Y - radius), new Point(2 * radius, 2 * radius), startAngle, angleSweep) { }
		public Arc(Point center, int radius, float startAngle, float angleSweep, LineStyle style) : this(new Point(center.X - radius, center.Y - radius), new Point(2 * radius, 2 * radius), startAngle, angleSweep, style) { }
		#endregion Construction/Destruction
	}
}
