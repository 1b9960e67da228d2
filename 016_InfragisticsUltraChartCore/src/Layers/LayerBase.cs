using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Construction, the default inner bounds and the legend bubble shapes of every layer.
	/// </summary>
	public abstract partial class Layer
	{
		/// <summary>A new layer is visible and belongs to the given chart and core.</summary>
		protected Layer(IChartComponent component, ChartCore core)
		{
			this.component = component;
			this.Core = core;
			this.visible = true;
		}

		/// <summary>
		/// The space left inside a layer: inside the border's thickness; beside a visible legend,
		/// whose own bounds become its strip (SpanPercentage of the side it is docked to); all of
		/// the outer bounds for any other layer.
		/// </summary>
		protected virtual void CalculateInnerBounds()
		{
			Rectangle r = this.outerBounds;
			ChartAppearance appearance = GetAppearance();
			if (appearance is BorderAppearance)
			{
				int t = System.Math.Max(0, ((BorderAppearance)appearance).Thickness);
				r.Inflate(-t, -t);
			}
			else if (appearance is LegendAppearance && IsVisible())
			{
				LegendAppearance legend = (LegendAppearance)appearance;
				int w = r.Width * legend.SpanPercentage / 100, h = r.Height * legend.SpanPercentage / 100;
				Rectangle strip = r;
				switch (legend.Location)
				{
					case LegendLocation.Top: strip.Height = h; r.Y += h; r.Height -= h; break;
					case LegendLocation.Bottom: strip.Y = r.Bottom - h; strip.Height = h; r.Height -= h; break;
					case LegendLocation.Left: strip.Width = w; r.X += w; r.Width -= w; break;
					default: strip.X = r.Right - w; strip.Width = w; r.Width -= w; break;
				}
				this.outerBounds = strip;
			}
			this.innerBounds = r;
		}

		/// <summary>A bubble of the given shape centred on a point, size pixels from centre to edge.</summary>
		protected PrimitiveShape GetBubble(BubbleShape shape, Point center, int size)
		{
			switch (shape)
			{
				case BubbleShape.Square:
					return new Box(new Rectangle(center.X - size, center.Y - size, 2 * size, 2 * size));
				case BubbleShape.Triangle:
					return new Polygon(new Point[] { new Point(center.X, center.Y - size),
						new Point(center.X + size, center.Y + size), new Point(center.X - size, center.Y + size) });
				case BubbleShape.InvertedTriangle:
					return new Polygon(new Point[] { new Point(center.X, center.Y + size),
						new Point(center.X + size, center.Y - size), new Point(center.X - size, center.Y - size) });
				default:
					return new Ellipse(new Point(center.X - size, center.Y - size), new Point(2 * size, 2 * size));
			}
		}
	}
}
