using System.Drawing;
using Primitives = Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Render
{
	/// <summary>
	/// Encapsulates the behaviour needed to render an arc covpented
	/// by the Primitives.Arc object.
	/// </summary>
	public class RenderArc : Render
	{
		///<summary>
		/// Initializes a new instance of the <see cref="RenderArc"/> class.
		/// This method does nothing.
		/// </summary>
		public RenderArc()
		{
		}

		/// <summary>
		/// Renders the specified primitive <see cref="Primitives.Arc"/> using the
		/// provided graphics context.
		/// </summary>
		/// <param name="p">Primitive for processing</param>
		/// <param name="g">Graphic object</param>
		public override void Draw(Primitives.Primitive p, System.Drawing.Graphics g)
		{
			Primitives.Arc arc = (Primitives.Arc)p;

			// The angles are in degrees measured clockwise from the x axis, as GDI+ uses, and the
			// pen made here is not disposed.
			g.DrawArc( RenderArc.GetLinePen((arc).drawColor, arc.drawThickness, arc.lineStyle), arc.topLeft.X, arc.topLeft.Y, arc.widthHeight.X, arc.widthHeight.Y, arc.startAngle, arc.angleSweep);
		}
	}
}
