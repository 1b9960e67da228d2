/*
 * Adds a line style, a fill colour that is transparent by default, and a draw thickness of 1 to
 * the base primitive.
 */
using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	public class PrimitiveShape : Primitive
	{
		public LineStyle lineStyle;
		public Color fillColor = Color.Transparent;
		public int drawThickness = 1;

		public PrimitiveShape()
		{
			lineStyle = new LineStyle();
		}

		public PrimitiveShape(LineStyle lineStyle)
		{
			this.lineStyle = lineStyle;
		}
	}
}
