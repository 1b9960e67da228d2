using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Text3D is the primitive used to represent 
	/// 3-dimensional text to be rendered in the scene.
	/// </summary>
	public class Text3D : Text
	{
		#region Construction/Destruction
		/// <summary>Create a 3D label string w/ empty string and default label style.</summary>
		public Text3D() : base(Rectangle.Empty, "", new LabelStyle())
		{
			// These repeat what the base constructor already set, giving the same values.
			this.textString = "";
			this.labelStyle = new LabelStyle();
		}


		/// <summary>Create a 3D label string w/ specified string and default label style.</summary>
		public Text3D(Vector3D location, string text) : base(Rectangle.Empty, text, new LabelStyle())
		{
			// The 3D position is kept separately; the base bounds are empty unless the
			// four-argument overload is used.
			this.pos = location;
			this.textString = text;
			this.labelStyle = new LabelStyle();
		}


		/// <summary>Create a 3D label string w/ specified string and user specified label style.</summary>
		public Text3D(Vector3D location, string text, LabelStyle style) : base(Rectangle.Empty, text, style)
		{
			this.pos = location;
			this.textString = text;
			this.labelStyle = style;
		}


		/// <summary>Create a 3D label string w/ specified string and user specified label style and user-specified bounds.</summary>
		public Text3D(Vector3D location, Rectangle bounds, string text, LabelStyle style) : base(bounds, text, style)
		{
			this.pos = location;
			this.bounds = bounds;
			this.textString = text;
			this.labelStyle = style;
		}
		#endregion Construction/Destruction

		#region Instance Variables

		/// <summary>Location of the label.</summary>
		public Vector3D				pos;
		#endregion Instance Variables
	}
}
