// Stand-in for DevExpress XtraReports: report controls (label, table, panel, line, picture, page info), bands,
// data bindings, summaries and styles, as the report designers of the program create and set them.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraReports
{
    public enum ScriptLanguage { CSharp, VisualBasic, JScript }
}

namespace DevExpress.XtraReports.UI
{
    public enum SummaryFunc { Sum, Avg, Count, Min, Max, RecordNumber, Custom }
    public enum SummaryRunning { None, Group, Page, Report }
    public enum XRColumnSortOrder { None, Ascending, Descending }
    public enum ImageSizeMode { Normal, StretchImage, AutoSize, CenterImage, ZoomImage, Squeeze }

    /// <summary>Which style properties a control takes from its own settings (StylePriority, ParentStyleUsing).</summary>
    public class StyleUsing
    {
        public bool UseFont { get; set; } = true;
        public bool UseForeColor { get; set; } = true;
        public bool UseBackColor { get; set; } = true;
        public bool UseBorderColor { get; set; } = true;
        public bool UseBorders { get; set; } = true;
        public bool UseBorderWidth { get; set; } = true;
        public bool UsePadding { get; set; } = true;
        public bool UseTextAlignment { get; set; } = true;
    }

    /// <summary>A named set of look settings, chosen by StyleName/OddStyleName/EvenStyleName.</summary>
    public class XRControlStyle : Component
    {
        public string Name { get; set; }
        public Color BackColor { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Color BorderColor { get; set; } = Color.Empty;
        public BorderSide? Borders { get; set; }
        public float? BorderWidth { get; set; }
        public Font Font { get; set; }
        public PaddingInfo? Padding { get; set; }
        public TextAlignment? TextAlignment { get; set; }
    }

    public class XRControlStyleSheet : List<XRControlStyle>
    {
        public XRControlStyle this[string name] => this.FirstOrDefault(s => s != null && s.Name == name);
    }

    public class FormattingRule : Component
    {
        public string Name { get; set; }
        /// <summary>
        /// In this stub, Condition is stored but never evaluated, and a rule has no formatting to
        /// apply, so a FormattingRule never changes a control. In DevExpress, a rule's formatting
        /// is applied to the controls it is attached to wherever its condition holds.
        /// </summary>
        public string Condition { get; set; } = "";
        public object DataSource { get; set; }
        public string DataMember { get; set; } = "";
    }

    /// <summary>Binds a control property ("Text", "Image") to a data field, with an optional format string like "{0:c}".</summary>
    public class XRBinding
    {
        public XRBinding(string propertyName, object dataSource, string dataMember) : this(propertyName, dataSource, dataMember, "") { }
        public XRBinding(string propertyName, object dataSource, string dataMember, string formatString)
        {
            PropertyName = propertyName; DataSource = dataSource; DataMember = dataMember ?? ""; FormatString = formatString ?? "";
        }
        public string PropertyName { get; }
        public object DataSource { get; set; }
        public string DataMember { get; set; }
        public string FormatString { get; set; }
        /// <summary>The column name: the last part of "Table.Column".</summary>
        public string FieldName { get { var i = DataMember.LastIndexOf('.'); return i < 0 ? DataMember : DataMember.Substring(i + 1); } }
    }

    public class XRBindingCollection : List<XRBinding>
    {
        public XRBinding this[string propertyName] => this.FirstOrDefault(b => string.Equals(b.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase));
        public void Add(string propertyName, object dataSource, string dataMember) => Add(new XRBinding(propertyName, dataSource, dataMember));
        public void Add(string propertyName, object dataSource, string dataMember, string formatString) => Add(new XRBinding(propertyName, dataSource, dataMember, formatString));
    }

    /// <summary>Sum, count, average, min or max of a label's bound field over the group, page or report.</summary>
    public class XRSummary
    {
        internal object result;
        public XRSummary() { }
        public XRSummary(SummaryRunning running, SummaryFunc func, string formatString) { Running = running; Func = func; FormatString = formatString; }
        public SummaryFunc Func { get; set; } = SummaryFunc.Sum;
        public SummaryRunning Running { get; set; } = SummaryRunning.None;
        public bool IgnoreNullValues { get; set; }
        public string FormatString { get; set; } = "";
        public object GetResult() => result;

