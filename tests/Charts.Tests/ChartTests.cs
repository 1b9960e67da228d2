using System;
using System.Collections;
using System.Data;
using System.Drawing;
using System.Linq;
using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Render;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Shared.Styles;
using Xunit;

namespace Charts.Tests
{
    /// <summary>
    /// One test per chart type the statistics screens draw, set up the way frmStatistikaRandevou
    /// sets up UltraChart1 (yearly statistics: one row per month, four status columns, legend,
    /// top title, custom palette). UltraChart's constructor asks LicenseManager for a licence,
    /// which is refused, so the chart engine is driven through ChartHost, which wires the same
    /// appearance objects, ChartCore and ChartRender as UltraChart and exposes the same members.
    /// </summary>
    public class ChartTests
    {
        static readonly string[] Legenda = { "Completed", "Pending", "No-show", "Overall" };
        static readonly string[] Mines = { "Jan", "Feb", "Mar", "Apr", "May", "June", "July", "Aug", "Sep", "Oct", "Nov", "Dec" };

        static DataTable YearlyStatistics()
        {
            DataTable t = new DataTable();
            t.Columns.Add("MINAS", typeof(string));
            foreach (string c in new[] { "PRAGMATOPOIITHIKAN", "EKKREMOUN", "DEN_PROSILTHAN", "OLA" }) t.Columns.Add(c, typeof(int));
            for (int m = 0; m < 12; m++) t.Rows.Add((m + 1).ToString(), 10 + m, m % 4, m % 3, 10 + m + m % 4 + m % 3);
            return t;
        }

        static ChartHost SetUp(ChartType type)
        {
            ChartHost chart = new ChartHost(800, 500);
            chart.ResetData();
            chart.Tooltips.Format = TooltipStyle.DataValue;
            chart.Tooltips.FormatString = "<DATA_VALUE:0>";
            chart.Legend.Visible = true;
            chart.Data.SwapRowsAndColumns = type == ChartType.LineChart;
            chart.ChartType = type;
            chart.Legend.Location = type == ChartType.BarChart ? LegendLocation.Bottom : LegendLocation.Top;
            chart.Axis.X.Extent = type == ChartType.BarChart ? 50 : 1;
            if (type == ChartType.BarChart) chart.Axis.Y.Labels.Orientation = TextOrientation.HorizontalLeftFacing;
            else chart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:#.#>";
            chart.TitleTop.Visible = true;
            chart.TitleTop.Text = "Appointments 2026";
            chart.ColorModel.ModelStyle = ColorModels.CustomSkin;
            chart.Data.DataSource = YearlyStatistics();
            chart.Data.DataBind();
            for (int c = 1; c <= 4; c++) chart.Data.IncludeColumn(c, true);
            chart.Data.SetColumnLabels(Legenda);
            chart.Data.SetRowLabels(Mines);
            chart.ColorModel.CustomPalette = new[] { Color.Green, Color.Red, Color.Orange, Color.Blue };
            return chart;
        }

        static string[] Texts(SceneGraph scene)
        {
            return scene.Cast<Primitive>().OfType<Text>().Select(t => t.GetTextString()).ToArray();
        }

        static string[] Texts3D(SceneGraph scene)
        {
            return scene.Cast<Primitive>().OfType<Text3D>().Select(t => t.GetTextString()).ToArray();
        }

        [Fact]
        public void ColumnChart_DrawsOneColumnPerMonthAndStatus_WithLegendAndTitle()
        {
            ChartHost chart = SetUp(ChartType.ColumnChart);
            SceneGraph scene = chart.Draw();
            Box[] columns = scene.Cast<Primitive>().OfType<Box>().Where(b => b.row >= 0 && b.column >= 0).ToArray();
            Assert.Equal(12 * 4, columns.Length);
            Box julyOverall = columns.Single(b => b.row == 6 && b.column == 3);
            Box janOverall = columns.Single(b => b.row == 0 && b.column == 3);
            Assert.True(julyOverall.rect.Height > janOverall.rect.Height);
            Assert.Equal(Color.Blue.ToArgb(), julyOverall.fillColor.ToArgb());
            Assert.Subset(Texts(scene).ToList().ToHashSet(), Legenda.Concat(new[] { "Appointments 2026" }).ToHashSet());
        }

