// Stand-in for DevExpress XtraReports: XtraReport lays its bands out page by page over the rows of its
// DataSource/DataMember (report header, page header, group headers, one Detail per row, group footers, report
// footer, page footer), fills bound texts and summaries, raises BeforePrint, and hands the pages to its
// PrintingSystem for preview, printing and export. A plain stand-in, not a full renderer.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraPrinting;
using DevExpress.XtraPrinting.Drawing;

namespace DevExpress.XtraReports.UI
{
    public class XtraReport : Band, ISupportInitialize
    {
        PrintingSystem ps;
        List<object> rows = new List<object>();
        int current = -1;
        bool landscape;

        public XtraReport() { Bands = new BandCollection(this); }

        public BandCollection Bands { get; }
        public object DataSource { get; set; }
        public string DataMember { get; set; } = "";
        public Margins Margins { get; set; } = new Margins(100, 100, 100, 100);
        public int PageWidth { get; set; } = 827;
        public int PageHeight { get; set; } = 1169;
        public PaperKind PaperKind { get; set; } = PaperKind.A4;
        public bool Landscape
        {
            get => landscape;
            set { if (value != landscape && (value ? PageHeight > PageWidth : PageWidth > PageHeight)) { var w = PageWidth; PageWidth = PageHeight; PageHeight = w; } landscape = value; }
        }
        public string Version { get; set; } = "";
        public ScriptLanguage ScriptLanguage { get; set; }
        public XRControlStyleSheet StyleSheet { get; } = new XRControlStyleSheet();
        /// <summary>
        /// In this stub, the rules kept here are never applied during layout, so no control's look
        /// changes because of them.
        /// </summary>
        public List<FormattingRule> FormattingRuleSheet { get; } = new List<FormattingRule>();
        public ExportOptions ExportOptions { get; } = new ExportOptions();
        public Watermark Watermark => PrintingSystem.Watermark;
        internal ReportPrintTool PrintTool { get; set; }

        public PrintingSystem PrintingSystem => ps ?? (ps = new PrintingSystem());
        public int RowCount => rows.Count;
        public int CurrentRowIndex => current;
        public object GetCurrentRow() => current >= 0 && current < rows.Count ? rows[current] : null;
        public object GetCurrentColumnValue(string fieldName) => GetField(GetCurrentRow(), fieldName);
        public T GetCurrentColumnValue<T>(string fieldName) { var v = GetCurrentColumnValue(fieldName); return v == null || v is DBNull ? default(T) : (T)Convert.ChangeType(v, typeof(T)); }

        public void BeginInit() { }
        public void EndInit() { }

        // ---- data ----
        static IList ResolveList(object source, string member)
        {
            if (source is BindingSource bs) return bs;
            if (source is DataSet ds)
            {
                var table = string.IsNullOrEmpty(member) ? (ds.Tables.Count > 0 ? ds.Tables[0] : null) : ds.Tables[member.Split('.')[0]];
                return table?.DefaultView;
            }
            if (source is DataTable dt) return dt.DefaultView;
            if (source is IListSource ls) return ls.GetList();
            if (source is IList l) return l;
            if (source is IEnumerable e) return e.Cast<object>().ToList();
            return null;
        }

        internal static object GetField(object row, string field)
        {
            if (row == null || string.IsNullOrEmpty(field)) return null;
            if (row is DataRowView rv) return rv.Row.Table.Columns.Contains(field) ? rv[field] : null;
            if (row is DataRow dr) return dr.Table.Columns.Contains(field) ? dr[field] : null;
            var p = TypeDescriptor.GetProperties(row).Find(field, true);
            return p?.GetValue(row);
        }

        internal object GetBindingValue(XRBinding b) => GetField(GetCurrentRow(), b.FieldName);

        internal string FormatValue(object value, string format)
        {
            if (value == null || value is DBNull) return "";
            if (string.IsNullOrEmpty(format)) return Convert.ToString(value, CultureInfo.CurrentCulture);
            try { return format.Contains("{0") ? string.Format(CultureInfo.CurrentCulture, format, value) : (value is IFormattable f ? f.ToString(format, CultureInfo.CurrentCulture) : value.ToString()); }
            catch (FormatException) { return Convert.ToString(value, CultureInfo.CurrentCulture); }
        }

