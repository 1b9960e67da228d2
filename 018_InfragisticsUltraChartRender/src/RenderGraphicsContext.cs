using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Render
{
  public class RenderGraphicsContext : Render
  {
		public RenderGraphicsContext()
		{
		}

    public override void Draw(Primitive p, Graphics g)
    {
      GraphicsContext gc = (GraphicsContext)p;

      // The old clip is dropped before the new one is applied, so the clip from the context
      // replaces the old clip rather than being combined with it.
      if (gc.GetResetClip() == true)
        g.ResetClip();

      // The gc will automatically set its bounds to the Space object, but this 
      // will help guard against negative width/height
      Rectangle cr = gc.GetClipBounds();
      // A clip with zero or negative width or height is ignored, and the existing clip stays in
      // force.
      if (cr.Width > 0 && cr.Height > 0)
        g.SetClip(cr);

      // Change the rendering mode only after it's been set in the GraphicsContext.
      if (gc.ApplyRenderingMode() == true)
        g.SmoothingMode = gc.GetRenderingMode();
    }
  }
}