        [Fact]
        public void BarChart_DrawsOneBarPerMonthAndStatus_WithMonthLabels()
        {
            ChartHost chart = SetUp(ChartType.BarChart);
            SceneGraph scene = chart.Draw();
            Box[] bars = scene.Cast<Primitive>().OfType<Box>().Where(b => b.row >= 0 && b.column >= 0).ToArray();
            Assert.Equal(12 * 4, bars.Length);
            Assert.True(bars.Single(b => b.row == 11 && b.column == 3).rect.Width > bars.Single(b => b.row == 0 && b.column == 3).rect.Width);
            Assert.Subset(Texts(scene).ToList().ToHashSet(), Mines.Concat(new[] { "Appointments 2026" }).ToHashSet());
        }

        [Fact]
        public void LineChart_DrawsOneLinePerStatusAcrossTheMonths()
        {
            ChartHost chart = SetUp(ChartType.LineChart);
            SceneGraph scene = chart.Draw();
            Polyline[] lines = scene.Cast<Primitive>().OfType<Polyline>().ToArray();
            Assert.Equal(4, lines.Length);
            Assert.All(lines, l => Assert.Equal(12, l.points.Length));
            Assert.Subset(Texts(scene).ToList().ToHashSet(), Legenda.Concat(Mines).ToHashSet());
            Assert.NotNull(chart.Render());
        }

        [Fact]
        public void BarChart_LegendOnTheRight_ThatRunsOutOfRoom_ShowsTheMoreNoteInsideTheChart()
        {
            // The account statistics' bar chart: legend on the right, a quarter of the width, with
            // that screen's margins, in a low chart so that the entries need more columns than fit.
            ChartHost chart = new ChartHost(800, 140);
            chart.ResetData();
            chart.Legend.Visible = true;
            chart.ChartType = ChartType.BarChart;
            chart.Legend.Location = LegendLocation.Right;
            chart.Legend.SpanPercentage = 25;
            chart.Legend.Margins.Left = 5;
            chart.Legend.Margins.Right = 10;
            chart.Legend.Margins.Top = 15;
            chart.Legend.Margins.Bottom = 90;
            chart.Data.DataSource = YearlyStatistics();
            chart.Data.DataBind();
            for (int c = 1; c <= 4; c++) chart.Data.IncludeColumn(c, true);
            chart.Data.SetColumnLabels(Legenda);
            chart.Data.SetRowLabels(Mines);
            SceneGraph scene = chart.Draw();
            Text[] entries = scene.Cast<Primitive>().OfType<Text>().Where(t => Legenda.Contains(t.GetTextString()) && t.bounds.Width > 0).ToArray();
            Assert.NotEmpty(entries);
            Assert.All(entries, t => Assert.True(t.bounds.X < 800, t.GetTextString() + " drawn at x=" + t.bounds.X));
            Assert.Contains("more...", Texts(scene));
        }

        [Fact]
        public void ColumnChart_WithBorder_DrawsTheBottomTitleBetweenTheColumnsAndTheBorder()
        {
            ChartHost chart = SetUp(ChartType.ColumnChart);
            IChartComponent component = chart;
            ((BorderAppearance)component.GetChartAppearance(ChartAppearanceTypes.Border)).Thickness = 10;
            TitleAppearance bottom = (TitleAppearance)component.GetChartAppearance(ChartAppearanceTypes.TitleBottom);
            bottom.Visible = true;
            bottom.Extent = 30;
            bottom.Text = "Months";
            SceneGraph scene = chart.Draw();
            Text title = scene.Cast<Primitive>().OfType<Text>().Single(t => t.GetTextString() == "Months");
            int columnsBottom = scene.Cast<Primitive>().OfType<Box>().Where(b => b.row >= 0 && b.column >= 0).Max(b => b.rect.Bottom);
            Assert.True(title.bounds.Top >= columnsBottom, "title at y=" + title.bounds.Top + ", columns down to y=" + columnsBottom);
            Assert.Equal(500 - 10, title.bounds.Bottom);
        }

        [Fact]
        public void DataFilter_ColumnIncludedBetweenOthers_KeepsSourceOrder()
        {
            Infragistics.UltraChart.Data.ChartDataFilter filter = new Infragistics.UltraChart.Data.ChartDataFilter(new Infragistics.UltraChart.Data.DataTableToChartAdapter(YearlyStatistics()));
            filter.IncludeColumn(1, true);
            filter.IncludeColumn(4, true);
            filter.IncludeColumn(2, true);
            Assert.Equal(new[] { 1, 2, 4 }, Enumerable.Range(0, 3).Select(filter.GetRealColumnNumber).ToArray());
            Assert.True(filter.IsColumnIncluded(1));
            Assert.Equal(16.0, filter.GetValue(6, 0));
        }

