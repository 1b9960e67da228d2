/*
 * Draws a Wedge primitive as a pie slice. The outline is an ellipse when the sweep reaches a full
 * turn and a pie otherwise; the fill always uses a pie with the wedge's start angle and sweep.
 */
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Render
{
  public class RenderWedge : Render
  {
	  public RenderWedge()
	  {
	  }

    public override void Draw( Primitive p, Graphics g )
    {
      Wedge w     = (Wedge)p;
      int pieW      = w.widthHeight.X;
      int pieH      = w.widthHeight.Y;
      // Width and height are raised to at least one pixel, so a collapsed wedge is still drawn
      // with a positive size.
      if ( pieW < 1 ) { pieW = 1; }
      if ( pieH < 1 ) { pieH = 1; }

      // Draw the draw color
      if ( w.drawColor != Color.Transparent )
      {
        // A sweep of 360 or more is outlined as a plain ellipse, which draws no radial edges from
        // the centre.
        if ( w.angleSweep >= 360 )
        {
          g.DrawEllipse( Render.GetLinePen(w.drawColor, w.drawThickness, w.lineStyle),
                         w.topLeft.X, w.topLeft.Y,
                         pieW, pieH );
        }
        else 
        {
          g.DrawPie( Render.GetLinePen(w.drawColor, w.drawThickness, w.lineStyle),
                             (float)w.topLeft.X, (float)w.topLeft.Y,
                             (float)pieW, (float)pieH,
                             w.startAngle, w.angleSweep );
        }
      }

      // Draw the fill color
      if ( w.fillColor != Color.Transparent )
      {
        g.FillPie( new SolidBrush(w.fillColor), 
                           (float)w.topLeft.X, (float)w.topLeft.Y, 
                           (float)pieW, (float)pieH,
                           w.startAngle, w.angleSweep );
      }
    }
  }
}
