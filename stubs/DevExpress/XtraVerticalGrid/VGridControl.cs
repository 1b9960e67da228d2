// Stand-in for DevExpress XtraVerticalGrid: a vertical grid (rows are fields, columns are records) painted with GDI+, editing a cell through its row's repository editor.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraVerticalGrid.Events;
using DevExpress.XtraVerticalGrid.Painters;
using DevExpress.XtraVerticalGrid.Rows;
using DevExpress.XtraVerticalGrid.ViewInfo;

namespace DevExpress.XtraVerticalGrid.Rows
{
    /// <summary>
    /// Lays out a vertical grid in which each visible row is a field and each record is a column.
    /// Rows live in VGridRows, whose insert and remove hooks set or clear the row's Grid and whose
    /// changes call LayoutChanged. A multi-editor row splits a record column into one cell per
    /// properties entry. DataSource and DataMember go through ListBindingHelper to an IList and its
    /// property descriptors, and values are read and written by FieldName, falling back to the
    /// properties' own Value when no descriptor matches. OnPaint rebuilds ViewInfo on every paint.
    /// Focus, keys and double-clicks drive one repository editor over the focused cell until
    /// CloseEditor posts or drops its value.
    /// </summary>
    public class RowProperties
    {
        internal BaseRow Row;
        public string FieldName { get; set; } = "";
        public string Caption { get; set; }
        public RepositoryItem RowEdit { get; set; }
        public FormatInfo Format { get; } = new FormatInfo();
        public bool ReadOnly { get; set; }
        public bool AllowEdit { get; set; } = true;
        public int Width { get; set; } = 50;
        public object Value { get; set; }
        public string GetCaption() { return string.IsNullOrEmpty(Caption) ? FieldName : Caption; }
    }
    public class EditorRowProperties : RowProperties { }
    public class MultiEditorRowProperties : RowProperties
    {
        public MultiEditorRowProperties() { }
        public MultiEditorRowProperties(string fieldName) { FieldName = fieldName; }
    }

    public class MultiEditorRowPropertiesCollection : CollectionBase
    {
        readonly MultiEditorRow row;
        internal MultiEditorRowPropertiesCollection(MultiEditorRow row) { this.row = row; }
        public MultiEditorRowProperties this[int index] { get { return (MultiEditorRowProperties)List[index]; } }
        public int Add(MultiEditorRowProperties p) { p.Row = row; return List.Add(p); }
        public MultiEditorRowProperties Add() { var p = new MultiEditorRowProperties(); Add(p); return p; }
        public void AddRange(MultiEditorRowProperties[] items) { foreach (var p in items) Add(p); }
        public int IndexOf(MultiEditorRowProperties p) { return List.IndexOf(p); }
        protected override void OnInsertComplete(int index, object value) { row.Changed(); }
        protected override void OnRemoveComplete(int index, object value) { row.Changed(); }
    }

    public class RowHeaderInfo
    {
        public Rectangle HeaderRect { get; internal set; }
        public Rectangle IndentBounds { get; internal set; }
    }

