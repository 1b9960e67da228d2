using System.Drawing;

namespace Infragistics.UltraChart.Shared.Styles
{
	/// <summary>
	/// How a piece of chart text is drawn: font, colour, alignment in its box, orientation,
	/// wrapping, clipping and best-fit font sizing.
	/// </summary>
	public class LabelStyle
	{
		public Font Font = new Font("Arial", 8, GraphicsUnit.Pixel);
		public Color FontColor = Color.Black;
		public bool WrapText;
		public bool ClipText = true;
		public bool FontSizeBestFit;
		public StringAlignment HorizontalAlign = StringAlignment.Near;
		public StringAlignment VerticalAlign = StringAlignment.Near;
		public TextOrientation Orientation = TextOrientation.Horizontal;

		public LabelStyle() { }

		public LabelStyle(Font font, Color fontColor, bool wrapText, bool clipText, bool fontSizeBestFit,
			StringAlignment horizontalAlign, StringAlignment verticalAlign, TextOrientation orientation)
		{
			Font = font; FontColor = fontColor; WrapText = wrapText; ClipText = clipText; FontSizeBestFit = fontSizeBestFit;
			HorizontalAlign = horizontalAlign; VerticalAlign = verticalAlign; Orientation = orientation;
		}

		public LabelStyle Copy()
		{
			return (LabelStyle)MemberwiseClone();
		}

		public static LabelStyle Center { get { return Aligned(StringAlignment.Center); } }
		public static LabelStyle Left { get { return Aligned(StringAlignment.Near); } }
		public static LabelStyle Right { get { return Aligned(StringAlignment.Far); } }

		private static LabelStyle Aligned(StringAlignment horizontal)
		{
			LabelStyle style = new LabelStyle();
			style.HorizontalAlign = horizontal;
			style.VerticalAlign = StringAlignment.Center;
			return style;
		}
	}

	/// <summary>
	/// Dash pattern and end caps of a line.
	/// </summary>
	public class LineStyle
	{
		public LineCapStyle StartStyle = LineCapStyle.NoAnchor;
		public LineCapStyle EndStyle = LineCapStyle.NoAnchor;
		public LineDrawStyle DrawStyle = LineDrawStyle.Solid;
		/// <summary>True to mark each data point of a line with an anchor.</summary>
		public bool MidPointAnchors;

		public LineStyle() { }

		public LineStyle(LineCapStyle startStyle, LineCapStyle endStyle, LineDrawStyle drawStyle)
		{
			StartStyle = startStyle; EndStyle = endStyle; DrawStyle = drawStyle;
		}

		public static LineStyle Auto { get { return new LineStyle(); } }
	}

	/// <summary>
	/// Space in pixels kept free on each side of a box.
	/// </summary>
	public class Margins
	{
		public int Left, Right, Top, Bottom;

		public Margins(int left, int right, int top, int bottom)
		{
			Left = left; Right = right; Top = top; Bottom = bottom;
		}

		public Margins(Margins margins) : this(margins.Left, margins.Right, margins.Top, margins.Bottom) { }
	}
}
