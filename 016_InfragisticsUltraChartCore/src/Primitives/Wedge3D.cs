using System.Drawing;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Wedge3D is the primitive used to represent 
	/// wedges in 3-dimensional space.
	/// NOTE: Data should not be passed directly to this function.
	/// Internal values should be computed to translate the data 
	/// into wedges.
	/// </summary>
	public class Wedge3D : PrimitiveShape
	{
		#region Public Variables
		/// <summary>The thickness of the wedge wall face.</summary>
		public float WedgeThickness;		// The thickness of the wedge
		/// <summary>The orientation (Vertical (0) or horizontal(1)) of the wedge.</summary>
		public int Orientation;				// The orientation of the wedge
		/// <summary>The angle (Relative to the positive X axis, Counter-clockwise wise,) at which to start the wedge.</summary>
		public float StartAngle;			// Where the wedge begins
		/// <summary>The center point about which the wedge is drawn.</summary>
		public Vector3D Center;				// The center point of the wedge
		/// <summary>The end angle of the wedge - actually should be given in the StartAngle parameter, swpping the relationship.</summary>
		public float EndAngle;				// Where the wedge ends
		/// <summary>The radius to draw the wedge.</summary>
		public float Radius;				// The radius of the wedge
		/// <summary>The color to used for the inner face of the wedge.</summary>
		public Color InnerColor;			// The inner face color of the wall
		/// <summary>
		/// Untyped, so callers decide what value is stored here.
		/// </summary>
		public object Percent;				// The Percentage of the wedge
		#endregion Public Variables

		#region Construction/Destruction
		public Wedge3D(Vector3D center, float thickness, int orientation, float startAngle, float endAngle, float radius, Color fillColor)
		{
			// Orientation is documented as 0 for vertical and 1 for horizontal; this constructor
			// does not check the value.
			this.WedgeThickness = thickness;
			this.Orientation = orientation;
			this.Center = center;
			this.StartAngle = startAngle;
			this.EndAngle = endAngle;
			this.Radius = radius;
			// The fill color is used for the inner face, fill and outline alike.
			this.InnerColor = fillColor;
			this.fillColor = fillColor;
			this.drawColor = fillColor;
		}
		public Wedge3D(Vector3D center, float thickness, int orientation, float startAngle, float endAngle, float radius, Color fillColor, Color innerColor)
		{
			this.WedgeThickness = thickness;
			this.Orientation = orientation;
			this.Center = center;
			this.StartAngle = startAngle;
			this.EndAngle = endAngle;
			this.Radius = radius;
			this.InnerColor = innerColor;
			this.fillColor = fillColor;
			// The outline uses the fill color; only the last overload sets it separately.
			this.drawColor = fillColor;
		}
		public Wedge3D(Vector3D center, float thickness, int orientation, float startAngle, float endAngle, float radius, Color fillColor, Color innerColor, Color drawColor)
		{
			this.WedgeThickness = thickness;
			this.Orientation = orientation;
			this.Center = center;
			this.StartAngle = startAngle;
			this.EndAngle = endAngle;
			this.Radius = radius;
			this.InnerColor = innerColor;
			this.fillColor = fillColor;
			this.drawColor = drawColor;
		}
		#endregion
	}
}
