using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Render
{
  public class RenderPolygon : Render
  {
	  public RenderPolygon()
	  {
	  }

    public override void Draw( Primitive p, Graphics g )
    {
      Polygon poly = (Polygon)p;

      // Put the points into an array ( use polygon's TMP_Points, or it's DataPoints )
      Point[] points = poly.Points;
      // Points takes precedence. DataPoints are copied in only when Points is null. With neither,
      // nothing is drawn.
      if ( points == null )
      {
        // If there are no TMP_Points defined, use the DataPoints
        if ( poly.DataPoints == null ) { return; }
        points = new Point[ poly.DataPoints.Length ];
        for ( int i=0; i < points.Length; i++ ) { points[i] = poly.DataPoints[i].point; }
      }
      
      // Draw the draw color
      if ( poly.drawColor != Color.Transparent )
      {
        g.DrawPolygon(Render.GetLinePen(poly.drawColor, poly.drawThickness, poly.lineStyle), points);
      }

      // Draw the fill color
      if ( poly.fillColor != Color.Transparent )
      {
        // Winding fill mode means self-intersecting outlines are filled solid instead of leaving
        // holes where they overlap.
        g.FillPolygon(new SolidBrush(poly.fillColor), points, System.Drawing.Drawing2D.FillMode.Winding);
      }
    }
  }
}
