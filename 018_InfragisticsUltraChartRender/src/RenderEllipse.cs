/*
 * Draws an Ellipse primitive: an outline with the draw colour's line pen, then a solid fill, each
 * skipped when its colour is Transparent.
 */
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Render
{
  public class RenderEllipse : Render
  {
	  public RenderEllipse()
	  {
	  }

    public override void Draw( Primitive p, Graphics g )
    {
      Ellipse e = (Ellipse)p;
      // p2 is passed as width and height, not as a second corner: p1 (10,10) with p2 (20,30) gives
      // a 20x30 ellipse whose top-left is (10,10).
      if (e.drawColor != Color.Transparent)
        g.DrawEllipse(Render.GetLinePen(e.drawColor, e.drawThickness, e.lineStyle),
                      e.p1.X, e.p1.Y, e.p2.X, e.p2.Y);

      if (e.fillColor != Color.Transparent)
        g.FillEllipse(new SolidBrush(e.fillColor), e.p1.X, e.p1.Y, e.p2.X, e.p2.Y);
    }
  }
}
