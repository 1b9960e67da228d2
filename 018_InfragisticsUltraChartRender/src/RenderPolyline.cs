using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Render
{
  public class RenderPolyline : RenderLine
  {
	  public RenderPolyline()
	  {
	  }

    public override void Draw( Primitive p, Graphics g )
    {
      Polyline l = (Polyline)p;
      // As with single lines, anything thinner than one pixel is skipped.
      if (l.drawThickness < 1) return;

      Pen drawColorPen = null;
      // Draw the draw color
      if ( l.drawColor != Color.Transparent )
      {
        drawColorPen = Render.GetLinePen(l.drawColor, l.drawThickness, l.lineStyle);
      }
      
      Pen fillColorPen = null;
      // Draw the fill color
      if ( l.fillColor != Color.Transparent )
      {
        // drawThickness should be bigger than fillColor. Else nothing will display,
        fillColorPen = Render.GetLinePen(l.fillColor, l.drawThickness-1, l.lineStyle);
      }

      // This means you have to call DrawLine successively, on each (pt_i, pt_i+1) pair
      if ( l.lineStyle.MidPointAnchors == true )
      {
        // Each segment is drawn separately so that anchors appear at every vertex. With fewer than
        // two points no segment is drawn.
        for ( int i=0; i < l.points.Length-1; i++ ) 
        {
          if (drawColorPen != null)
          {
            g.DrawLine(drawColorPen, l.points[i].point, l.points[i+1].point);
          }
          
          if (fillColorPen != null)
          {
            g.DrawLine(fillColorPen, l.points[i].point, l.points[i+1].point);
          }
        }
      }

      // This means you can call DrawLine just once if TMP_Points are
      // vertexes along the line.
      else
      {
        // Drawn as one connected path, so the joins are mitered rather than capped.
        Point[] points = new Point[ l.points.Length ];
        for ( int i=0; i < points.Length; i++ ) { points[i] = l.points[i].point; }
        if ( points.Length < 2 ) return;

        if (drawColorPen != null)
        {
          g.DrawLines(drawColorPen, points);
        }
          
        if (fillColorPen != null)
        {
          g.DrawLines(fillColorPen, points);
        }
      }
    }
  }
}