        // ---- layout ----
        class PageInfoItem { public PrintItem Item; public XRPageInfo Control; public int Page; }
        DocumentPage page;
        float y, bottom;
        int pageIndex;
        readonly List<PageInfoItem> pageInfos = new List<PageInfoItem>();
        int pageStartRow;
        readonly Dictionary<int, int> groupStart = new Dictionary<int, int>();
        bool building;

        T BandOf<T>() where T : Band => Bands.OfType<T>().FirstOrDefault(b => b.Visible);

        public void CreateDocument() => CreateDocument(false);
        /// <summary>
        /// buildPagesInBackground is ignored in this stub. Build always runs to the end before this
        /// returns, unlike DevExpress, where true lets pages be built in the background.
        /// </summary>
        public void CreateDocument(bool buildPagesInBackground)
        {
            if (building) return;
            building = true;
            try { Build(); }
            finally { building = false; }
        }

        void Build()
        {
            var p = PrintingSystem;
            p.ClearContent();
            p.PageSize = new Size(PageWidth, PageHeight);
            p.Landscape = Landscape;
            p.Margins = Margins;
            pageInfos.Clear(); groupStart.Clear();
            pageIndex = -1; page = null;

            var list = ResolveList(DataSource, DataMember);
            rows = list == null ? new List<object>() : list.Cast<object>().ToList();
            var headers = Bands.OfType<GroupHeaderBand>().OrderByDescending(h => h.Level).ToList();
            var sortFields = headers.SelectMany(h => h.GroupFields).Where(f => f.SortOrder != XRColumnSortOrder.None).ToList();
            if (sortFields.Count > 0)
            {
                IOrderedEnumerable<object> sorted = null;
                foreach (var f in sortFields)
                {
                    Func<object, object> key = r => { var v = GetField(r, f.FieldName); return v is DBNull ? null : v; };
                    sorted = sorted == null
                        ? (f.SortOrder == XRColumnSortOrder.Descending ? rows.OrderByDescending(key, Comparer<object>.Default) : rows.OrderBy(key, Comparer<object>.Default))
                        : (f.SortOrder == XRColumnSortOrder.Descending ? sorted.ThenByDescending(key, Comparer<object>.Default) : sorted.ThenBy(key, Comparer<object>.Default));
                }
                rows = sorted.ToList();
            }
            var footers = Bands.OfType<GroupFooterBand>().OrderBy(f => f.Level).ToList();

            current = rows.Count > 0 ? 0 : -1;
            NewPage();
            var rh = BandOf<ReportHeaderBand>();
            if (rh != null) PlaceBand(rh, SummaryScopeReport);

            var detail = BandOf<DetailBand>();
            pageStartRow = 0;
            for (int i = 0; i < rows.Count; i++)
            {
                current = i;
                foreach (var h in headers)
                    if (i == 0 || KeyChanged(h.Level, headers, i))
                    {
                        foreach (var inner in headers.Where(x => x.Level <= h.Level)) groupStart[inner.Level] = i;
                        break;
                    }
                foreach (var h in headers)
                    if (groupStart.TryGetValue(h.Level, out var gs) && gs == i && h.Visible) PlaceBand(h, SummaryScopeFor(h.Level));
                if (detail != null) PlaceBand(detail, SummaryScopeFor(-1), i);
                bool last = i == rows.Count - 1;
                foreach (var f in footers)
                {
                    bool hasHeader = headers.Any(h => h.Level == f.Level);
                    bool ends = last || (hasHeader && headers.Where(h => h.Level >= f.Level).Any(h => GroupKey(h, i) != GroupKey(h, i + 1)));
                    if (ends && f.Visible) PlaceBand(f, SummaryScopeFor(hasHeader ? f.Level : int.MaxValue));
                }
            }
            // A report without a data source prints its Detail once.
            if (list == null && detail != null) PlaceBand(detail, SummaryScopeFor(-1));
            if (rows.Count == 0) foreach (var f in footers.Where(f => f.Visible)) PlaceBand(f, SummaryScopeReport);
            var rf = BandOf<ReportFooterBand>();
            if (rf != null)
            {
                if (rf.PrintAtBottom) { var need = rf.Height; if (y + need <= bottom) y = bottom - need; }
                PlaceBand(rf, SummaryScopeReport);
            }
            FinishPage();
            int total = p.Pages.Count;
            foreach (var pi in pageInfos) pi.Item.Text = pi.Control.Compose(pi.Page + 1, total);
            p.OnDocumentChanged();
        }