        internal void Compute(IEnumerable<object> values)
        {
            var list = values.Where(v => !(IgnoreNullValues && (v == null || v is DBNull))).ToList();
            Func<object, double> num = v => v == null || v is DBNull ? 0 : Convert.ToDouble(v);
            switch (Func)
            {
                case SummaryFunc.Count: result = list.Count; break;
                case SummaryFunc.RecordNumber: result = list.Count; break;
                case SummaryFunc.Avg: result = list.Count == 0 ? (object)null : list.Average(num); break;
                case SummaryFunc.Min: result = list.Count == 0 ? (object)null : list.Min(num); break;
                case SummaryFunc.Max: result = list.Count == 0 ? (object)null : list.Max(num); break;
                // In this stub, a Custom summary always gives null and raises no event. DrawBand
                // then leaves the label's Text as the binding set it. In DevExpress, a custom
                // summary's value comes from the label's summary events, such as SummaryGetResult.
                case SummaryFunc.Custom: result = null; break;
                default:
                    var nums = list.Where(v => v != null && !(v is DBNull)).ToList();
                    result = nums.Count == 0 ? (object)null : nums.Count(v => v is decimal) == nums.Count ? (object)nums.Sum(v => (decimal)v) : nums.Sum(num);
                    break;
            }
        }
    }

    public class XRControlCollection : List<XRControl>
    {
        readonly XRControl owner;
        public XRControlCollection(XRControl owner) { this.owner = owner; }
        public new void Add(XRControl c) { c.Parent = owner; base.Add(c); }
        public new void AddRange(IEnumerable<XRControl> cs) { foreach (var c in cs) Add(c); }
        public new void Insert(int i, XRControl c) { c.Parent = owner; base.Insert(i, c); }
    }

    /// <summary>Base of all report controls and bands; position and size are in hundredths of an inch relative to the parent.</summary>
    public class XRControl : Component
    {
        Font font; Color foreColor = Color.Empty, backColor = Color.Empty, borderColor = Color.Empty;
        BorderSide? borders; float? borderWidth; TextAlignment? textAlignment;

        public XRControl() { Controls = new XRControlCollection(this); }

        public string Name { get; set; }
        public virtual string Text { get; set; } = "";
        public object Tag { get; set; }
        public XRControl Parent { get; internal set; }
        public XRControlCollection Controls { get; }
        public XRBindingCollection DataBindings { get; } = new XRBindingCollection();
        /// <summary>
        /// In this stub neither StylePriority nor ParentStyleUsing is ever read. MakeItem lets any
        /// look setting of a matching style replace the control's own value. In DevExpress, a
        /// StylePriority flag that is true makes the control's own property win over its style.
        /// </summary>
        public StyleUsing StylePriority { get; } = new StyleUsing();
        public StyleUsing ParentStyleUsing { get; } = new StyleUsing();
        public string StyleName { get; set; } = "";
        public string OddStyleName { get; set; } = "";
        public string EvenStyleName { get; set; } = "";

        public virtual Point Location { get; set; }
        public virtual Size Size { get; set; } = new Size(100, 23);
        public SizeF SizeF { get => Size; set => Size = System.Drawing.Size.Round(value); }
        public int Left { get => Location.X; set => Location = new Point(value, Location.Y); }
        public int Top { get => Location.Y; set => Location = new Point(Location.X, value); }
        public virtual int Width { get => Size.Width; set => Size = new Size(value, Size.Height); }
        public virtual int Height { get => Size.Height; set => Size = new Size(Size.Width, value); }
        public float HeightF { get => Height; set => Height = (int)Math.Round(value); }
        public float Dpi { get; set; } = 100f;