    [DesignTimeVisible(false), ToolboxItem(false)]
    public abstract class BaseRow : Component
    {
        bool visible = true;
        int height = -1;
        internal VGridControlBase Grid;
        public string Name { get; set; }
        public RowProperties Properties { get { return GetProperties(); } }
        protected abstract RowProperties GetProperties();
        public bool Visible { get { return visible; } set { visible = value; Changed(); } }
        public int Height { get { return height; } set { height = value; Changed(); } }
        /// <summary>
        /// Expanded is only stored here: rows have no child rows and nothing reads it. In
        /// DevExpress, rows hold ChildRows, which Expanded shows or hides.
        /// </summary>
        public bool Expanded { get; set; } = true;
        public int Index { get { return Grid == null ? -1 : Grid.Rows.IndexOf(this); } set { if (Grid != null) Grid.Rows.MoveTo(this, value); } }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public RowHeaderInfo HeaderInfo { get; internal set; } = new RowHeaderInfo();
        internal virtual int CellCount { get { return 1; } }
        internal virtual RowProperties CellProperties(int cellIndex) { return Properties; }
        internal void Changed() { if (Grid != null) Grid.LayoutChanged(); }
        public override string ToString() { return Properties.GetCaption(); }
    }
    public class EditorRow : BaseRow
    {
        readonly EditorRowProperties props = new EditorRowProperties();
        public EditorRow() { props.Row = this; }
        public EditorRow(string fieldName) : this() { props.FieldName = fieldName; }
        public new EditorRowProperties Properties { get { return props; } }
        protected override RowProperties GetProperties() { return props; }
    }
    public class MultiEditorRow : BaseRow
    {
        public MultiEditorRow() { PropertiesCollection = new MultiEditorRowPropertiesCollection(this); }
        public MultiEditorRowPropertiesCollection PropertiesCollection { get; private set; }
        protected override RowProperties GetProperties() { return PropertiesCollection.Count > 0 ? PropertiesCollection[0] : new MultiEditorRowProperties(); }
        internal override int CellCount { get { return Math.Max(1, PropertiesCollection.Count); } }
        internal override RowProperties CellProperties(int cellIndex) { return cellIndex >= 0 && cellIndex < PropertiesCollection.Count ? PropertiesCollection[cellIndex] : null; }
    }

    public class VGridRows : CollectionBase
    {
        readonly VGridControlBase grid;
        internal VGridRows(VGridControlBase grid) { this.grid = grid; }
        public BaseRow this[int index] { get { return (BaseRow)List[index]; } }
        public BaseRow this[string name] { get { foreach (BaseRow r in List) if (r.Name == name) return r; return null; } }
        public int Add(BaseRow row) { return List.Add(row); }
        public void AddRange(BaseRow[] rows) { foreach (var r in rows) Add(r); }
        public void Remove(BaseRow row) { List.Remove(row); }
        public int IndexOf(BaseRow row) { return List.IndexOf(row); }
        internal void MoveTo(BaseRow row, int index)
        {
            if (!List.Contains(row)) return;
            InnerList.Remove(row);
            InnerList.Insert(Math.Max(0, Math.Min(index, InnerList.Count)), row);
            if (grid != null) grid.LayoutChanged();
        }
        protected override void OnInsertComplete(int index, object value) { ((BaseRow)value).Grid = grid; if (grid != null) grid.LayoutChanged(); }
        protected override void OnRemoveComplete(int index, object value) { ((BaseRow)value).Grid = null; if (grid != null) grid.LayoutChanged(); }
        protected override void OnClearComplete() { if (grid != null) grid.LayoutChanged(); }
    }
}

namespace DevExpress.XtraVerticalGrid.Events
{
    public class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(BaseRow row, int recordIndex, int cellIndex, object value) { Row = row; RecordIndex = recordIndex; CellIndex = cellIndex; Value = value; }
        public BaseRow Row { get; private set; }
        public int RecordIndex { get; private set; }
        public int CellIndex { get; private set; }
        public object Value { get; private set; }
    }
    public class IndexChangedEventArgs : EventArgs
    {
        public IndexChangedEventArgs(int newIndex, int oldIndex) { NewIndex = newIndex; OldIndex = oldIndex; }
        public int NewIndex { get; private set; }
        public int OldIndex { get; private set; }
    }
    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(BaseRow row, BaseRow oldRow) { Row = row; OldRow = oldRow; }
        public BaseRow Row { get; private set; }
        public BaseRow OldRow { get; private set; }
    }
    public class CustomDrawRowHeaderCellEventArgs : EventArgs
    {
        public CustomDrawRowHeaderCellEventArgs(BaseRow row, Graphics g, Rectangle bounds, AppearanceObject appearance, string caption)
        { Row = row; Graphics = g; Cache = new GraphicsCache(g); Bounds = bounds; Appearance = appearance; Caption = caption; }
        public BaseRow Row { get; private set; }
        public Graphics Graphics { get; private set; }
        public GraphicsCache Cache { get; private set; }
        public Rectangle Bounds { get; private set; }
        public AppearanceObject Appearance { get; private set; }
        public string Caption { get; set; }
        public bool Handled { get; set; }
    }
}