        string GroupKey(GroupHeaderBand h, int row)
        {
            if (row < 0 || row >= rows.Count) return "\0end";
            return string.Join("\u0001", h.GroupFields.Select(f => Convert.ToString(GetField(rows[row], f.FieldName), CultureInfo.InvariantCulture)));
        }
        bool KeyChanged(int level, List<GroupHeaderBand> headers, int i) =>
            headers.Where(h => h.Level >= level).Any(h => GroupKey(h, i) != GroupKey(h, i - 1));

        IEnumerable<object> SummaryScopeReport(SummaryRunning r) => ScopeRows(r, 0);
        Func<SummaryRunning, IEnumerable<object>> SummaryScopeFor(int level) => r =>
            ScopeRows(r, r == SummaryRunning.Group ? (groupStart.Where(g => g.Key >= level).Select(g => (int?)g.Value).OrderBy(v => -v).FirstOrDefault() ?? 0) : 0);

        IEnumerable<object> ScopeRows(SummaryRunning running, int groupFrom)
        {
            if (current < 0) return Enumerable.Empty<object>();
            int from = running == SummaryRunning.Page ? pageStartRow : running == SummaryRunning.Group ? groupFrom : 0;
            return rows.Skip(from).Take(current - from + 1);
        }

        void NewPage()
        {
            FinishPage();
            page = new DocumentPage();
            PrintingSystem.Pages.Add(page);
            pageIndex++;
            pageStartRow = Math.Max(0, current);
            var top = BandOf<TopMarginBand>();
            if (top != null) { y = 0; DrawBand(top, r => Enumerable.Empty<object>(), 0, false); }
            var bm = BandOf<BottomMarginBand>();
            if (bm != null) { y = PageHeight - Margins.Bottom; DrawBand(bm, r => Enumerable.Empty<object>(), 0, false); }
            y = Margins.Top;
            var pf = BandOf<PageFooterBand>();
            bottom = PageHeight - Margins.Bottom - (pf?.Height ?? 0);
            var ph = BandOf<PageHeaderBand>();
            if (ph != null) DrawBand(ph, SummaryScopeReport, 0, true);
        }

        void FinishPage()
        {
            if (page == null) return;
            var pf = BandOf<PageFooterBand>();
            if (pf != null) { y = PageHeight - Margins.Bottom - pf.Height; DrawBand(pf, SummaryScopeReport, 0, false); }
            page = null;
        }

        void PlaceBand(Band band, Func<SummaryRunning, IEnumerable<object>> scope, int rowIndex = 0)
        {
            if (band.PageBreak && y > Margins.Top) NewPage();
            DrawBand(band, scope, rowIndex, true);
        }

        /// <summary>Fills, raises BeforePrint for, and draws one band at the current height; starts a new page when it does not fit.</summary>
        void DrawBand(Band band, Func<SummaryRunning, IEnumerable<object>> scope, int rowIndex, bool flow)
        {
            foreach (var c in Descendants(band))
            {
                c.ApplyBindings(this);
                if (c is XRLabel l && l.Summary != null && l.Summary.Running != SummaryRunning.None)
                {
                    var b = l.DataBindings["Text"];
                    l.Summary.Compute(b == null ? scope(l.Summary.Running).Select(_ => (object)1) : scope(l.Summary.Running).Select(r => GetField(r, b.FieldName)));
                    if (l.Summary.Func != SummaryFunc.Custom)
                        l.Text = FormatValue(l.Summary.GetResult(), !string.IsNullOrEmpty(l.Summary.FormatString) ? l.Summary.FormatString : b?.FormatString);
                }
            }
            if (!band.OnBeforePrint() || !band.Visible) return;
            var items = new List<PrintItem>();
            float height = band.Height;
            var left = (float)Margins.Left;
            var infos = new List<PageInfoItem>();
            foreach (var c in band.Controls) Emit(c, new RectangleF(left + c.Left, c.Top, c.Width, c.Height), items, infos, rowIndex, ref height);
            // In this stub, a band that does not fit is moved whole to a new page and is never
            // split. In DevExpress, content of a band whose controls are not kept together can be
            // split between pages.
            if (flow && y + height > bottom && y > Margins.Top + 0.5f)
            {
                NewPage();
                if (band is PageHeaderBand) return;
            }
            foreach (var it in items) { it.Bounds.Offset(0, y); page.Items.Add(it); }
            foreach (var pi in infos) { pi.Page = pageIndex; pageInfos.Add(pi); }
            y += height;
            band.OnAfterPrint();
        }

