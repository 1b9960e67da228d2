/*
 * Paints a ChartImage inside its bounds, either tiling the image at its natural size (AsIs) or
 * stretching the whole image over the bounds (Stretch); any other fit style draws nothing.
 */
using System.Drawing;
using System.Drawing.Drawing2D;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Render
{
  public class RenderImage : Render
  {
    public RenderImage()
    {
    }

    public override void Draw(Primitive p, Graphics g)
    {
      ChartImage ci = (ChartImage)p;

      Image img = ci.image;

      #region FIT STYLES

      switch (ci.FitStyle)
      {
        #region Tile foreground image
        case (ImageFitStyle.AsIs):

          // With no brush transform the tile grid starts at the Graphics origin, not at the
          // bounds' corner, so the first tile may be cut off at the top and left.
          TextureBrush tBrush = new TextureBrush(img, WrapMode.Tile);
          g.FillRectangle(tBrush, ci.bounds);

          break;
        #endregion

        #region StretchFitStyle foregroung image
        case (ImageFitStyle.Stretch):
          g.DrawImage(ci.image, ci.bounds, 0, 0, ci.image.Width, ci.image.Height, GraphicsUnit.Pixel);
          break;
        #endregion

        default:
          break;
      }

      #endregion FIT STYLES
    }
  }
}
