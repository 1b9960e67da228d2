/*
 * Draws a Text primitive. A default LabelStyle is filled in when none is set, any envelope box is
 * drawn through a shared RenderBox, and the font is optionally shrunk or grown to fit. The string
 * is then drawn either inside its bounds or anchored at their location when the bounds are empty.
 * Vertical orientations turn the Graphics about the text's centre with translate, rotate and
 * translate steps. The Graphics state is saved before drawing and restored after, so these
 * transforms do not carry over to later primitives.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.Drawing.Imaging;
using System.Drawing.Design;


using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Render
{
  public class RenderText : Render
  {
    /// <summary>
    /// Best fit leaves a font alone when its size lies outside 6 to 100, and it returns before
    /// creating a font beyond either end.
    /// </summary>
    private const int minFontSize = 6;
    private const int maxFontSize = 100;

    /// <summary>
    /// Swaps the bounds' width and height about the same centre and appends a rotation about that
    /// centre. Example: bounds (0,0,100,20) give an adjustment of 40 and the rectangle
    /// (40,-40,20,100), centred on (50,10) like the original. A turn of -270 equals +90, so the
    /// text reads top to bottom.
    /// </summary>
    protected Rectangle CreateRightFacingText(Graphics g, Text t, StringFormat format)
    {
      int difference = t.bounds.Width - t.bounds.Height;
      int heightAdjust = difference / 2;

      Rectangle RotatedRect = new Rectangle(t.bounds.Left + heightAdjust,
                                            t.bounds.Top - heightAdjust,
                                            t.bounds.Height,
                                            t.bounds.Width);

      //Find the center point
      float CenterX = RotatedRect.Left + (RotatedRect.Width / 2);
      float CenterY = RotatedRect.Top + (RotatedRect.Height / 2);

      g.TranslateTransform(-CenterX, -CenterY, MatrixOrder.Append);
      g.RotateTransform(-270, MatrixOrder.Append);
      g.TranslateTransform(CenterX, CenterY, MatrixOrder.Append);
      return RotatedRect;
    }

    /// <summary>
    /// Steps the label style's font size by about 15% of its starting size, for at most 20 steps,
    /// until the measured text falls between a lower and an upper width limit. Without wrapping the
    /// limits are 85% and 100% of the bounds width. With wrapping the upper limit is the bounds
    /// width times the number of lines that fit in the height, and the lower limit is 60% of that.
    /// </summary>
    private void ScaleFontBestFit(Text t, Graphics g)
    {
      LabelStyle ls = t.GetLabelStyle();

      if (t.bounds.Width > 0 && t.bounds.Height > 0
        && ls.Font.Size >= minFontSize && ls.Font.Size <= maxFontSize)
      {
        SizeF txtSize = g.MeasureString(t.GetTextString(), ls.Font);
        bool closeEnough = true;
        int boundsMaxSize = t.bounds.Width;
        int maxTestSize = boundsMaxSize;
        int boundsMaxHeight = t.bounds.Height;
        // Example: a bounds width of 200 gives 200 - 30 = 170 as the lower limit.
        int maxTestSizeLow = boundsMaxSize - (int)((float)boundsMaxSize * 0.15);
        int minTestSize = maxTestSizeLow;
        float specificFontSize = ls.Font.Size;
        // Example: a 12-point font gives 1.8, rounded to a 2-point step; because fonts under 6
        // points are skipped, the step is at least 1.
        float inc = (float)Math.Round((double)(specificFontSize * 0.15f), 0);
        double minTestSizeMult = 0.6;
        if (ls.WrapText)
        {
          // Example: a height of 50 and a 15-pixel line height give 3 lines, so a 200-wide box
          // allows 600 pixels of measured width, with 360 as the lower limit.
          int countLinesPossible = (int)Math.Floor((double)((float)boundsMaxHeight / (float)txtSize.Height));
          maxTestSize = boundsMaxSize * countLinesPossible;
          minTestSize = (int)((double)maxTestSize * minTestSizeMult);
                    
          // Text already between the limits clears closeEnough, which skips both the shrink and
          // the grow branch.
          if (txtSize.Width < maxTestSize && txtSize.Width > minTestSize)
            closeEnough = false;
        }

        // Shrink branch. Each step disposes the font made by the step before, never the style's
        // original, and assigns the new font at once, so the last size tried remains even when
        // none fits.
        if (closeEnough && txtSize.Width > maxTestSize)
        {
          Font prev = ls.Font;
          Font deleteFont = null;

          for (int j = 0; j < 20; ++j)
          { 
            specificFontSize -= inc;
            if (specificFontSize < minFontSize)
              return;

            if (deleteFont != null)
            {
              deleteFont.Dispose();
              deleteFont = null;
            }

            deleteFont = new Font(prev.FontFamily, specificFontSize);
            txtSize = g.MeasureString(t.GetTextString(), deleteFont);
            ls.Font = deleteFont;
            prev = deleteFont;
            
            if (ls.WrapText)
            {
              int countLinesPossible = (int)Math.Floor((double)((float)boundsMaxHeight / (float)txtSize.Height));
              // After each step the upper limit is recomputed for the new line height and lowered
              // by 10% of the bounds width; for example, 4 lines in a 200-wide box give 800 - 20 =
              // 780.
              maxTestSize = boundsMaxSize * countLinesPossible - (int)((float)boundsMaxSize * 0.1);
              minTestSize = (int)((double)maxTestSize * minTestSizeMult);

              if (txtSize.Width < maxTestSize)
                return;
            }
            else
            {
              // Without wrapping the text must also fit within the bounds height.
              if (txtSize.Width <= maxTestSize && txtSize.Height <= boundsMaxHeight)
                return;
            }
          }
          return;
        }
        else if (closeEnough && txtSize.Width < minTestSize)
        {
          // Grow branch, taken when the text is narrower than the lower limit; the style receives
          // a new font only at a size that fits.
          Font prev = ls.Font;
          Font deleteFont = null;

          for (int j = 0; j < 20; ++j)
          { 
            specificFontSize += inc;
            
            if (specificFontSize > maxFontSize)
              return;

            if (deleteFont != null)
              deleteFont = null;

            deleteFont = new Font(prev.FontFamily, specificFontSize);
            txtSize = g.MeasureString(t.GetTextString(), deleteFont);

            if (ls.WrapText)
            {
              int countLinesPossible = (int)Math.Floor((double)((float)boundsMaxHeight / (float)txtSize.Height));
              maxTestSize = boundsMaxSize * countLinesPossible - (int)((float)boundsMaxSize * 0.1);
              minTestSize = (int)((double)maxTestSize * minTestSizeMult);

              // With wrapping, the first size that lands between the limits is kept and growing
              // stops.
              if (txtSize.Width < maxTestSize && txtSize.Width > minTestSize)
              {
                ls.Font = deleteFont;
                return;
              }
            }
            else
            {
              // Without wrapping the loop keeps growing after a fit, so the style ends with the
              // largest size tried that still fits.
              if (txtSize.Width < maxTestSize && txtSize.Height <= boundsMaxHeight)
              {
                ls.Font = deleteFont;
              }
            }
          }
        }
      }
    }
    /// <summary>
    /// Uses the same rectangle swap as CreateRightFacingText but turns by -90 degrees about the
    /// centre, so the text reads bottom to top.
    /// </summary>
    protected Rectangle CreateLeftFacingText(Graphics g, Text t, StringFormat format)
    {
      int difference = t.bounds.Width - t.bounds.Height;
      int heightAdjust = difference / 2;

      Rectangle RotatedRect = new Rectangle(t.bounds.Left + heightAdjust,
                                            t.bounds.Top - heightAdjust,
                                            t.bounds.Height,
                                            t.bounds.Width);

      //Find the center point
      float CenterX = RotatedRect.Left + (RotatedRect.Width / 2);
      float CenterY = RotatedRect.Top + (RotatedRect.Height / 2);

      g.TranslateTransform(-CenterX, -CenterY, MatrixOrder.Append);
      g.RotateTransform(-90, MatrixOrder.Append);
      g.TranslateTransform(CenterX, CenterY, MatrixOrder.Append);
      return RotatedRect;
    }

    /// <summary>
    /// Appends a rotation by angle about the centre of the text as measured from the bounds'
    /// top-left corner, not about the centre of the bounds.
    /// </summary>
    protected void AddRotationMatrix(Graphics g, Text t, StringFormat format, int angle)
    {
      SizeF txtSize = g.MeasureString(t.GetTextString(), t.labelStyle.Font, t.bounds.Location, format);
      g.TranslateTransform(-(t.bounds.Left + txtSize.Width / 2), -(t.bounds.Top + txtSize.Height / 2), MatrixOrder.Append);
      g.RotateTransform(angle, MatrixOrder.Append);
      g.TranslateTransform(t.bounds.Left + txtSize.Width / 2, t.bounds.Top + txtSize.Height / 2, MatrixOrder.Append);
    }

    /// <summary>
    /// Draws the text in its bounds, or, when the bounds are empty, around their location as the
    /// alignment asks (Near: starts there, Center: centred on it, Far: ends there).
    /// </summary>
    public override void Draw(Primitive p, Graphics g)
    {
      Text t = (Text)p;
      if (t.labelStyle == null)
        t.labelStyle = new LabelStyle();
      LabelStyle ls = t.labelStyle;
      // The envelope is drawn first so the text is painted over it.
      if (t.Envelope != null)
        rb.Draw(t.Envelope, g);
      // Best fit runs before anything is measured, because it may replace ls.Font and all later
      // measuring and drawing use that font.
      if (ls.FontSizeBestFit)
        ScaleFontBestFit(t, g);
      StringFormat format = new StringFormat();
      format.Alignment = ls.HorizontalAlign;
      format.LineAlignment = ls.VerticalAlign;
      if (!ls.WrapText)
        format.FormatFlags |= StringFormatFlags.NoWrap;
      if (!ls.ClipText)
        format.FormatFlags |= StringFormatFlags.NoClip;
      int angle = 0;
      // Only these four orientations rotate; any other orientation keeps angle 0 and draws
      // horizontally.
      switch (ls.Orientation)
      {
        case TextOrientation.VerticalLeftFacing: case TextOrientation.Rotate270: angle = -90; break;
        case TextOrientation.VerticalRightFacing: case TextOrientation.Downward: angle = 90; break;
      }
      // Saving here lets the Restore at the end undo every translate and rotate made below.
      GraphicsState state = g.Save();
      using (Brush brush = new SolidBrush(ls.FontColor))
      {
        if (t.bounds.Width == 0 && t.bounds.Height == 0)
        {
          SizeF size = g.MeasureString(t.GetTextString(), ls.Font);
          // The alignment value picks a row of offset factors from h and v. For example, Far
          // horizontal with a width of 40 gives x = -40, so the text ends at the anchor.
          int[] ha = h[(int)ls.HorizontalAlign], va = v[(int)ls.VerticalAlign];
          float x = -(ha[0] * size.Width + ha[1] * size.Width / 2), y = -(va[0] * size.Height + va[1] * size.Height / 2);
          // The offsets already apply the alignment, so the format is reset to Near to keep
          // DrawString from applying it a second time.
          format.Alignment = format.LineAlignment = StringAlignment.Near;
          // Translating before rotating makes the text turn about the anchor point itself.
          g.TranslateTransform(t.bounds.X, t.bounds.Y);
          g.RotateTransform(angle);
          g.DrawString(t.GetTextString(), ls.Font, brush, x, y, format);
        }
        else
        {
          Rectangle rect = t.bounds;
          // For vertical text the returned swapped rectangle replaces the bounds, and the rotation
          // already applied turns it back into place.
          if (angle == -90)
            rect = CreateLeftFacingText(g, t, format);
          else if (angle == 90)
            rect = CreateRightFacingText(g, t, format);
          g.DrawString(t.GetTextString(), ls.Font, brush, rect, format);
        }
      }
      g.Restore(state);
    }

    /// <summary>
    /// A single RenderBox shared by every RenderText instance to draw envelopes.
    /// </summary>
    static RenderBox rb = new RenderBox();

    /// <summary>
    /// Rows are indexed by StringAlignment value (Near 0, Center 1, Far 2): the first entry
    /// multiplies the full size and the second half of it, so Near adds no offset, Center shifts by
    /// half and Far by the full size.
    /// </summary>
    static int[][] h = new int[][]{new int[2], new int[]{0, 1}, new int[]{1, 0}};
    static int[][] v = new int[][]{new int[2], new int[]{0, 1}, new int[]{1, 0}};

    public RenderText()
    {}
  }
}