        public bool Visible { get; set; } = true;
        public bool CanGrow { get; set; } = true;
        /// <summary>
        /// In this stub, CanShrink and KeepTogether are stored but never read by the layout. A
        /// control never loses height because its content is short. In DevExpress, CanShrink lets a
        /// control with less content shrink.
        /// </summary>
        public bool CanShrink { get; set; }
        public bool KeepTogether { get; set; }
        public bool WordWrap { get; set; } = true;
        public PaddingInfo Padding { get; set; }
        public Font Font { get => font ?? Parent?.Font ?? DefaultFont; set => font = value; }
        public Color ForeColor { get => !foreColor.IsEmpty ? foreColor : Parent?.ForeColor ?? Color.Black; set => foreColor = value; }
        /// <summary>
        /// An unset BackColor falls back to Transparent here without consulting the parent, while
        /// an unset Font, ForeColor, BorderColor, BorderWidth or TextAlignment does use the
        /// parent's value; in DevExpress an unset BackColor is taken from the parent as well.
        /// </summary>
        public Color BackColor { get => !backColor.IsEmpty ? backColor : Color.Transparent; set => backColor = value; }
        public Color BorderColor { get => !borderColor.IsEmpty ? borderColor : Parent?.BorderColor ?? Color.Black; set => borderColor = value; }
        public BorderSide Borders { get => borders ?? BorderSide.None; set => borders = value; }
        public float BorderWidth { get => borderWidth ?? Parent?.BorderWidth ?? 1f; set => borderWidth = value; }
        public TextAlignment TextAlignment { get => textAlignment ?? Parent?.TextAlignment ?? TextAlignment.TopLeft; set => textAlignment = value; }
        static readonly Font DefaultFont = new Font("Times New Roman", 9.75f);

        /// <summary>The report this control belongs to.</summary>
        public XtraReport RootReport { get { XRControl c = this; while (c != null && !(c is XtraReport)) c = c.Parent; return (XtraReport)c; } }
        public XtraReport Report => RootReport;
        public Band Band { get { XRControl c = this; while (c != null && !(c is Band)) c = c.Parent; return (Band)c; } }

        public event PrintEventHandler BeforePrint;
        public event EventHandler AfterPrint;

        /// <summary>Raises BeforePrint; false when a handler cancelled it.</summary>
        protected internal virtual bool OnBeforePrint()
        {
            var e = new PrintEventArgs();
            BeforePrint?.Invoke(this, e);
            return !e.Cancel;
        }
        protected internal virtual void OnAfterPrint() => AfterPrint?.Invoke(this, EventArgs.Empty);

        /// <summary>Fills the bound properties from the report's current row.</summary>
        internal virtual void ApplyBindings(XtraReport report)
        {
            // In this stub, only a binding named "Text" is applied here, and XRPictureBox also
            // applies "Image"; bindings of any other property name are kept but ignored. In
            // DevExpress, other properties such as Tag can be bound too.
            var b = DataBindings["Text"];
            if (b != null) Text = report.FormatValue(report.GetBindingValue(b), b.FormatString);
        }

        /// <summary>Makes the printed item of this control (text in its frame) at the given page rectangle.</summary>
        internal virtual PrintItem MakeItem(RectangleF r, XRControlStyle style)
        {
            return new PrintItem
            {
                Bounds = r, Text = Text, Font = style?.Font ?? Font, ForeColor = !(style?.ForeColor.IsEmpty ?? true) ? style.ForeColor : ForeColor,
                BackColor = !(style?.BackColor.IsEmpty ?? true) ? style.BackColor : BackColor,
                BorderColor = !(style?.BorderColor.IsEmpty ?? true) ? style.BorderColor : BorderColor,
                Borders = style?.Borders ?? Borders, BorderWidth = style?.BorderWidth ?? BorderWidth,
                Alignment = style?.TextAlignment ?? TextAlignment, WordWrap = WordWrap, Padding = style?.Padding ?? Padding
            };
        }

        /// <summary>Where each child is drawn inside this control's rectangle.</summary>
        internal virtual IEnumerable<KeyValuePair<XRControl, RectangleF>> ChildRects(RectangleF r)
        {
            foreach (var c in Controls) yield return new KeyValuePair<XRControl, RectangleF>(c, new RectangleF(r.X + c.Left, r.Y + c.Top, c.Width, c.Height));
        }

        internal virtual bool DrawsOwnFrame => true;
    }

    public class XRLabel : XRControl
    {
        public bool Multiline { get; set; }
        public bool AutoWidth { get; set; }
        public string[] Lines { get => Text.Replace("\r\n", "\n").Split('\n'); set => Text = string.Join("\r\n", value ?? new string[0]); }
        public XRSummary Summary { get; set; } = new XRSummary();
    }

