/*
 * Draws a Line primitive as a stroke in its draw colour and, over it, a stroke one pixel thinner
 * in its fill colour, so the fill reads as a core with a draw-coloured rim.
 */
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared.Styles;
namespace Infragistics.UltraChart.Render
{
  public class RenderLine : Render
  {
	  public RenderLine()
	  {
	  }

    public override void Draw( Primitive p, Graphics g )
    {
      Line l = (Line)p;
      if (l.drawThickness < 1) return;

      Pen pen = null;
      if ((l.lineStyle.EndStyle == LineCapStyle.Round)
        || (l.lineStyle.EndStyle == LineCapStyle.Triangle)
        || (l.lineStyle.EndStyle == LineCapStyle.SquareAnchor)
        || (l.lineStyle.EndStyle == LineCapStyle.RoundAnchor)
        || (l.lineStyle.EndStyle == LineCapStyle.DiamondAnchor)
        || (l.lineStyle.EndStyle == LineCapStyle.ArrowAnchor))
      {
        // With these end caps a horizontal line has p2 moved left by the thickness and a vertical
        // line has p2 moved down by it; for example, thickness 3 moves p2 from (50,10) to (47,10).
        if (l.p1.Y == l.p2.Y)
          l.p2.X -= l.drawThickness;

        if (l.p1.X == l.p2.X)
          l.p2.Y += l.drawThickness;
      }

      // Draw the draw color
      if (l.drawColor != Color.Transparent)
      {
        pen = Render.GetLinePen(l.drawColor, l.drawThickness, l.lineStyle);
        g.DrawLine(pen, l.p1, l.p2);
      }

      // Draw the fill color
      if (l.fillColor != Color.Transparent)
      {
        pen = Render.GetLinePen(l.fillColor, l.drawThickness - 1, l.lineStyle); // drawThickness should be bigger than fillColor. Else nothing will display,
        g.DrawLine(pen, l.p1, l.p2);
      }
    }
  }
}
