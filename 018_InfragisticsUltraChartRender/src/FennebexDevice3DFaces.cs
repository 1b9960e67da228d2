using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources;

namespace Infragistics.UltraChart.Render
{
	/// <summary>
	/// Construction, face drawing and segment hulls of the 3D device.
	/// </summary>
	public partial class FennebexDevice3D
	{
		public FennebexDevice3D(IChartComponent component)
		{
			this.component = component;
			this.renderpointset = new RenderPointSet();
			this.rendertext = new RenderText();
			this.renderbox = new RenderBox();
			Init();
		}

		/// <summary>
		/// Draws the face whose DrawFace3D instruction starts at PC from its transformed vertices:
		/// filled unless in wireframe mode, then outlined; with culling on, faces turned away
		/// (clockwise on screen) are skipped.
		/// </summary>
		private void DrawFace(int PC, Graphics g)
		{
			Face f = (Face)this.dictionary[(int)this.program[PC + 1]];
			PointF[] pts = new PointF[f.index.Length];
			for (int i = 0; i < pts.Length; i++)
				pts[i] = new PointF((float)this.program[f.index[i]], (float)this.program[f.index[i] + 1]);
			if (pts.Length < 3)
				return;
			if (this.FaceCulling && area(pts[0], pts[1], pts[2]) < 0)
				return;
			if (!this.WireFrame)
				using (Brush brush = new SolidBrush(f.color))
					g.FillPolygon(brush, pts);
			using (Pen pen = new Pen(f.edgeColor, f.edgeWidth))
				g.DrawPolygon(pen, pts);
		}

		/// <summary>The screen outline of a segment's transformed points.</summary>
		public PointF[] GetHull(Segment s)
		{
			if (s.Points == null)
				return null;
			PointF[] pts = new PointF[s.Points.Length];
			for (int i = 0; i < pts.Length; i++)
				pts[i] = new PointF((float)this.program[s.Points[i]], (float)this.program[s.Points[i] + 1]);
			return GetHull(pts);
		}
	}

	public partial class RenderBox
	{
		/// <summary>
		/// Draws the side and the top (or bottom) of a box as darker slanted faces, depth3D of its
		/// narrow side deep, so that a flat box looks raised.
		/// </summary>
		private void Draw3DPolygons(Box b, Graphics g)
		{
			Rectangle r = b.rect;
			int d = (int)((b.orientation == Box.BoxOrientation.Vertical ? r.Width : r.Height) * depth3D);
			Point[] side = { new Point(r.Right, r.Top), new Point(r.Right + d, r.Top - d), new Point(r.Right + d, r.Bottom - d), new Point(r.Right, r.Bottom) };
			Point[] top = { new Point(r.Left, r.Top), new Point(r.Left + d, r.Top - d), new Point(r.Right + d, r.Top - d), new Point(r.Right, r.Top) };
			foreach (Point[] face in new Point[][] { side, top })
			{
				Polygon p = new Polygon(face);
				p.fillColor = Color.FromArgb(b.fillColor.A, (int)(b.fillColor.R * 0.7), (int)(b.fillColor.G * 0.7), (int)(b.fillColor.B * 0.7));
				p.drawColor = b.drawColor;
				render3DPolys.Draw(p, g);
			}
		}
	}

	public partial class RenderSymbol
	{
		/// <summary>
		/// A square bitmap of the icon's size with the symbol drawn in the fill and outline colours
		/// on the transparent mask colour.
		/// </summary>
		protected Bitmap GetSymbolIconBitmap(Infragistics.UltraChart.Shared.Styles.SymbolIcon icon,
			Infragistics.UltraChart.Shared.Styles.SymbolIconSize iconSize, Color drawColor, Color fillColor)
		{
			int size = (int)iconSize > 0 ? (int)iconSize : 11;
			Bitmap bmp = new Bitmap(size, size);
			using (System.Drawing.Graphics g = System.Drawing.Graphics.FromImage(bmp))
			using (Brush brush = new SolidBrush(fillColor))
			using (Pen pen = new Pen(drawColor))
			{
				g.Clear(Symbol.MaskColor);
				int m = size - 1, h = size / 2;
				switch (icon)
				{
					case Infragistics.UltraChart.Shared.Styles.SymbolIcon.Circle:
						g.FillEllipse(brush, 0, 0, m, m); g.DrawEllipse(pen, 0, 0, m, m); break;
					case Infragistics.UltraChart.Shared.Styles.SymbolIcon.Triangle:
						Point[] t = { new Point(h, 0), new Point(m, m), new Point(0, m) };
						g.FillPolygon(brush, t); g.DrawPolygon(pen, t); break;
					case Infragistics.UltraChart.Shared.Styles.SymbolIcon.UpsideDownTriangle:
						Point[] u = { new Point(0, 0), new Point(m, 0), new Point(h, m) };
						g.FillPolygon(brush, u); g.DrawPolygon(pen, u); break;
					case Infragistics.UltraChart.Shared.Styles.SymbolIcon.Diamond:
						Point[] dm = { new Point(h, 0), new Point(m, h), new Point(h, m), new Point(0, h) };
						g.FillPolygon(brush, dm); g.DrawPolygon(pen, dm); break;
					case Infragistics.UltraChart.Shared.Styles.SymbolIcon.Plus:
						g.DrawLine(pen, h, 0, h, m); g.DrawLine(pen, 0, h, m, h); break;
					case Infragistics.UltraChart.Shared.Styles.SymbolIcon.X:
						g.DrawLine(pen, 0, 0, m, m); g.DrawLine(pen, 0, m, m, 0); break;
					case Infragistics.UltraChart.Shared.Styles.SymbolIcon.HollowSquare:
						g.DrawRectangle(pen, 0, 0, m, m); break;
					default:
						g.FillRectangle(brush, 0, 0, m, m); g.DrawRectangle(pen, 0, 0, m, m); break;
				}
			}
			return bmp;
		}
	}
}