namespace DevExpress.XtraVerticalGrid.ViewInfo
{
    public class RowValueInfo
    {
        public Rectangle Bounds { get; internal set; }
        public int RecordIndex { get; internal set; }
        public int CellIndex { get; internal set; }
    }
    public class BaseRowViewInfo
    {
        internal readonly Dictionary<long, RowValueInfo> Values = new Dictionary<long, RowValueInfo>();
        public BaseRow Row { get; internal set; }
        public Rectangle RowRect { get; internal set; }
        public RowHeaderInfo HeaderInfo { get; internal set; }
        /// <summary>The value cell of a shown record (counted from the first shown record) and cell index, or null.</summary>
        public RowValueInfo this[int recordIndex, int cellIndex] { get { RowValueInfo v; return Values.TryGetValue(((long)recordIndex << 16) | (uint)cellIndex, out v) ? v : null; } }
    }
    public class BaseViewInfo
    {
        public List<BaseRowViewInfo> RowsViewInfo { get; } = new List<BaseRowViewInfo>();
        public BaseRowViewInfo this[BaseRow row] { get { foreach (var r in RowsViewInfo) if (r.Row == row) return r; return null; } }
        public Rectangle ViewRects { get; internal set; }
    }
}

namespace DevExpress.XtraVerticalGrid.Painters
{
    public class PaintStyle
    {
        /// <summary>
        /// Fills the bounds with the appearance back colour, or SystemColors.Control when that is
        /// empty, and draws a one-pixel border. DevExpress paints row headers from the current skin
        /// or paint style instead.
        /// </summary>
        public void DrawRowHeaderCellBackground(CustomDrawRowHeaderCellEventArgs e)
        {
            var c = e.Appearance.BackColor.IsEmpty ? SystemColors.Control : e.Appearance.BackColor;
            using (var b = new SolidBrush(c)) e.Graphics.FillRectangle(b, e.Bounds);
            e.Graphics.DrawRectangle(SystemPens.ControlDark, e.Bounds.X, e.Bounds.Y, e.Bounds.Width - 1, e.Bounds.Height - 1);
        }
    }
    public class VGridPainter
    {
        public PaintStyle PaintStyle { get; } = new PaintStyle();
    }
}

namespace DevExpress.XtraVerticalGrid
{
    public class VGridAppearanceCollection
    {
        public AppearanceObject RowHeaderPanel { get; } = new AppearanceObject();
        /// <summary>
        /// FocusedRecord, FocusedCell, FocusedRow and Category are never read when painting; the
        /// focused cell is painted with the system highlight colours. In DevExpress these
        /// appearances style the focused parts and category rows.
        /// </summary>
        public AppearanceObject FocusedRecord { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject Category { get; } = new AppearanceObject();
    }

    /// <summary>Vertical grid: each visible row shows a field, each record is a column (split into cells for multi-editor rows).</summary>
    public class VGridControlBase : Control, ISupportInitialize
    {
        readonly VGridPainter painter = new VGridPainter();
        readonly System.Windows.Forms.HScrollBar hscroll = new System.Windows.Forms.HScrollBar { Dock = DockStyle.Bottom, Visible = false };
        object dataSource;
        string dataMember = "";
        IList list;
        PropertyDescriptorCollection props;
        int focusedRecord = -1, focusedCell, updateLock, firstRecord;
        BaseRow focusedRow;
        BaseEdit editor;
        RowProperties editProps;
        int editRecord, editCell;