    public class XRPanel : XRControl { internal override bool DrawsOwnFrame => true; }

    public class XRLine : XRControl
    {
        public int LineWidth { get; set; } = 1;
        internal override PrintItem MakeItem(RectangleF r, XRControlStyle style) => new PrintItem { Bounds = r, IsLine = true, LineWidth = LineWidth, ForeColor = ForeColor };
    }

    public class XRPictureBox : XRControl
    {
        public Image Image { get; set; }
        public ImageSizeMode Sizing { get; set; }
        internal override void ApplyBindings(XtraReport report)
        {
            var b = DataBindings["Image"];
            if (b == null) return;
            var v = report.GetBindingValue(b);
            Image = v is Image img ? img : v is byte[] bytes && bytes.Length > 0 ? SafeImage(bytes) : null;
        }
        static Image SafeImage(byte[] bytes) { try { return Image.FromStream(new System.IO.MemoryStream(bytes)); } catch { return null; } }
        internal override PrintItem MakeItem(RectangleF r, XRControlStyle style)
        {
            var it = base.MakeItem(r, style);
            it.Text = null; it.Image = Image;
            it.ImageMode = Sizing == ImageSizeMode.StretchImage ? DevExpress.XtraPrinting.Drawing.ImageViewMode.Stretch
                : Sizing == ImageSizeMode.Normal ? DevExpress.XtraPrinting.Drawing.ImageViewMode.Clip : DevExpress.XtraPrinting.Drawing.ImageViewMode.Zoom;
            return it;
        }
    }

    /// <summary>Page number, page count or the date/time, shown through Format ("{0} / {1}").</summary>
    public class XRPageInfo : XRControl
    {
        public PageInfo PageInfo { get; set; } = PageInfo.NumberOfTotal;
        public string Format { get; set; } = "";
        internal string Compose(int page, int total)
        {
            switch (PageInfo)
            {
                case PageInfo.DateTime: return string.Format(string.IsNullOrEmpty(Format) ? "{0:d}" : Format, DateTime.Now);
                case PageInfo.Number: return string.Format(string.IsNullOrEmpty(Format) ? "{0}" : Format, page);
                case PageInfo.UserName: return string.Format(string.IsNullOrEmpty(Format) ? "{0}" : Format, Environment.UserName);
                case PageInfo.None: return Text;
                default: return string.Format(string.IsNullOrEmpty(Format) ? "{0} / {1}" : Format, page, total);
            }
        }
    }

    public class XRTableCell : XRLabel
    {
        double weight = 1;
        public double Weight { get => weight; set => weight = value <= 0 ? 1 : value; }
        /// <summary>Setting a width gives the cell that much of its table's width; the other cells of the row share the rest by their weights.</summary>
        public override int Width
        {
            get => base.Width;
            set
            {
                base.Width = value;
                var others = Row?.Cells.Where(c => c != this && c.Visible).Sum(c => c.Weight) ?? 0;
                var table = Row?.Table?.Width ?? 0;
                Weight = others > 0 && table > value ? value * others / (table - value) : value;
            }
        }
        public override Size Size { get => base.Size; set { base.Size = value; if (value.Width > 0) weight = value.Width; } }
        public XRTableRow Row => Parent as XRTableRow;
    }

    public class XRTableCellCollection : List<XRTableCell>
    {
        readonly XRTableRow owner;
        public XRTableCellCollection(XRTableRow owner) { this.owner = owner; }
        public new void Add(XRTableCell c) { owner.Controls.Add(c); base.Add(c); }
        public new void AddRange(IEnumerable<XRTableCell> cs) { foreach (var c in cs) Add(c); }
        public new void Insert(int i, XRTableCell c) { owner.Controls.Insert(i, c); base.Insert(i, c); }
    }

    public class XRTableRow : XRControl
    {
        double weight = 1;
        public XRTableRow() { Cells = new XRTableCellCollection(this); }
        public XRTableCellCollection Cells { get; }
        public double Weight { get => weight; set => weight = value <= 0 ? 1 : value; }
        public XRTable Table => Parent as XRTable;
        internal override IEnumerable<KeyValuePair<XRControl, RectangleF>> ChildRects(RectangleF r)
        {
            var visible = Cells.Where(c => c.Visible).ToList();
            double total = visible.Sum(c => c.Weight);
            float x = r.X;
            foreach (var c in visible)
            {
                float w = (float)(r.Width * c.Weight / Math.Max(total, 0.0001));
                yield return new KeyValuePair<XRControl, RectangleF>(c, new RectangleF(x, r.Y, w, r.Height));
                x += w;
            }
        }
        internal override bool DrawsOwnFrame => false;
    }

