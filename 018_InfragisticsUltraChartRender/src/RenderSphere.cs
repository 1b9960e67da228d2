/*
 * Draws a Sphere primitive as a flat circle: pos.x and pos.y are scaled by 300 to give the
 * top-left corner in pixels, and the radius value is passed as both width and height.
 */
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Render
{
  public class RenderSphere : Render
  {
    
    public RenderSphere()
    {
    }

    public override void Draw(Primitive p, Graphics g)
    {
      Sphere s = (Sphere)p;

      // Example: pos (0.5, 0.25) gives a corner at (150, 75).
      float posx = ( s.pos.x * 300f );
      float posy = ( s.pos.y * 300f );

      if (s.drawColor != Color.Transparent)
      {
        g.DrawEllipse(Render.GetLinePen(s.drawColor, s.drawThickness, s.lineStyle), 
                      posx, posy, 
                      s.radius, s.radius);
      }

      if (s.fillColor != Color.Transparent)
      {
        g.FillEllipse(new SolidBrush(s.fillColor), 
                      posx, posy, 
                      s.radius, s.radius);
      }
    }
  }
}
