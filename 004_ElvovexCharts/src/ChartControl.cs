#region

using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

#endregion

namespace Elvovex.Charts
{
    /// <summary>
    /// Control that draws its radar series: one spoke per point, the rings as coloured bands,
    /// an arrow from the centre to each point's value and the polygon joining the values.
    /// Ring k lies where the axis of every point reaches MinValue + k * (MaxValue - MinValue) / (rings - 1);
    /// the innermost ring marks MinValue and the outermost MaxValue.
    /// </summary>
    public class ChartControl : Control
    {
        private const int LabelMargin = 70;
        private DrawnAreaChangedEventArgs _LastDrawnArea;

        /// <summary>
        /// Class constructor. Sets a double-buffered drawing that may have a transparent background.
        /// </summary>
        public ChartControl()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint |
                     ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            Series = new List<SeriesBase>();
        }

        /// <summary>
        /// Gets the series to display; the radar series among them are drawn.
        /// </summary>
        public List<SeriesBase> Series { get; private set; }

        /// <summary>Raised before the polygon of the values is drawn; it may change its brush and pen or cancel it.</summary>
        public event EventHandler<CustomDrawAreaEventArgs> CustomDrawArea;
        /// <summary>Raised before each argument label (the point's name) is drawn.</summary>
        public event EventHandler<CustomDrawArgumentLabelEventArgs> CustomDrawArgumentLabel;
        /// <summary>Raised before each axis label (a ring's value on a point's spoke) is drawn.</summary>
        public event EventHandler<CustomDrawAxisLabelEventArgs> CustomDrawAxisLabel;
        /// <summary>Raised when the surface of the values' polygon or the ring length changes.</summary>
        public event EventHandler<DrawnAreaChangedEventArgs> DrawnAreaChanged;

