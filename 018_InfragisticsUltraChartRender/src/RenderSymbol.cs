/*
 * Draws a Symbol primitive: GetSymbolIconBitmap renders its icon at the given size and colours
 * into a bitmap, and RenderBitmap draws that bitmap centred on the symbol's point with the mask
 * colour keyed out as transparent.
 */
using System.Drawing;
using System.Drawing.Imaging;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Render
{
  public partial class RenderSymbol : Render
  {
    public RenderSymbol()
    {
    }

    public override void Draw(Primitive p, Graphics g)
    {
      Symbol point = (Symbol)p;

      // Gather the symbol bits for this point
      Bitmap bitmap = this.GetSymbolIconBitmap(point.icon, point.iconSize, point.drawColor, point.fillColor);
      
      this.RenderBitmap(g, bitmap, point.point);
    }

    protected virtual void RenderBitmap(Graphics g, Bitmap bitmap, Point centerPoint)
    {
      // A null bitmap draws nothing.
      if (bitmap != null)
      {
        ImageAttributes imgAttribs = new ImageAttributes();
        // Making this background Color transparent
        imgAttribs.SetColorKey(Symbol.MaskColor, Symbol.MaskColor);

        // Centering the bitmap on the point
        int halfWidth = bitmap.Width / 2;
        // Both offsets use half the width; for example, a 9x9 bitmap at (20,20) is placed at
        // (16,16) and spans to (25,25).
        Rectangle bitmapBounds = new Rectangle(centerPoint.X - halfWidth,
                                               centerPoint.Y - halfWidth,
                                               bitmap.Width, bitmap.Height);

        // Draw the image
        g.DrawImage(bitmap, bitmapBounds, 0, 0, bitmap.Width, bitmap.Height, GraphicsUnit.Pixel, imgAttribs);
      }
    }
  }
}