        [Fact]
        public void ColumnChart_IntegerAxisLabels_ShowSumsPastInt32()
        {
            ChartHost chart = SetUp(ChartType.ColumnChart);
            DataTable t = YearlyStatistics().Clone();
            foreach (DataColumn c in t.Columns) if (c.DataType == typeof(int)) c.DataType = typeof(double);
            foreach (DataRow r in YearlyStatistics().Rows) t.Rows.Add(r[0], r[1], r[2], r[3], 3e9);
            chart.Data.DataSource = t;
            chart.Data.DataBind();
            chart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:D>";
            Assert.Contains("3000000000", Texts(chart.Draw()));
        }

        [Fact]
        public void AxisLabels_SetOnOneChart_LeaveTheNextChartsLabelsAtTheirDefaults()
        {
            // The bar chart turns its value labels, as the appointment statistics' bar chart does.
            ChartHost bar = SetUp(ChartType.BarChart);
            bar.Axis.X.Labels.Font = new Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Pixel);
            Assert.Equal(TextOrientation.Horizontal, new ChartHost(800, 500).Axis.Y.Labels.Orientation);
            Assert.False(new ChartHost(800, 500).Axis.X.Labels.Font.Bold);
            // Drawn, its axes take the labels' settings.
            bar.Draw();
            ChartHost column = SetUp(ChartType.ColumnChart);
            Assert.Equal(TextOrientation.Horizontal, column.Axis.Y.Labels.Orientation);
            Assert.False(column.Axis.X.Labels.Font.Bold);
        }

        [Fact]
        public void ColumnChart3D_DrawsItsGridAxesWithTheirLabels()
        {
            SceneGraph scene = SetUp(ChartType.ColumnChart3D).Draw();
            Assert.Subset(Texts3D(scene).ToHashSet(), Legenda.ToHashSet());
        }

        [Fact]
        public void ThreeDCharts_OtherThanPointStackedOrColumn_GetTheirGridAxes()
        {
            // Setting the type builds the pie's grid layer and formats its axis labels.
            ChartHost pie = new ChartHost(800, 500);
            pie.ChartType = ChartType.PieChart3D;
            SceneGraph scene = SetUp(ChartType.HeatMapChart3D).Draw();
            Assert.Subset(Texts3D(scene).ToHashSet(), Mines.ToHashSet());
        }

