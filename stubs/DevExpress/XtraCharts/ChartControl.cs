// Stand-in for DevExpress XtraCharts: a chart control that reads its series' points from their data sources (summing per argument) or from a pivot grid, and draws them as plain GDI+ side-by-side bars with axes and a legend.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevExpress.XtraCharts
{
    public enum ScaleType { Qualitative, Numerical, DateTime, Auto }
    public enum SortingMode { None, Ascending, Descending }
    public enum FillMode { Empty, Solid, Gradient, Hatch }
    public enum NumericFormat { General, Scientific, FixedPoint, Currency, Percent, Number }
    public enum DateTimeFormat { ShortDate, LongDate, ShortTime, LongTime, General, MonthAndDay, MonthAndYear, QuarterAndYear, Custom }
    public enum DateTimeMeasurementUnit { Millisecond, Second, Minute, Hour, Day, Week, Month, Quarter, Year }
    public enum DateTimeScaleMode { Manual, AutomaticAverage, AutomaticIntegral }

    public class NumericOptions
    {
        public NumericFormat Format { get; set; }
        public int Precision { get; set; } = 2;
        public string ToText(double v)
        {
            switch (Format)
            {
                case NumericFormat.Currency: return v.ToString("C", CultureInfo.CurrentCulture);
                case NumericFormat.Percent: return v.ToString("P" + Precision, CultureInfo.CurrentCulture);
                case NumericFormat.FixedPoint: return v.ToString("F" + Precision, CultureInfo.CurrentCulture);
                case NumericFormat.Number: return v.ToString("N" + Precision, CultureInfo.CurrentCulture);
                default: return v.ToString(CultureInfo.CurrentCulture);
            }
        }
    }
    public class DateTimeOptions
    {
        public DateTimeFormat Format { get; set; }
        public string FormatString { get; set; }
        public string ToText(DateTime d)
        {
            switch (Format)
            {
                case DateTimeFormat.Custom: return d.ToString(string.IsNullOrEmpty(FormatString) ? "d" : FormatString, CultureInfo.CurrentCulture);
                case DateTimeFormat.MonthAndYear: return d.ToString("MMM yyyy", CultureInfo.CurrentCulture);
                case DateTimeFormat.MonthAndDay: return d.ToString("M", CultureInfo.CurrentCulture);
                case DateTimeFormat.QuarterAndYear: return "Q" + ((d.Month - 1) / 3 + 1) + " " + d.Year;
                case DateTimeFormat.LongDate: return d.ToLongDateString();
                case DateTimeFormat.ShortTime: return d.ToShortTimeString();
                case DateTimeFormat.LongTime: return d.ToLongTimeString();
                default: return d.ToShortDateString();
            }
        }
    }
    public class PointOptions
    {
        public NumericOptions ValueNumericOptions { get; } = new NumericOptions();
        public DateTimeOptions ArgumentDateTimeOptions { get; } = new DateTimeOptions();
    }

    public class SeriesLabelBase : ISupportInitialize
    {
        public bool LineVisible { get; set; }
        public bool Visible { get; set; } = true;
        public void BeginInit() { }
        public void EndInit() { }
    }
    public class SideBySideBarSeriesLabel : SeriesLabelBase { }

    public class FillOptionsBase { }
    public class RectangleGradientFillOptions : FillOptionsBase { public Color Color2 { get; set; } }
    public class RectangleFillStyle
    {
        public FillMode FillMode { get; set; }
        public FillOptionsBase Options { get; set; }
    }
    public class SeriesViewBase : ISupportInitialize
    {
        public Color Color { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
    public class BarSeriesView : SeriesViewBase { public RectangleFillStyle FillStyle { get; } = new RectangleFillStyle(); public double BarWidth { get; set; } = 0.6; }
    public class SideBySideBarSeriesView : BarSeriesView { }

    public class SeriesPoint
    {
        public SeriesPoint(object argument, params double[] values) { Argument = argument; Values = values; }
        public object Argument { get; private set; }
        public double[] Values { get; private set; }
    }
    public class SeriesPointCollection : List<SeriesPoint> { }

    public class ValueDataMemberCollection : List<string>
    {
        public new void AddRange(IEnumerable<string> members) { base.AddRange(members); }
    }

    public class SeriesBase
    {
        public SeriesLabelBase Label { get; set; } = new SideBySideBarSeriesLabel();
        public SeriesViewBase View { get; set; } = new SideBySideBarSeriesView();
        public PointOptions PointOptions { get; set; } = new PointOptions();
        public PointOptions LegendPointOptions { get; set; } = new PointOptions();
        public ScaleType ArgumentScaleType { get; set; } = ScaleType.Auto;
        public SortingMode SeriesPointsSorting { get; set; }
        public bool SynchronizePointOptions { get; set; } = true;
        public object DataSource { get; set; }
        public string ArgumentDataMember { get; set; }
        public ValueDataMemberCollection ValueDataMembers { get; } = new ValueDataMemberCollection();
        public string SummaryFunction { get; set; }
    }

    public class Series : SeriesBase, ISupportInitialize
    {
        public Series() { }
        public string Name { get; set; }
        public string LegendText { get; set; }
        public bool Visible { get; set; } = true;
        public SeriesPointCollection Points { get; } = new SeriesPointCollection();
        public void BeginInit() { }
        public void EndInit() { }
        public override string ToString() { return Name; }
    }

    public class SeriesCollection : CollectionBase
    {
        readonly ChartControl owner;
        internal SeriesCollection(ChartControl owner) { this.owner = owner; }
        public Series this[int index] { get { return (Series)List[index]; } }
        public Series this[string name] { get { foreach (Series s in List) if (s.Name == name) return s; return null; } }
        public int Add(Series s) { return List.Add(s); }
        public void AddRange(Series[] series) { foreach (var s in series) List.Add(s); }
        public void Remove(Series s) { List.Remove(s); }
        protected override void OnInsertComplete(int index, object value) { owner.Invalidate(); }
        protected override void OnRemoveComplete(int index, object value) { owner.Invalidate(); }
    }

    public class RangeBase { public bool SideMarginsEnabled { get; set; } = true; public bool Auto { get; set; } = true; }
    public class ScrollingRange : RangeBase { }
    public class AxisRange : RangeBase { public ScrollingRange ScrollingRange { get; } = new ScrollingRange(); }
    public class AxisLabel { public bool Staggered { get; set; } public bool Visible { get; set; } = true; public int Angle { get; set; } }
    public class Axis
    {
        public DateTimeOptions DateTimeOptions { get; } = new DateTimeOptions();
        public NumericOptions NumericOptions { get; } = new NumericOptions();
        public AxisLabel Label { get; } = new AxisLabel();
        public AxisRange Range { get; } = new AxisRange();
        public string VisibleInPanesSerializable { get; set; }
        public DateTimeScaleMode DateTimeScaleMode { get; set; } = DateTimeScaleMode.Manual;
        public DateTimeMeasurementUnit DateTimeMeasureUnit { get; set; } = DateTimeMeasurementUnit.Day;
        public DateTimeMeasurementUnit DateTimeGridAlignment { get; set; } = DateTimeMeasurementUnit.Day;
        public bool Visible { get; set; } = true;
    }
    public class AxisX : Axis { }
    public class AxisY : Axis { }

    public class Diagram : ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }
    public class XYDiagram : Diagram
    {
        public AxisX AxisX { get; } = new AxisX();
        public AxisY AxisY { get; } = new AxisY();
    }

    public class ChartOptionsPrint
    {
        public Printing.PrintImageFormat ImageFormat { get; set; }
        public Printing.PrintSizeMode SizeMode { get; set; }
    }

    public class CustomDrawSeriesEventArgs : EventArgs
    {
        internal CustomDrawSeriesEventArgs(Series series) { Series = series; }
        public Series Series { get; private set; }
    }

    public class ChartControl : Control, ISupportInitialize
    {
        Diagram diagram = new XYDiagram();
        object dataSource;
        public ChartControl()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
            BackColor = Color.White;
            Series = new SeriesCollection(this);
        }
        public Diagram Diagram { get { return diagram; } set { diagram = value; Invalidate(); } }
        public SeriesCollection Series { get; private set; }
        public Series[] SeriesSerializable { get { var a = new Series[Series.Count]; for (int i = 0; i < a.Length; i++) a[i] = Series[i]; return a; } set { Series.Clear(); if (value != null) Series.AddRange(value); } }
        public SeriesBase SeriesTemplate { get; } = new SeriesBase();
        public ChartOptionsPrint OptionsPrint { get; } = new ChartOptionsPrint();
        /// <summary>A pivot grid here makes one series per data field over the column headers, valued by the grand total row.</summary>
        public object DataSource { get { return dataSource; } set { dataSource = value; Invalidate(); } }
        public event EventHandler<CustomDrawSeriesEventArgs> CustomDrawSeries;
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }
        public void RefreshData() { Invalidate(); }

        // ---------- points ----------
        static readonly Regex SumRx = new Regex(@"^\s*SUM\(\s*\[?([^\]\)]+)\]?\s*\)\s*$", RegexOptions.IgnoreCase);
        /// <summary>The points of a series: its own Points, or its data source's rows (summed per argument when it has a SUM summary function).</summary>
        public List<SeriesPoint> GetPoints(Series s)
        {
            var pts = new List<SeriesPoint>(s.Points);
            var src = s.DataSource ?? (dataSource is XtraPivotGrid.PivotGridControl ? null : dataSource);
            if (src != null && !string.IsNullOrEmpty(s.ArgumentDataMember))
            {
                IList list = null;
                try { list = ListBindingHelper.GetList(src, "") as IList; } catch (ArgumentException) { }
                if (list != null)
                {
                    var props = ListBindingHelper.GetListItemProperties(list);
                    var arg = props.Find(s.ArgumentDataMember, true);
                    // Only a SUM(...) summary function is recognised. Any other, such as AVERAGE,
                    // MAX or COUNT, which DevExpress computes, is ignored here and the first value
                    // member is taken instead. Rows that share an argument are added up even with
                    // no summary function, where DevExpress gives each row its own point.
                    var m = string.IsNullOrEmpty(s.SummaryFunction) ? null : SumRx.Match(s.SummaryFunction);
                    string valName = m != null && m.Success ? m.Groups[1].Value : s.ValueDataMembers.Count > 0 ? s.ValueDataMembers[0] : null;
                    var val = valName == null ? null : props.Find(valName, true);
                    var unit = (diagram as XYDiagram)?.AxisX.DateTimeMeasureUnit ?? DateTimeMeasurementUnit.Day;
                    var sums = new Dictionary<object, double>(); var order = new List<object>();
                    foreach (var item in list)
                    {
                        if (arg == null || val == null) break;
                        object a = arg.GetValue(item), v = val.GetValue(item);
                        if (a == null || a is DBNull) continue;
                        if (a is DateTime) a = Truncate((DateTime)a, unit);
                        double d = v == null || v is DBNull ? 0 : Convert.ToDouble(v, CultureInfo.InvariantCulture);
                        if (!sums.ContainsKey(a)) { sums[a] = 0; order.Add(a); }
                        sums[a] += d;
                    }
                    foreach (var a in order) pts.Add(new SeriesPoint(a, sums[a]));
                }
            }
            if (s.SeriesPointsSorting != SortingMode.None)
            {
                pts.Sort((x, y) => Comparer.Default.Compare(x.Argument, y.Argument));
                if (s.SeriesPointsSorting == SortingMode.Descending) pts.Reverse();
            }
            return pts;
        }
        static DateTime Truncate(DateTime d, DateTimeMeasurementUnit unit)
        {
            switch (unit)
            {
                case DateTimeMeasurementUnit.Year: return new DateTime(d.Year, 1, 1);
                case DateTimeMeasurementUnit.Quarter: return new DateTime(d.Year, (d.Month - 1) / 3 * 3 + 1, 1);
                case DateTimeMeasurementUnit.Month: return new DateTime(d.Year, d.Month, 1);
                case DateTimeMeasurementUnit.Day: return d.Date;
                // Week and the units below Day leave the date unchanged, so rows are grouped only
                // by Year, Quarter, Month or Day. DevExpress also groups by Week, Hour, Minute and
                // the other units.
                default: return d;
            }
        }
        List<Series> ShownSeries()
        {
            var l = new List<Series>();
            foreach (Series s in Series) if (s.Visible) l.Add(s);
            var pivot = dataSource as XtraPivotGrid.PivotGridControl;
            if (pivot != null)
            {
                var rows = pivot.GetPrintableRows();
                if (rows.Count > 1)
                {
                    var s = new Series { Name = pivot.Name, LegendText = pivot.Name };
                    var last = rows[rows.Count - 1];
                    for (int c = 1; c < rows[0].Length; c++)
                    {
                        double d;
                        if (double.TryParse(last[c], NumberStyles.Any, CultureInfo.CurrentCulture, out d)) s.Points.Add(new SeriesPoint(rows[0][c], d));
                    }
                    l.Add(s);
                }
            }
            return l;
        }

        // ---------- drawing ----------
        static readonly Color[] Palette = { Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.Gray };
        protected override void OnPaint(PaintEventArgs e) { base.OnPaint(e); DrawChart(e.Graphics, ClientRectangle); }
        /// <summary>Draws the chart into a rectangle (the screen, or a printed page).</summary>
        public void DrawChart(Graphics g, Rectangle bounds)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            using (var bg = new SolidBrush(BackColor)) g.FillRectangle(bg, bounds);
            var xy = diagram as XYDiagram ?? new XYDiagram();
            var series = ShownSeries();
            var points = new List<List<SeriesPoint>>();
            var args = new List<object>();
            foreach (var s in series)
            {
                CustomDrawSeries?.Invoke(this, new CustomDrawSeriesEventArgs(s));
                var p = GetPoints(s); points.Add(p);
                foreach (var pt in p) if (!args.Exists(a => Equals(a, pt.Argument))) args.Add(pt.Argument);
            }
            // The arguments along the axis are always sorted here, whatever each series'
            // SeriesPointsSorting says. With None, DevExpress keeps qualitative arguments in the
            // order the points come.
            try { args.Sort(Comparer.Default.Compare); } catch (InvalidOperationException) { }
            double max = 0, min = 0;
            // Only the first value of each point is plotted. Every visible series is drawn as
            // side-by-side bars, whatever its View.
            foreach (var p in points) foreach (var pt in p) { max = Math.Max(max, pt.Values[0]); min = Math.Min(min, pt.Values[0]); }
            if (max == min) max = min + 1;
            var font = Font;
            // legend
            int legendW = 0;
            for (int i = 0; i < series.Count; i++) legendW = Math.Max(legendW, (int)g.MeasureString(series[i].LegendText ?? series[i].Name ?? "", font).Width + 24);
            var plot = new Rectangle(bounds.Left + 80, bounds.Top + 10, Math.Max(10, bounds.Width - 100 - legendW), Math.Max(10, bounds.Height - 50));
            for (int i = 0; i < series.Count; i++)
            {
                var r = new Rectangle(plot.Right + 10, plot.Top + i * (font.Height + 4), 12, font.Height - 2);
                using (var b = new SolidBrush(SeriesColor(series[i], i))) g.FillRectangle(b, r);
                g.DrawString(series[i].LegendText ?? series[i].Name ?? "", font, Brushes.Black, r.Right + 4, r.Top - 1);
            }
            // axes and value grid
            Func<double, int> yOf = v => plot.Bottom - (int)((v - min) / (max - min) * plot.Height);
            // Axis Visible, Label.Visible, Label.Angle and the Range settings are never read. Both
            // axes therefore always show with horizontal labels, and the value range always spans
            // zero and the data. DevExpress honours these settings.
            for (int t = 0; t <= 4; t++)
            {
                double v = min + (max - min) * t / 4; int y = yOf(v);
                g.DrawLine(Pens.Gainsboro, plot.Left, y, plot.Right, y);
                string txt = xy.AxisY.NumericOptions.ToText(v);
                var sz = g.MeasureString(txt, font);
                g.DrawString(txt, font, Brushes.Black, plot.Left - sz.Width - 4, y - sz.Height / 2);
            }
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom);
            g.DrawLine(Pens.Black, plot.Left, yOf(0), plot.Right, yOf(0));
            if (args.Count == 0 || series.Count == 0) return;
            float slot = plot.Width / (float)args.Count;
            float barW = slot * 0.7f / series.Count;
            for (int a = 0; a < args.Count; a++)
            {
                float x0 = plot.Left + a * slot + slot * 0.15f;
                for (int i = 0; i < series.Count; i++)
                {
                    var pt = points[i].Find(p => Equals(p.Argument, args[a]));
                    if (pt == null) continue;
                    int y1 = yOf(pt.Values[0]), y0 = yOf(0);
                    // No point labels are drawn, even when a series' Label.Visible is true.
                    // DevExpress draws a label at each point in that case.
                    var r = new RectangleF(x0 + i * barW, Math.Min(y0, y1), Math.Max(1, barW - 1), Math.Max(1, Math.Abs(y0 - y1)));
                    using (var b = BarBrush(series[i], i, r)) g.FillRectangle(b, r);
                }
                string label = args[a] is DateTime ? xy.AxisX.DateTimeOptions.ToText((DateTime)args[a]) : Convert.ToString(args[a]);
                var lsz = g.MeasureString(label, font);
                float ly = plot.Bottom + 4 + (xy.AxisX.Label.Staggered && a % 2 == 1 ? font.Height : 0);
                g.DrawString(label, font, Brushes.Black, plot.Left + a * slot + (slot - lsz.Width) / 2, ly);
            }
        }
        static Color SeriesColor(Series s, int i) { return s.View != null && !s.View.Color.IsEmpty ? s.View.Color : Palette[i % Palette.Length]; }
        static Brush BarBrush(Series s, int i, RectangleF r)
        {
            var c = SeriesColor(s, i);
            var bar = s.View as BarSeriesView;
            var grad = bar == null ? null : bar.FillStyle.Options as RectangleGradientFillOptions;
            if (bar != null && bar.FillStyle.FillMode == FillMode.Gradient && grad != null && r.Height > 1)
                return new LinearGradientBrush(r, c, grad.Color2.IsEmpty ? Color.White : grad.Color2, LinearGradientMode.Vertical);
            return new SolidBrush(c);
        }
    }
}

namespace DevExpress.XtraCharts.Printing
{
    public enum PrintImageFormat { Bitmap, Metafile }
    public enum PrintSizeMode { None, Stretch, Zoom }
}