    public class XRTableRowCollection : List<XRTableRow>
    {
        readonly XRTable owner;
        public XRTableRowCollection(XRTable owner) { this.owner = owner; }
        public new void Add(XRTableRow r) { owner.Controls.Add(r); base.Add(r); }
        public new void AddRange(IEnumerable<XRTableRow> rs) { foreach (var r in rs) Add(r); }
    }

    public class XRTable : XRControl, ISupportInitialize
    {
        public XRTable() { Rows = new XRTableRowCollection(this); }
        public XRTableRowCollection Rows { get; }
        /// <summary>
        /// These are empty in this stub, so a table's layout is never suspended and the cell
        /// weights stay as set. In DevExpress, BeginInit and EndInit suspend and then resume the
        /// table's layout updates.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>Adds, in every row, a new cell right of the cell at the given cell's position; returns the new cells.</summary>
        public XRTableCell[] InsertColumnToRight(XRTableCell cell)
        {
            int index = cell.Row?.Cells.IndexOf(cell) ?? -1;
            var added = new List<XRTableCell>();
            foreach (var row in Rows)
            {
                int i = Math.Min(index, row.Cells.Count - 1);
                var nc = new XRTableCell { Weight = i >= 0 ? row.Cells[i].Weight : 1 };
                row.Cells.Insert(i + 1, nc);
                added.Add(nc);
            }
            return added.ToArray();
        }

        internal override IEnumerable<KeyValuePair<XRControl, RectangleF>> ChildRects(RectangleF r)
        {
            double total = Rows.Sum(x => x.Weight);
            float y = r.Y;
            foreach (var row in Rows)
            {
                float h = (float)(r.Height * row.Weight / Math.Max(total, 0.0001));
                yield return new KeyValuePair<XRControl, RectangleF>(row, new RectangleF(r.X, y, r.Width, h));
                y += h;
            }
        }
    }

    // ---- bands ----
    public class Band : XRControl
    {
        public Band() { Size = new Size(650, 100); }
        public override int Height { get => base.Height; set => base.Height = value; }
        public bool PageBreak { get; set; }
    }

    public class BandCollection : List<Band>
    {
        readonly XRControl owner;
        public BandCollection(XRControl owner) { this.owner = owner; }
        public new void Add(Band b) { b.Parent = owner; base.Add(b); }
        public new void AddRange(IEnumerable<Band> bs) { foreach (var b in bs) Add(b); }
        public Band this[string name] => this.FirstOrDefault(b => b.Name == name);
    }

    public class DetailBand : Band { }
    public class PageHeaderBand : Band { }
    public class PageFooterBand : Band { }
    public class ReportHeaderBand : Band { }
    public class ReportFooterBand : Band { public bool PrintAtBottom { get; set; } }
    public class TopMarginBand : Band { }
    public class BottomMarginBand : Band { }

    public class GroupField
    {
        public GroupField() { }
        public GroupField(string fieldName) : this(fieldName, XRColumnSortOrder.Ascending) { }
        public GroupField(string fieldName, XRColumnSortOrder sortOrder) { FieldName = fieldName; SortOrder = sortOrder; }
        public string FieldName { get; set; }
        public XRColumnSortOrder SortOrder { get; set; } = XRColumnSortOrder.Ascending;
    }

    public class GroupBand : Band { public int Level { get; set; } }
    public class GroupHeaderBand : GroupBand { public List<GroupField> GroupFields { get; } = new List<GroupField>(); }
    /// <summary>
    /// In this stub, PrintAtBottom is stored but never read, so a group footer always prints
    /// directly after its group's last detail row. In DevExpress, it moves the footer to the bottom
    /// of the page.
    /// </summary>
    public class GroupFooterBand : GroupBand { public bool PrintAtBottom { get; set; } }
}
