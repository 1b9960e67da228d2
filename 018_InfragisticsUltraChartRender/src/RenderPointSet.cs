using System.Drawing;
using System.Drawing.Imaging;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Render
{
  public class RenderPointSet : RenderSymbol
  {
    public RenderPointSet()
    {
    }

    public override void Draw( Primitive p, Graphics g )
    {
      PointSet point = (PointSet)p;

      Bitmap image = null;
      // With no icon, points are drawn as a character, or as dots if no character or font is set.
      if ( point.icon != SymbolIcon.None )  
      { 
        image = this.GetSymbolIconBitmap(point.icon, point.iconSize, point.drawColor, point.fillColor); 
      }

      if ( image != null )
      {
          //  Render all the data points with this symbol
          for ( int i=0; i < point.points.GetLength(0); i++ ) 
          {
            this.RenderBitmap(g, image, point.points[i].point);
          }
          // Once an icon bitmap is drawn, the character and dot paths are skipped.
          return;
      }


      // Render all the data points as characters
      if ((point.character.ToString().Length > 0) && (point.font != null))
      {
        // Prepare for drawing the symbol
        SolidBrush sb = new SolidBrush( point.drawColor );
        string ch = point.character.ToString();
            
        // Center the string on the point
        SizeF charSize = g.MeasureString( ch, point.font );
        // Halved so the text is offset to center on each point.
        charSize.Height = (charSize.Height / 2);
      	charSize.Width = (charSize.Width / 2);

       // Render all the data points with this symbol
        for ( int i=0; i < point.points.GetLength(0); i++ ) 
        {
          g.DrawString( ch, point.font, sb, 
                        point.points[i].point.X - charSize.Width, 
                        point.points[i].point.Y - charSize.Height );
        }
      }
      // Render all the data points as ellipses
      else
      {
        // Prepare for drawing the symbol
        SolidBrush sb = new SolidBrush( Color.Black );

        // Render all the data points
        for ( int i=0; i < point.points.GetLength(0); i++ ) 
        {
            // The point is the dot's top-left corner, so each 3x3 dot sits down and right of its
            // point rather than centered on it.
            g.FillEllipse( sb, point.points[i].point.X, 
                          point.points[i].point.Y, 3, 3);
        }
      }
    }
  }
}