        public VGridControlBase()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            Rows = new VGridRows(this);
            BackColor = SystemColors.Window;
            Controls.Add(hscroll);
            hscroll.ValueChanged += (s, e) => { firstRecord = hscroll.Value; Invalidate(); };
            ViewInfo = new BaseViewInfo();
        }
        public VGridRows Rows { get; private set; }
        public VGridAppearanceCollection Appearance { get; } = new VGridAppearanceCollection();
        public int RowHeaderWidth { get; set; } = 100;
        public int RecordWidth { get; set; } = 90;
        public BaseViewInfo ViewInfo { get; private set; }
        public BaseEdit ActiveEditor { get { return editor; } }
        public bool IsEditorActive { get { return editor != null; } }
        public object DataSource { get { return dataSource; } set { dataSource = value; Rebind(); } }
        public string DataMember { get { return dataMember; } set { dataMember = value ?? ""; Rebind(); } }
        public int RecordCount { get { return list == null ? 0 : list.Count; } }

        public event EventHandler<CellValueChangedEventArgs> CellValueChanged, CellValueChanging;
        public event DevExpress.XtraEditors.Controls.InvalidValueExceptionEventHandler InvalidValueException;
        public event EventHandler<IndexChangedEventArgs> FocusedRecordChanged, FocusedRecordCellChanged;
        public event EventHandler<FocusedRowChangedEventArgs> FocusedRowChanged;
        public event EventHandler<CustomDrawRowHeaderCellEventArgs> CustomDrawRowHeaderCell;
        public event KeyEventHandler EditorKeyDown;
        public event EventHandler ShownEditor, HiddenEditor;

        public void BeginInit() { updateLock++; }
        public void EndInit() { if (updateLock > 0) updateLock--; LayoutChanged(); }
        public void BeginUpdate() { updateLock++; }
        public void EndUpdate() { if (updateLock > 0) updateLock--; LayoutChanged(); }
        public void BeginDataUpdate() { BeginUpdate(); }
        public void EndDataUpdate() { EndUpdate(); Rebind(); }
        internal void LayoutChanged() { if (updateLock == 0) { UpdateScroll(); Invalidate(); } }

        void Rebind()
        {
            CloseEditor(false);
            if (list is IBindingList) ((IBindingList)list).ListChanged -= OnListChanged;
            list = null; props = null;
            object src = dataSource;
            var ds = src as System.Data.DataSet;
            if (ds != null && dataMember.Length == 0 && ds.Tables.Count > 0) src = ds.Tables[0];
            if (src != null) { try { list = ListBindingHelper.GetList(src, ds != null && src != dataSource ? "" : dataMember) as IList; } catch (ArgumentException) { } }
            if (list != null) props = ListBindingHelper.GetListItemProperties(list);
            if (list is IBindingList) ((IBindingList)list).ListChanged += OnListChanged;
            if (focusedRecord >= RecordCount || (focusedRecord < 0 && RecordCount > 0)) FocusedRecord = RecordCount > 0 ? 0 : -1;
            LayoutChanged();
        }
        void OnListChanged(object sender, ListChangedEventArgs e) { Invalidate(); }

        // ---------- values ----------
        object ValueOf(RowProperties p, int record)
        {
            if (p == null || list == null || record < 0 || record >= list.Count || props == null) return null;
            var d = props.Find(p.FieldName, true);
            return d == null ? p.Value : d.GetValue(list[record]);
        }
        public object GetCellValue(BaseRow row, int recordIndex) { return row == null ? null : ValueOf(row.Properties, recordIndex); }
        public object GetCellValue(MultiEditorRow row, int recordIndex, int cellIndex) { return row == null ? null : ValueOf(row.CellProperties(cellIndex), recordIndex); }
        public object GetCellValue(BaseRow row, int recordIndex, int cellIndex) { return row == null ? null : ValueOf(row.CellProperties(cellIndex), recordIndex); }
        public void SetCellValue(BaseRow row, int recordIndex, object value) { SetValue(row, row == null ? null : row.Properties, recordIndex, 0, value); }
        public void SetCellValue(MultiEditorRow row, int recordIndex, int cellIndex, object value) { SetValue(row, row == null ? null : row.CellProperties(cellIndex), recordIndex, cellIndex, value); }
        public void SetCellValue(BaseRow row, int recordIndex, int cellIndex, object value) { SetValue(row, row == null ? null : row.CellProperties(cellIndex), recordIndex, cellIndex, value); }
        void SetValue(BaseRow row, RowProperties p, int record, int cell, object value)
        {
            if (p == null || list == null || record < 0 || record >= list.Count) return;
            var d = props == null ? null : props.Find(p.FieldName, true);
            if (d == null) p.Value = value;
            else
            {
                object v = value;
                if (v == null) v = DBNull.Value;
                var t = Nullable.GetUnderlyingType(d.PropertyType) ?? d.PropertyType;
                if (!(v is DBNull) && t != typeof(object) && !t.IsInstanceOfType(v)) v = Convert.ChangeType(v, t, System.Globalization.CultureInfo.CurrentCulture);
                var item = list[record];
                var eo = item as IEditableObject;
                if (eo != null) eo.BeginEdit();
                d.SetValue(item, v);
                if (eo != null) eo.EndEdit();
            }
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(row, record, cell, value));
            Invalidate();
        }
        public BaseRow GetRowByFieldName(string fieldName)
        {
            foreach (BaseRow r in Rows)
                for (int i = 0; i < r.CellCount; i++) { var p = r.CellProperties(i); if (p != null && p.FieldName == fieldName) return r; }
            return null;
        }

