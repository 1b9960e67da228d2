using System;
using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Text is the primitive used to represent 
	/// string text to be rendered in the scene.
	/// </summary>
	public class Text : Primitive 
	{
		#region Public Instance Fields
		/// <summary>Label Text bounds - if empty, this means use default positioning</summary>
		public Rectangle bounds;	
		/// <summary>Bounding box of untranformed text.</summary>
		public Box Envelope = null;
		#endregion Public Instance Fields

		#region Protected Instance Fields
		/// <summary>Text String.</summary>
		protected string textString;
		/// <summary>Text String drawing style.</summary>
		public LabelStyle labelStyle;
		#endregion Protected Instance Fields

		#region Construction/Destruction
		/// <summary>Create a string to be rendered in the scene with a certain style.</summary>
		public Text(Rectangle bounds, string text, LabelStyle style)
		{
			// Empty bounds tell the renderer to use default label placement.
			this.bounds = bounds;
			this.textString = text;
			this.labelStyle = style;
		}
		/// <summary>Text placed around a point as its style's alignment says (empty bounds at the point).</summary>
		public Text(Point location, string text) : this(location, text, new LabelStyle()) { }
		public Text(Point location, string text, LabelStyle style) : this(new Rectangle(location, Size.Empty), text, style) { }
		#endregion Construction/Destruction

		#region Instance Methods
		/// <summary>
		/// Replaces only the text; the bounds and envelope stay as they are.
		/// </summary>
		public void SetTextString(string text)
		{
			this.textString = text;
		}

		public string GetTextString()
		{
			return this.textString;
		}

		public void	SetLabelStyle(LabelStyle style)
		{
			this.labelStyle = style;
		}

		public LabelStyle GetLabelStyle()
		{
			return this.labelStyle;
		}
		#endregion Instance Methods
	}
}