        /// <summary>
        /// Draws every radar series.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
            foreach (SeriesBase series in Series)
            {
                RadarSeries radar = series as RadarSeries;
                if (radar != null && radar.Points.Count > 0)
                {
                    DrawRadar(e.Graphics, radar);
                }
            }
        }

        private void DrawRadar(Graphics g, RadarSeries series)
        {
            int count = series.Points.Count;
            int rings = Math.Max(series.Rings.Count, 2);
            PointF centre = new PointF(ClientSize.Width / 2f, ClientSize.Height / 2f);
            float radius = Math.Max(Math.Min(ClientSize.Width, ClientSize.Height) / 2f - LabelMargin, 10f);
            float ringLength = radius / rings;
            double step = 2 * Math.PI / count;

            // Coordinates of the rings on each spoke and of each value.
            series.ClearAllRingPoints();
            for (int i = 0; i < count; i++)
            {
                RadarSeriesPoint point = series.Points[i];
                double angle = -Math.PI / 2 + i * step;
                point.RingsCordinates.Clear();
                for (int k = 0; k < series.Rings.Count; k++)
                {
                    Point p = PointAt(centre, angle, ringLength * (k + 1));
                    point.RingsCordinates.Add(p);
                    series.Rings[k].Points.Add(p);
                }
                double range = point.AxisY.MaxValue - point.AxisY.MinValue;
                double fraction = range == 0 ? 1 : (point.Value - point.AxisY.MinValue) / range;
                float length = (float)Math.Max(0, Math.Min(radius, ringLength * (1 + (rings - 1) * fraction)));
                point.ArrowEdge = PointAt(centre, angle, length);
            }

            // Rings as bands: each fills the space between itself and the ring inside it.
            for (int k = 0; k < series.Rings.Count; k++)
            {
                Ring ring = series.Rings[k];
                if (ring.Points.Count < 3) continue;
                using (GraphicsPath band = new GraphicsPath(FillMode.Alternate))
                {
                    band.AddPolygon(ring.Points.ToArray());
                    if (k > 0 && series.Rings[k - 1].Points.Count >= 3) band.AddPolygon(series.Rings[k - 1].Points.ToArray());
                    using (Brush brush = new SolidBrush(ring.BackColor)) g.FillPath(brush, band);
                }
                using (Pen pen = new Pen(ring.ForeColor)) g.DrawPolygon(pen, ring.Points.ToArray());
            }

            // Spokes, values' polygon and arrows.
            using (Pen spoke = new Pen(Color.Gray))
            {
                for (int i = 0; i < count; i++) g.DrawLine(spoke, centre, PointAt(centre, -Math.PI / 2 + i * step, radius));
            }
            Point[] edges = new Point[count];
            for (int i = 0; i < count; i++) edges[i] = series.Points[i].ArrowEdge;
            CustomDrawAreaEventArgs area = new CustomDrawAreaEventArgs
            {
                FillColor = new SolidBrush(Color.FromArgb(150, Color.SteelBlue)),
                LineColor = new Pen(Color.FromArgb(200, Color.Navy), 2)
            };
            if (CustomDrawArea != null) CustomDrawArea(this, area);
            if (!area.Cancel && count >= 3)
            {
                g.FillPolygon(area.FillColor, edges);
                g.DrawPolygon(area.LineColor, edges);
                using (Pen arrow = new Pen(area.LineColor.Color, 2))
                {
                    arrow.CustomEndCap = new AdjustableArrowCap(4, 4);
                    foreach (Point edge in edges) g.DrawLine(arrow, centre, edge);
                }
            }

            DrawLabels(g, series, centre, radius, ringLength, step);
            RaiseDrawnAreaChanged(edges, ringLength, step, !area.Cancel);
        }

        private void DrawLabels(Graphics g, RadarSeries series, PointF centre, float radius, float ringLength, double step)
        {
            using (Font axisFont = new Font(Font.FontFamily, Math.Max(Font.Size - 1.5f, 6f)))
            using (Brush textBrush = new SolidBrush(ForeColor))
            {
                for (int i = 0; i < series.Points.Count; i++)
                {
                    RadarSeriesPoint point = series.Points[i];
                    double angle = -Math.PI / 2 + i * step;

                    CustomDrawArgumentLabelEventArgs argument = new CustomDrawArgumentLabelEventArgs();
                    argument.Label.Text = point.GetArgumentWithValue();
                    argument.Label.Font = Font;
                    argument.Label.Point = point;
                    if (CustomDrawArgumentLabel != null) CustomDrawArgumentLabel(this, argument);
                    point.ArgumentSize = g.MeasureString(argument.Label.Text, argument.Label.Font);
                    PointF anchor = PointAt(centre, angle, radius + 12);
                    float x = anchor.X - point.ArgumentSize.Width / 2 * (1 - (float)Math.Cos(angle));
                    float y = anchor.Y - point.ArgumentSize.Height / 2 * (1 - (float)Math.Sin(angle));
                    g.DrawString(argument.Label.Text, argument.Label.Font, textBrush, x, y);

                    if (!point.AxisY.DisplayAxisLabels) continue;
                    int rings = Math.Max(series.Rings.Count, 2);
                    for (int k = 0; k < rings; k++)
                    {
                        CustomDrawAxisLabelEventArgs axis = new CustomDrawAxisLabelEventArgs();
                        axis.Label.Value = point.AxisY.MinValue + k * (point.AxisY.MaxValue - point.AxisY.MinValue) / (rings - 1);
                        axis.Label.Text = axis.Label.Value.ToString(point.ValueFormat);
                        axis.Label.Font = axisFont;
                        axis.Label.Point = point;
                        if (CustomDrawAxisLabel != null) CustomDrawAxisLabel(this, axis);
                        if (axis.Cancel) continue;
                        PointF p = PointAt(centre, angle, ringLength * (k + 1));
                        g.DrawString(axis.Label.Text, axis.Label.Font, textBrush, p.X + 2, p.Y - axis.Label.Font.Height);
                    }
                }
            }
        }

        private void RaiseDrawnAreaChanged(Point[] edges, float ringLength, double step, bool drawn)
        {
            double surface = 0;
            for (int i = 0; i < edges.Length; i++)
            {
                Point a = edges[i], b = edges[(i + 1) % edges.Length];
                surface += (double)a.X * b.Y - (double)b.X * a.Y;
            }
            DrawnAreaChangedEventArgs args = new DrawnAreaChangedEventArgs
            {
                Surface = drawn ? Math.Abs(surface) / 2 : 0,
                AxisYLength = ringLength,
                Radiant = step
            };
            if (_LastDrawnArea != null && _LastDrawnArea.Surface == args.Surface &&
                _LastDrawnArea.AxisYLength == args.AxisYLength && _LastDrawnArea.Radiant == args.Radiant) return;
            _LastDrawnArea = args;
            if (DrawnAreaChanged != null) DrawnAreaChanged(this, args);
        }

        private static Point PointAt(PointF centre, double angle, float length)
        {
            return new Point((int)Math.Round(centre.X + length * Math.Cos(angle)), (int)Math.Round(centre.Y + length * Math.Sin(angle)));
        }
    }
}