        [Fact]
        public void ScatterChart_SwappedAndGroupedByARow_PutsEachPointInItsRowsGroup()
        {
            // One column per patient, one row per measure: two measures and the group they fall in.
            DataTable t = new DataTable();
            t.Columns.Add("METRO", typeof(string));
            foreach (string c in new[] { "P1", "P2", "P3", "P4", "P5" }) t.Columns.Add(c, typeof(double));
            t.Rows.Add("X", 1, 2, 3, 4, 5);
            t.Rows.Add("Y", 10, 20, 30, 40, 50);
            t.Rows.Add("OMADA", 10, 10, 20, 20, 10);
            ChartHost chart = new ChartHost(800, 500);
            chart.ResetData();
            chart.ChartType = ChartType.ScatterChart;
            chart.Data.SwapRowsAndColumns = true;
            ScatterChartAppearance scatter = (ScatterChartAppearance)((IChartComponent)chart).GetChartAppearance(ChartAppearanceTypes.ScatterChart);
            scatter.ColumnX = 0;
            scatter.ColumnY = 1;
            scatter.UseGroupByColumn = true;
            scatter.GroupByColumn = 2;
            chart.Data.DataSource = t;
            chart.Data.DataBind();
            PointSet[] groups = chart.Draw().Cast<Primitive>().OfType<PointSet>().ToArray();
            Assert.Equal(new[] { "0,1,4", "2,3" }, groups.Select(g => string.Join(",", g.points.Select(p => p.row))).OrderBy(r => r).ToArray());
        }
    }

    /// <summary>
    /// The chart engine wired as UltraChart wires it (appearances, ChartCore, ChartRender), with
    /// UltraChart's member names, for drawing without a control.
    /// </summary>
    public class ChartHost : IChartComponent
    {
        readonly BorderAppearance border;
        readonly View3DAppearance view3d;
        readonly TitleAppearance[] titles = new TitleAppearance[4];
        readonly ChartTypeAppearance[] types = new ChartTypeAppearance[Enum.GetValues(typeof(ChartType)).Length];
        readonly ChartCore core;
        readonly ChartRender render;
        readonly int width, height;

        public ChartHost(int width, int height)
        {
            this.width = width; this.height = height;
            border = new BorderAppearance(this); Axis = new ChartGridAppearance(this); Legend = new LegendAppearance(this);
            ColorModel = new ColorAppearance(this); view3d = new View3DAppearance(this);
            foreach (TitleLocation l in new[] { TitleLocation.Top, TitleLocation.Left, TitleLocation.Right, TitleLocation.Bottom })
                titles[(int)l] = new TitleAppearance(this, l);
            Data = new DataAppearance(this); Tooltips = new WinTooltipAppearance(this);
            types[(int)ChartType.ColumnChart] = new ColumnChartAppearance(this);
            types[(int)ChartType.BarChart] = new BarChartAppearance(this);
            types[(int)ChartType.LineChart] = new LineChartAppearance(this);
            types[(int)ChartType.ColumnChart3D] = new ColumnChart3DAppearance(this);
            types[(int)ChartType.HeatMapChart] = new HeatMapChartAppearance(this);
            types[(int)ChartType.ScatterChart] = new ScatterChartAppearance(this);
            core = new ChartCore(this);
            core.SetSize(width, height);
            render = new ChartRender(this);
        }

        public ChartGridAppearance Axis { get; private set; }
        public LegendAppearance Legend { get; private set; }
        public ColorAppearance ColorModel { get; private set; }
        public DataAppearance Data { get; set; }
        public WinTooltipAppearance Tooltips { get; private set; }
        public TitleAppearance TitleTop { get { return titles[(int)TitleLocation.Top]; } }
        public ChartType ChartType { get { return core.ChartType; } set { core.ChartType = value; } }
        public void ResetData() { Data = new DataAppearance(this); }

        public SceneGraph Draw() { core.Dirty = true; core.DrawChart(); return core.SceneGraph; }
        public Image Render() { Draw(); render.RenderChart(core.SceneGraph, width, height); return render.ChartImage; }

        void IChartComponent.ResizeAll() { core.ResizeAllLayers(); }
        void IChartComponent.Invalidate(CacheLevel cacheLevel) { if (core != null) core.Dirty = true; }
        ChartDataEventArgs IChartComponent.GetChartInfoFromPoint(Point point) { return core.GetChartInfoFromPrimitive(core.GetChartPrimitiveFromPoint(point)); }
        void IChartComponent.OnAppearanceChanged() { }
        bool IChartComponent.IsDesignMode() { return false; }
        object IChartComponent.GetDataRef() { return Data.DataSource; }
        void IChartComponent.ResetDemoData() { core.ResetDemoData(); }
        object IChartComponent.GetComponentInfo() { return null; }

        ChartAppearance IChartComponent.GetChartAppearance(ChartAppearanceTypes t)
        {
            switch (t)
            {
                case ChartAppearanceTypes.AxisX: return Axis.X;
                case ChartAppearanceTypes.AxisY: return Axis.Y;
                case ChartAppearanceTypes.AxisZ: return Axis.Z;
                case ChartAppearanceTypes.ColumnChart: return types[(int)ChartType.ColumnChart];
                case ChartAppearanceTypes.BarChart: return types[(int)ChartType.BarChart];
                case ChartAppearanceTypes.LineChart: return types[(int)ChartType.LineChart];
                case ChartAppearanceTypes.ColumnChart3D: return types[(int)ChartType.ColumnChart3D];
                case ChartAppearanceTypes.HeatMapChart: return types[(int)ChartType.HeatMapChart];
                case ChartAppearanceTypes.ScatterChart: return types[(int)ChartType.ScatterChart];
                case ChartAppearanceTypes.Border: return border;
                case ChartAppearanceTypes.ColorModel: return ColorModel;
                case ChartAppearanceTypes.Data: return Data;
                case ChartAppearanceTypes.Legend: return Legend;
                case ChartAppearanceTypes.TitleTop: return titles[(int)TitleLocation.Top];
                case ChartAppearanceTypes.TitleLeft: return titles[(int)TitleLocation.Left];
                case ChartAppearanceTypes.TitleRight: return titles[(int)TitleLocation.Right];
                case ChartAppearanceTypes.TitleBottom: return titles[(int)TitleLocation.Bottom];
                case ChartAppearanceTypes.Tooltip: return Tooltips;
                case ChartAppearanceTypes.View3D: return view3d;
                case ChartAppearanceTypes.ChartGrid: return Axis;
                default: return null;
            }
        }
    }
}
