using System.Drawing;
using System.Drawing.Drawing2D;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Wedge is the primitive used to represent 
	/// Wedges in 2-dimensional space.
	/// </summary>
	public class Wedge : Arc
	{
		#region Public Instance Fields
		/// <summary>
		/// Untyped; the wedge code here never reads it.
		/// </summary>
		public object Percent;				// The Percentage of the wedge
		#endregion Public Instance Fields

		#region Construction/Destruction
		/// <summary>Constructs a Wedge using a valid rectangle and starting and ending angles. </summary>
		/// <param name="location">Top left corner of the rectangle within which to draw the Wedge.</param>
		/// <param name="widthHeight">The dimensions of the rectangle within which to draw the Wedge.</param>
		/// <param name="startAngle">The angle at which to start the Wedge, starting from the positive X-axis in a CCW rotation.</param>
		/// <param name="angleSweep">The number of degrees through which to rotate in the CCW direction from the start angle.</param>
		public Wedge(Point location, Point widthHeight, float startAngle, float angleSweep) : base(location, widthHeight, startAngle, angleSweep)
		{		
		}
		/// <summary>Constructs a Wedge using a valid rectangle, starting and ending angles, and a LineStyle. </summary>
		/// <param name="location">Point specifying the top left of the rectangle within which to draw the Wedge.</param>
		/// <param name="widthHeight">A Point containing the width and height dimensions of the rectangle within which to draw the Wedge.</param>
		/// <param name="startAngle">The angle (Relative to the positive X axis, CCW,) at which to start the Wedge.</param>
		/// <param name="angleSweep">The number of degrees through which to rotate in the CCW direction from the start angle.</param>
		/// <param name="style">A style applied to the drawing of the Wedge primitive.</param>
		public Wedge(Point location, Point widthHeight, float startAngle, float angleSweep, LineStyle style) : base (location, widthHeight, startAngle, angleSweep, style)
		{		
		}
		/// <summary>Constructs a Wedge using radius information instead of the generic version which passes width and height.</summary>
		/// <param name="location">Top left corner of the rectangle within which to draw the Wedge.</param>
		/// <param name="radius">The radius used to compute the dimensions of the rectangle within which to draw the Wedge.</param>
		/// <param name="startAngle">The angle at which to start the Wedge, starting from the positive X-axis in a CCW rotation.</param>
		/// <param name="angleSweep">The number of degrees through which to rotate in the CCW direction from the start angle.</param>
		public Wedge(Point location, int radius, float startAngle, float angleSweep) : base(location, radius, startAngle, angleSweep)
		{		
		}
		/// <summary>Constructs a Wedge using radius information instead of the generic version which passes width and height and a LineStyle.</summary>
		/// <param name="location">Top left corner of the rectangle within which to draw the Wedge.</param>
		/// <param name="radius">The radius used to compute the dimensions of the rectangle within which to draw the Wedge.</param>
		/// <param name="startAngle">The angle at which to start the Wedge, starting from the positive X-axis in a CCW rotation.</param>
		/// <param name="angleSweep">The number of degrees through which to rotate in the CCW direction from the start angle.</param>
		/// <param name="style">A style applied to the drawing of the Wedge primitive.</param>
		public Wedge(Point location, int radius, float startAngle, float angleSweep, LineStyle style) : base (location, radius, startAngle, angleSweep, style)
		{		
		}
		#endregion Construction/Destruction

		#region Overrides
		/// <summary>Returns a value representing whether the given point is inside this primitive.</summary>
		/// <param name="point">Point to hit test.</param>
		/// <returns>True if the point is inside this primitive.</returns>
		public override bool HitTest(Point point)
		{
			// Uses the pie shape, including the center region, so clicks inside the slice count;
			// hitMe is not checked.
			System.Drawing.Drawing2D.GraphicsPath gp = new GraphicsPath();
			// The clamped width and height from Arc keep the pie at least 1×1.
			gp.AddPie(topLeft.X, topLeft.Y, widthHeight.X, widthHeight.Y, startAngle, angleSweep);
			return gp.IsVisible(point);
		}


		/// <summary>Add a highlight wedge with specified color, following these rules:  fill color is specified by the user and ignoring outlineColor</summary>
		public override void Highlight(SceneGraph scene, Color outlineColor, Color fillColor)
		{
			// The highlight is built without this wedge's line style, and its 1-pixel outline is
			// thinner than the other highlights.
			Wedge	wedge=new Wedge(topLeft,widthHeight,startAngle,angleSweep);
			wedge.fillColor = fillColor;
			wedge.drawColor = outlineColor;
			wedge.drawThickness = 1;
			scene.Add(wedge);
		}
		#endregion Overrides
	}
}
