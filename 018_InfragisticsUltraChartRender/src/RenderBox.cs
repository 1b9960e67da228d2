using System.Drawing;
using System.Drawing.Drawing2D;

using Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Render
{
  public partial class RenderBox : Render
  {
    // The 3D effect requires this. Poly to render the 3D curve efect
    private RenderPolygon render3DPolys = new RenderPolygon();
    private double depth3D = 0.2;

	  public RenderBox()
	  {
	  }

    public override void Draw( Primitive p, Graphics g )
    {
      Box b = (Box)p;
      // Yes we render the 3D polys first, because if this shape
      // is selected. We don't want the highlight to be over-ridden
      // by the 3D effect.
      if ( b.threeDEffect )
      {
        // Runs before the fill and outline, so anything painted over the box afterwards stays on
        // top of the 3D polygons.
        this.Draw3DPolygons( b, g );
      }
      
      // Half the pen width; the outline rectangle is shrunk by this much so a thick border stays
      // inside the box rather than straddling its edge. Odd widths round down, e.g. width 3 gives
      // 1.
      int offset = ( b.drawThickness ) / 2;

      if (b.fillColor != Color.Transparent)
      {
        // NOTE - this function was drawing out one pixel short on x and y coordinates
        //        and expanding 1 pixel on the width and the height.  This was needed 
        //        to make the grid look correct.
        if (b.gradientFillColor != Color.Transparent)
        {
          Rectangle r = new Rectangle(b.rect.X, b.rect.Y, b.rect.Width, b.rect.Height);

          LinearGradientBrush grBrush;

          // The gradient runs along the longer side: wider than tall gives a horizontal blend,
          // otherwise vertical, including square boxes.
          if (b.rect.Width > b.rect.Height)
            grBrush = new LinearGradientBrush(r, b.fillColor, b.gradientFillColor, LinearGradientMode.Horizontal);
          else
            grBrush = new LinearGradientBrush(r, b.fillColor, b.gradientFillColor, LinearGradientMode.Vertical);

          g.FillRectangle(grBrush, r);
        }
        else
        {
          // The solid fill starts one pixel up and left and is one pixel larger, so it meets the
          // outline drawn below with no gap.
          g.FillRectangle(new SolidBrush(b.fillColor), b.rect.X - 1, b.rect.Y - 1,
                          b.rect.Width + 1, b.rect.Height + 1);
        }
      } //One pixel more, diff of 1 pixel
      
      if (b.drawColor != Color.Transparent)
      {
        Pen pen = Render.GetLinePen(b.drawColor, b.drawThickness, b.lineStyle);
        // This changes the box's own rect, so the primitive is left shrunk after it is drawn.
        b.rect.Inflate(-offset, -offset);
        g.DrawRectangle(pen, b.rect.X, b.rect.Y, b.rect.Width - 1, b.rect.Height - 1);
      }
    }
  }
}