        // ---------- focus ----------
        public int FocusedRecord
        {
            get { return focusedRecord; }
            set
            {
                if (value == focusedRecord) return;
                CloseEditor(true);
                int old = focusedRecord; focusedRecord = value;
                FocusedRecordChanged?.Invoke(this, new IndexChangedEventArgs(value, old));
                EnsureVisible(); Invalidate();
            }
        }
        public int FocusedRecordCellIndex
        {
            get { return focusedCell; }
            set
            {
                if (value == focusedCell) return;
                CloseEditor(true);
                int old = focusedCell; focusedCell = value;
                FocusedRecordCellChanged?.Invoke(this, new IndexChangedEventArgs(value, old));
                Invalidate();
            }
        }
        public BaseRow FocusedRow
        {
            get { return focusedRow; }
            set
            {
                if (value == focusedRow) return;
                CloseEditor(true);
                var old = focusedRow; focusedRow = value;
                if (focusedRow != null && focusedCell >= focusedRow.CellCount) FocusedRecordCellIndex = focusedRow.CellCount - 1;
                FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(value, old));
                Invalidate();
            }
        }

        // ---------- layout ----------
        List<BaseRow> ShownRows() { var l = new List<BaseRow>(); foreach (BaseRow r in Rows) if (r.Visible) l.Add(r); return l; }
        int RowHeight(BaseRow r) { return r.Height > 0 ? r.Height : Font.Height + 6; }
        int VisibleRecordCount { get { return Math.Max(1, (ClientSize.Width - RowHeaderWidth) / Math.Max(1, RecordWidth)); } }
        void UpdateScroll()
        {
            int extra = RecordCount - VisibleRecordCount;
            hscroll.Visible = extra > 0;
            if (extra > 0) { hscroll.Minimum = 0; hscroll.LargeChange = VisibleRecordCount; hscroll.Maximum = RecordCount - 1; }
            else firstRecord = 0;
        }
        void EnsureVisible()
        {
            if (focusedRecord < 0) return;
            if (focusedRecord < firstRecord) firstRecord = focusedRecord;
            else if (focusedRecord >= firstRecord + VisibleRecordCount) firstRecord = focusedRecord - VisibleRecordCount + 1;
            if (hscroll.Visible && firstRecord <= hscroll.Maximum) hscroll.Value = Math.Max(0, firstRecord);
        }
        void BuildViewInfo()
        {
            var vi = new BaseViewInfo();
            int y = 0;
            foreach (var r in ShownRows())
            {
                int h = RowHeight(r);
                var ri = new BaseRowViewInfo { Row = r, RowRect = new Rectangle(0, y, ClientSize.Width, h) };
                r.HeaderInfo = new RowHeaderInfo { HeaderRect = new Rectangle(0, y, RowHeaderWidth, h), IndentBounds = new Rectangle(0, y, 0, h) };
                ri.HeaderInfo = r.HeaderInfo;
                int n = r.CellCount;
                for (int rec = firstRecord, vis = 0; rec < RecordCount && vis <= VisibleRecordCount; rec++, vis++)
                {
                    int x = RowHeaderWidth + vis * RecordWidth;
                    for (int c = 0; c < n; c++)
                    {
                        int cx = x + RecordWidth * c / n, cw = RecordWidth * (c + 1) / n - RecordWidth * c / n;
                        ri.Values[((long)vis << 16) | (uint)c] = new RowValueInfo { Bounds = new Rectangle(cx, y, cw, h), RecordIndex = rec, CellIndex = c };
                    }
                }
                vi.RowsViewInfo.Add(ri);
                y += h;
            }
            vi.ViewRects = new Rectangle(0, 0, ClientSize.Width, y);
            ViewInfo = vi;
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); UpdateScroll(); }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            BuildViewInfo();
            var g = e.Graphics;
            foreach (var ri in ViewInfo.RowsViewInfo)
            {
                var r = ri.Row;
                // Of the row's own appearance, only BackColor reaches the header, and only when
                // UseBackColor is set. Fore colour and font come from the grid's RowHeaderPanel
                // appearance alone, whereas DevExpress merges the whole row appearance.
                var app = new AppearanceObject(); app.Assign(Appearance.RowHeaderPanel); if (r.Appearance.Options.UseBackColor) app.BackColor = r.Appearance.BackColor;
                var he = new CustomDrawRowHeaderCellEventArgs(r, g, ri.HeaderInfo.HeaderRect, app, r.Properties.GetCaption());
                CustomDrawRowHeaderCell?.Invoke(this, he);
                if (!he.Handled)
                {
                    painter.PaintStyle.DrawRowHeaderCellBackground(he);
                    using (var b = app.GetForeBrush()) g.DrawString(he.Caption ?? "", app.GetFont(), b, ri.HeaderInfo.HeaderRect, new StringFormat { LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter });
                }
                foreach (var v in ri.Values.Values)
                {
                    bool focused = v.RecordIndex == focusedRecord && r == focusedRow && v.CellIndex == focusedCell;
                    if (focused) g.FillRectangle(SystemBrushes.Highlight, v.Bounds);
                    g.DrawRectangle(SystemPens.ControlLight, v.Bounds.X, v.Bounds.Y, v.Bounds.Width - 1, v.Bounds.Height - 1);
                    var p = r.CellProperties(v.CellIndex);
                    object val = ValueOf(p, v.RecordIndex);
                    string text = p == null ? "" : p.RowEdit != null ? p.RowEdit.GetDisplayText(val) : p.Format.GetDisplayText(val);
                    var fore = focused ? SystemBrushes.HighlightText : SystemBrushes.WindowText;
                    g.DrawString(text ?? "", Font, fore, v.Bounds, new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter });
                }
            }
        }

        // ---------- mouse, keys, editor ----------
        bool HitCell(Point pt, out BaseRow row, out int record, out int cell)
        {
            row = null; record = -1; cell = -1;
            foreach (var ri in ViewInfo.RowsViewInfo)
                foreach (var v in ri.Values.Values)
                    if (v.Bounds.Contains(pt)) { row = ri.Row; record = v.RecordIndex; cell = v.CellIndex; return true; }
            return false;
        }
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            BaseRow row; int rec, cell;
            if (HitCell(e.Location, out row, out rec, out cell)) { FocusedRow = row; FocusedRecord = rec; FocusedRecordCellIndex = cell; }
        }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); ShowEditor(); }
        protected override bool IsInputKey(Keys keyData) { return (keyData & Keys.KeyCode) >= Keys.Left && (keyData & Keys.KeyCode) <= Keys.Down || base.IsInputKey(keyData); }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            var rows = ShownRows();
            int ri = rows.IndexOf(focusedRow);
            switch (e.KeyCode)
            {
                case Keys.Up: if (ri > 0) FocusedRow = rows[ri - 1]; break;
                case Keys.Down: if (ri + 1 < rows.Count) FocusedRow = rows[ri + 1]; break;
                case Keys.Left: if (focusedCell > 0) FocusedRecordCellIndex--; else if (focusedRecord > 0) { FocusedRecord--; FocusedRecordCellIndex = focusedRow == null ? 0 : focusedRow.CellCount - 1; } break;
                case Keys.Right: if (focusedRow != null && focusedCell + 1 < focusedRow.CellCount) FocusedRecordCellIndex++; else if (focusedRecord + 1 < RecordCount) { FocusedRecord++; FocusedRecordCellIndex = 0; } break;
                case Keys.F2: case Keys.Enter: ShowEditor(); break;
                default: return;
            }
            e.Handled = true;
        }
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (!e.Handled && !char.IsControl(e.KeyChar)) { ShowEditor(); if (editor != null) { editor.EditValue = e.KeyChar.ToString(); SendKeys.Send("{END}"); } e.Handled = true; }
        }
        public void ShowEditor()
        {
            if (editor != null || focusedRow == null || focusedRecord < 0) return;
            var p = focusedRow.CellProperties(focusedCell);
            if (p == null || p.ReadOnly || !p.AllowEdit) return;
            BuildViewInfo();
            var ri = ViewInfo[focusedRow];
            var v = ri == null ? null : ri[focusedRecord - firstRecord, focusedCell];
            if (v == null) return;
            editProps = p; editRecord = focusedRecord; editCell = focusedCell;
            editor = (p.RowEdit ?? new RepositoryItemTextEdit()).CreateEditor();
            editor.EditValue = ValueOf(p, focusedRecord) is DBNull ? null : ValueOf(p, focusedRecord);
            editor.Bounds = v.Bounds;
            editor.KeyDown += OnEditorKeyDown;
            foreach (Control c in editor.Controls) c.KeyDown += OnEditorKeyDown;
            editor.Leave += (s, e) => CloseEditor(true);
            Controls.Add(editor);
            editor.BringToFront();
            editor.Focus();
            ShownEditor?.Invoke(this, EventArgs.Empty);
        }
        public void HideEditor() { CloseEditor(false); }
        public void CloseEditor() { CloseEditor(true); }
        public bool PostEditor() { return CloseEditor(true); }
        void OnEditorKeyDown(object sender, KeyEventArgs e)
        {
            EditorKeyDown?.Invoke(this, e);
            if (e.Handled || e.SuppressKeyPress) return;
            if (e.KeyCode == Keys.Enter) { CloseEditor(true); Focus(); e.Handled = true; }
            else if (e.KeyCode == Keys.Escape) { CloseEditor(false); Focus(); e.Handled = true; }
        }
        bool CloseEditor(bool post)
        {
            var ed = editor;
            if (ed == null) return true;
            editor = null;
            bool ok = true;
            if (post)
            {
                object v = ed.EditValue;
                if (v is string && ((string)v).Length == 0) v = null;
                object old = ValueOf(editProps, editRecord);
                if (!Equals(v, old is DBNull ? null : old))
                {
                    try
                    {
                        CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(focusedRow, editRecord, editCell, v));
                        SetValue(focusedRow, editProps, editRecord, editCell, v);
                    }
                    catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException || ex is ArgumentException)
                    {
                        // Even when posting fails, the editor is removed and disposed below, and
                        // CloseEditor returns false. In DevExpress the active editor stays open on
                        // an invalid value.
                        ok = false;
                        var ie = new DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs(ex.Message, ex, v);
                        InvalidValueException?.Invoke(this, ie);
                        if (ie.ExceptionMode == DevExpress.XtraEditors.Controls.ExceptionMode.DisplayError) MessageBox.Show(ie.ErrorText, ie.WindowCaption ?? "Error");
                    }
                }
            }
            Controls.Remove(ed);
            ed.Dispose();
            HiddenEditor?.Invoke(this, EventArgs.Empty);
            Invalidate();
            return ok;
        }
    }

    public class VGridControl : VGridControlBase
    {
    }
}