        static IEnumerable<XRControl> Descendants(XRControl c)
        {
            foreach (var k in c.Controls) { yield return k; foreach (var d in Descendants(k)) yield return d; }
        }

        void Emit(XRControl c, RectangleF r, List<PrintItem> items, List<PageInfoItem> infos, int rowIndex, ref float bandHeight)
        {
            if (!c.Visible || !c.OnBeforePrint() || !c.Visible) return;
            var style = StyleFor(c, rowIndex);
            if (c.DrawsOwnFrame)
            {
                var it = c.MakeItem(r, style);
                if (c is XRLabel && c.CanGrow && !string.IsNullOrEmpty(it.Text))
                {
                    using (var bmp = new Bitmap(1, 1))
                    {
                        bmp.SetResolution(100, 100);
                        using (var g = Graphics.FromImage(bmp))
                        {
                        var need = g.MeasureString(it.Text, it.Font, (int)Math.Max(1, r.Width - it.Padding.Left - it.Padding.Right)).Height + it.Padding.Top + it.Padding.Bottom;
                        if (need > r.Height + 1) { it.Bounds.Height = need; bandHeight = Math.Max(bandHeight, r.Top + need); }
                        }
                    }
                }
                if (c is XRPageInfo pi) infos.Add(new PageInfoItem { Item = it, Control = pi });
                items.Add(it);
            }
            foreach (var kv in c.ChildRects(r)) Emit(kv.Key, kv.Value, items, infos, rowIndex, ref bandHeight);
            c.OnAfterPrint();
        }

        XRControlStyle StyleFor(XRControl c, int rowIndex)
        {
            for (var x = c; x != null && !(x is Band); x = x.Parent)
            {
                var name = rowIndex % 2 == 0 ? x.EvenStyleName : x.OddStyleName;
                if (string.IsNullOrEmpty(name)) name = x.StyleName;
                if (!string.IsNullOrEmpty(name) && StyleSheet[name] != null) return StyleSheet[name];
            }
            return null;
        }

        // ---- output ----
        ReportPrintTool Tool => PrintTool ?? new ReportPrintTool(this);
        public void ShowPreview() { CreateDocument(); Tool.ShowPreview(); }
        public void ShowPreviewDialog() { CreateDocument(); Tool.ShowPreviewDialog(); }
        public void Print() { CreateDocument(); PrintingSystem.Print(); }
        public void Print(string printerName) { CreateDocument(); PrintingSystem.Print(printerName); }
        public DialogResult PrintDialog() { CreateDocument(); return PrintingSystem.PrintDlg(); }

        void EnsureDocument() { if (PrintingSystem.Pages.Count == 0) CreateDocument(); }
        public void ExportToImage(Stream stream, ImageExportOptions options) { EnsureDocument(); PrintingSystem.ExportToImage(stream, options); }
        public void ExportToText(string path) { EnsureDocument(); PrintingSystem.ExportToText(path); }
    }

    /// <summary>Shows a report in a preview window (PreviewForm) or prints it.</summary>
    public class ReportPrintTool : IDisposable
    {
        DevExpress.XtraPrinting.Preview.PrintPreviewFormEx form;
        public ReportPrintTool(XtraReport report) { Report = report; report.PrintTool = this; }
        public XtraReport Report { get; }
        public PrintingSystem PrintingSystem => Report.PrintingSystem;
        public DevExpress.XtraPrinting.Preview.PrintPreviewFormEx PreviewForm
        {
            get
            {
                if (form == null || form.IsDisposed)
                {
                    form = new DevExpress.XtraPrinting.Preview.PrintPreviewFormEx();
                    form.PrintControl.PrintingSystem = Report.PrintingSystem;
                }
                return form;
            }
        }
        public void ShowPreview() { if (Report.PrintingSystem.Pages.Count == 0) Report.CreateDocument(); PreviewForm.Show(); }
        public void ShowPreviewDialog() { if (Report.PrintingSystem.Pages.Count == 0) Report.CreateDocument(); PreviewForm.ShowDialog(); }
        public void Print() => Report.Print();
        public void Print(string printerName) => Report.Print(printerName);
        public DialogResult PrintDialog() => Report.PrintDialog();
        public void Dispose() { form?.Dispose(); }
    }
}
