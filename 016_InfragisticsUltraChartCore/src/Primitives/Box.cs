using System.Drawing;
using System.Drawing.Drawing2D;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Box is the primitive used to represent 
	/// two-dimensional boxes.
	/// </summary>
	public class Box : PrimitiveShape
	{
		#region Public Instance Fields
		/// <summary>
		/// Hit testing and highlighting both work from this rectangle.
		/// </summary>
		public Rectangle rect;
		/// <summary> Indictes whether this box has a 3d effect applied to it.  True = yes. </summary>
		public bool		threeDEffect = false;
		/// <summary> Indictes whether this box at 3d-effect is drawn as a horizontal- or vertically-oriented. </summary>
		public BoxOrientation orientation = BoxOrientation.Vertical;
		/// <summary> Gradient Fill Color </summary>
		public Color gradientFillColor = Color.Transparent;
		#endregion Public Instance Fields

		#region Construction/Destruction
		/// <summary>Constructs a Box with a valid Rectangle.</summary>
		/// <param name="rect"/>
		public Box(Rectangle rect)
		{
			this.rect = rect;
		}

		/// <summary>Constructs a Box with a valid Rectangle and LineStyle</summary>
		/// <param name="rect"/>
		/// <param name="style"/>
		public Box(Rectangle rect, LineStyle style) : base (style)
		{
			this.rect = rect;
		}
		public Box(Point location, int width, int height) : this(new Rectangle(location.X, location.Y, width, height)) { }
		public Box(LineStyle style) : base(style) { }
		#endregion Construction/Destruction

		#region Overrides
		/// <summary>
		///		Checks to see if a point is contained inside this primitives boundaries.
		/// </summary>
		/// <param name="point" type="System.Drawing.Point">
		///		<para>Point to test for containment.</para>
		///	</param>
		/// <returns>
		/// true if the point c is contained within this primitive.
		/// </returns>
		public override bool HitTest(Point point)
		{
			// Primitives with hitMe cleared never report a hit.
			return hitMe && InsideRectangle(rect,point);
		}


		/// <summary>Add a highlight box with specified color, following these rules: the fill color is specified by the user and ignoring outlineColor.</summary>
		/// <param name="scene"/>
		/// <param name="outlineColor"/>
		/// <param name="fillColor"/>
		public override void Highlight(SceneGraph scene, Color outlineColor, Color fillColor)
		{
			// The highlight is shrunk 2 pixels on each side; a 10×10 box becomes 6×6 starting 2
			// pixels in, so its 2-pixel border stays inside the original.
			Box	box=new Box(Rectangle.Inflate(rect, -2, -2));
			box.fillColor = fillColor;
			box.drawColor = outlineColor;
			box.drawThickness = 2;
			// Copying the 3D effect and orientation keeps the highlight the same shape as the box.
			box.threeDEffect = this.threeDEffect;
			box.orientation = this.orientation;
			scene.Add(box);
		}
		#endregion Overrides

		#region Enumerations
		/// <summary> The orientation of the box is only important if the threeDEffect member is set to true. </summary>
		public enum BoxOrientation 
		{
			/// <summary> A box drawn with threeDEffect will be orient it's 3d face below it in the Y direction.</summary>
			Horizontal=0,
			/// <summary> A box drawn with threeDEffect will be orient it's 3d face to the left of it in the X direction.</summary>
			Vertical=1
		}
		#endregion Enumerations
	}
}
