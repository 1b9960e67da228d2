// Stand-in for Infragistics.Win.UltraWinGrid: UltraGrid shows the rows of its DataSource in the columns of its
// layout (key, caption, hidden, width, position, format) on a plain DataGridView, and raises the grid events.
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    public enum UpdateMode { OnRowChange, OnCellChange, OnUpdate, OnRowChangeOrLostFocus, OnCellChangeOrLostFocus }
    public enum HeaderClickAction { Default, Select, SortSingle, SortMulti, ExternalSortSingle, ExternalSortMulti }
    public enum CellClickAction { Default, Edit, RowSelect, CellSelect, EditAndSelectText, ActivateOnly }
    public enum ScrollStyle { Default, Deferred, Immediate }
    public enum AllowAddNew { Default, Yes, No, TemplateOnBottom, TemplateOnTop, FixedAddRowOnTop, FixedAddRowOnBottom }
    public enum Scrollbars { Default, None, Horizontal, Vertical, Both, Automatic }
    public enum ViewStyleBand { Vertical, Horizontal, OutlookGroupBy }
    public enum SelectType { Default, None, Single, Extended, SingleAutoDrag, ExtendedAutoDrag }
    public enum AllowColSwapping { Default, NotAllowed, WithinBand, WithinGroup }
    public enum AllowColMoving { Default, NotAllowed, WithinBand, WithinGroup }
    public enum AllowRowSummaries { Default, True, False, BasedOnDataType, SingleSummary, SingleSummaryBasedOnDataType }
    public enum SortIndicator { None = 0, Ascending = 1, Descending = 2, Disabled = 3 }
    public enum Activation { AllowEdit, ActivateOnly, NoEdit, Disabled }
    public enum PosChanged { Moved, Sized, Swapped, HiddenStateChanged }
    public enum RowScrollAction { Top, Bottom, LineUp, LineDown, PageUp, PageDown }
    public enum UltraGridAction { EnterEditMode, ExitEditMode, NextRow, PrevRow, FirstRowInBand, LastRowInBand, NextCell, PrevCell, ToggleCheckbox, UndoCell, DeleteRows, CommitRow }

    public class InitializeRowEventArgs : EventArgs
    {
        public InitializeRowEventArgs(UltraGridRow row, bool reInitialize) { Row = row; ReInitialize = reInitialize; }
        public UltraGridRow Row { get; private set; }
        public bool ReInitialize { get; private set; }
    }
    public delegate void InitializeRowEventHandler(object sender, InitializeRowEventArgs e);
    public class CellEventArgs : EventArgs
    {
        public CellEventArgs(UltraGridCell cell) { Cell = cell; }
        public UltraGridCell Cell { get; private set; }
    }
    public delegate void CellEventHandler(object sender, CellEventArgs e);
    public class BandEventArgs : EventArgs
    {
        public BandEventArgs(UltraGridBand band) { Band = band; }
        public UltraGridBand Band { get; private set; }
    }
    public delegate void BandEventHandler(object sender, BandEventArgs e);
    public class ColScrollRegionEventArgs : EventArgs
    {
        public ColScrollRegionEventArgs(ColScrollRegion region) { ColScrollRegion = region; }
        public ColScrollRegion ColScrollRegion { get; private set; }
    }
    public delegate void ColScrollRegionEventHandler(object sender, ColScrollRegionEventArgs e);
    public class AfterColPosChangedEventArgs : EventArgs
    {
        public AfterColPosChangedEventArgs(PosChanged posChanged, ColumnHeader[] headers) { PosChanged = posChanged; ColumnHeaders = headers; }
        public PosChanged PosChanged { get; private set; }
        public ColumnHeader[] ColumnHeaders { get; private set; }
    }
    public delegate void AfterColPosChangedEventHandler(object sender, AfterColPosChangedEventArgs e);

    /// <summary>Settings applied to the grid's rows, cells and headers (kept as set).</summary>
    public class UltraGridOverride
    {
        internal UltraGrid Grid;
        private DefaultableBoolean allowUpdate, allowDelete, rowSelectors;
        public AllowAddNew AllowAddNew { get; set; }
        public DefaultableBoolean AllowDelete { get { return allowDelete; } set { allowDelete = value; if (Grid != null) Grid.ApplyLayout(); } }
        public DefaultableBoolean AllowUpdate { get { return allowUpdate; } set { allowUpdate = value; if (Grid != null) Grid.ApplyLayout(); } }
        public DefaultableBoolean AllowRowFiltering { get; set; }
        public AllowRowSummaries AllowRowSummaries { get; set; }
        public AllowColMoving AllowColMoving { get; set; }
        public AllowColSwapping AllowColSwapping { get; set; }
        public CellClickAction CellClickAction { get; set; }
        public DefaultableBoolean CellMultiLine { get; set; }
        public HeaderClickAction HeaderClickAction { get; set; }
        public DefaultableBoolean RowSelectors { get { return rowSelectors; } set { rowSelectors = value; if (Grid != null) Grid.ApplyLayout(); } }
        public int RowSelectorWidth { get; set; }
        public SelectType SelectTypeRow { get; set; }
        public string NullText { get; set; }
        public AppearanceBase Appearance { get; set; }
        public AppearanceBase ActiveCellAppearance { get; set; }
        public AppearanceBase ActiveRowAppearance { get; set; }
        public AppearanceBase CellAppearance { get; set; }
        public AppearanceBase EditCellAppearance { get; set; }
        public AppearanceBase HeaderAppearance { get; set; }
        public AppearanceBase RowAppearance { get; set; }
        public AppearanceBase RowAlternateAppearance { get; set; }
        public AppearanceBase RowSelectorAppearance { get; set; }
    }

    public class GroupByBox { public string Prompt { get; set; } public bool Hidden { get; set; } }
    public class AddNewBox { public string Prompt { get; set; } public bool Hidden { get; set; } }

    /// <summary>The grid's layout: bands with their columns, overrides and looks.</summary>
    public class UltraGridLayout
    {
        private readonly UltraGrid grid;
        private Scrollbars scrollbars;
        internal UltraGridLayout(UltraGrid grid)
        {
            this.grid = grid;
            Override = new UltraGridOverride { Grid = grid };
            Bands = new BandsCollection(this);
            BandsSerializer = new BandsSerializer(this);
            GroupByBox = new GroupByBox();
            AddNewBox = new AddNewBox();
        }
        internal UltraGrid Grid { get { return grid; } }
        public UltraGridOverride Override { get; private set; }
        public BandsCollection Bands { get; private set; }
        public BandsSerializer BandsSerializer { get; private set; }
        public GroupByBox GroupByBox { get; private set; }
        public AddNewBox AddNewBox { get; private set; }
        public AppearanceBase Appearance { get; set; }
        public Scrollbars Scrollbars { get { return scrollbars; } set { scrollbars = value; grid.ApplyLayout(); } }
        public ScrollStyle ScrollStyle { get; set; }
        public ViewStyleBand ViewStyleBand { get; set; }
        public int MaxColScrollRegions { get; set; }
        public int MaxRowScrollRegions { get; set; }
    }

    public class BandsCollection : IEnumerable
    {
        private readonly UltraGridLayout layout;
        internal readonly ArrayList List = new ArrayList();
        internal BandsCollection(UltraGridLayout layout) { this.layout = layout; }
        public int Count { get { return List.Count; } }
        public UltraGridBand this[int index]
        {
            get
            {
                if (index == 0 && List.Count == 0) Add(new UltraGridBand("Band 0", -1) { Placeholder = true });
                return (UltraGridBand)List[index];
            }
        }
        public UltraGridBand this[string key]
        {
            get { foreach (UltraGridBand b in List) if (string.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase)) return b; throw new ArgumentException(key); }
        }
        internal void Add(UltraGridBand band) { band.Layout = layout; band.Index = List.Count; List.Add(band); }
        public IEnumerator GetEnumerator() { return List.GetEnumerator(); }
    }

    /// <summary>Takes the bands a designer wrote into the layout.</summary>
    public class BandsSerializer
    {
        private readonly UltraGridLayout layout;
        internal BandsSerializer(UltraGridLayout layout) { this.layout = layout; }
        public void Add(UltraGridBand band)
        {
            // A band made up because band 0 was asked for before the designer's band came gives way to it.
            if (layout.Bands.Count == 1 && layout.Bands[0].Placeholder) layout.Bands.List.Clear();
            layout.Bands.Add(band); layout.Grid.Rebind();
        }
    }

    public class UltraGridBand
    {
        private bool colHeadersVisible = true;
        public UltraGridBand(string key, int parentIndex)
        {
            Key = key;
            Columns = new ColumnsCollection(this);
            SortedColumns = new SortedColumnsCollection(this);
            // This band-level override is kept but never read: ApplyLayout takes its settings only
            // from the layout's Override, whereas Infragistics resolves a band's override ahead of
            // the layout's.
            Override = new UltraGridOverride();
        }
        internal UltraGridLayout Layout;
        internal bool Placeholder;
        internal UltraGrid Grid { get { return Layout == null ? null : Layout.Grid; } }
        public string Key { get; set; }
        public int Index { get; internal set; }
        public bool Hidden { get; set; }
        public ColumnsCollection Columns { get; private set; }
        public SortedColumnsCollection SortedColumns { get; private set; }
        public UltraGridOverride Override { get; private set; }
        public bool ColHeadersVisible
        {
            get { return colHeadersVisible; }
            set { colHeadersVisible = value; if (Grid != null) Grid.ApplyLayout(); }
        }
    }

    public class ColumnsCollection : IEnumerable
    {
        private readonly UltraGridBand band;
        private readonly ArrayList list = new ArrayList();
        internal ColumnsCollection(UltraGridBand band) { this.band = band; }
        public int Count { get { return list.Count; } }
        public UltraGridColumn this[int index] { get { return (UltraGridColumn)list[index]; } }
        public UltraGridColumn this[string key]
        {
            get { UltraGridColumn c = Find(key); if (c == null) throw new ArgumentException("No column '" + key + "'."); return c; }
        }
        internal UltraGridColumn Find(string key)
        {
            foreach (UltraGridColumn c in list) if (string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)) return c;
            return null;
        }
        public bool Exists(string key) { return Find(key) != null; }
        public UltraGridColumn Add(UltraGridColumn column)
        {
            column.Band = band;
            if (column.Header.VisiblePosition < 0) column.Header.VisiblePosition = list.Count;
            list.Add(column);
            if ((column.SortIndicator == SortIndicator.Ascending || column.SortIndicator == SortIndicator.Descending) && !band.SortedColumns.List.Contains(column))
                band.SortedColumns.List.Add(column);
            return column;
        }
        public UltraGridColumn Add(string key) { return Add(new UltraGridColumn(key)); }
        public UltraGridColumn Add(string key, string caption) { UltraGridColumn c = Add(new UltraGridColumn(key)); c.Header.Caption = caption; return c; }
        public void AddRange(object[] columns) { foreach (UltraGridColumn c in columns) Add(c); }
        public int IndexOf(UltraGridColumn column) { return list.IndexOf(column); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>The columns the band is sorted by; changing it sorts the shown rows.</summary>
    public class SortedColumnsCollection : IEnumerable
    {
        private readonly UltraGridBand band;
        internal readonly ArrayList List = new ArrayList();
        internal SortedColumnsCollection(UltraGridBand band) { this.band = band; }
        public int Count { get { return List.Count; } }
        public UltraGridColumn this[int index] { get { return (UltraGridColumn)List[index]; } }
        public void Clear()
        {
            foreach (UltraGridColumn c in List) c.SetSortIndicator(SortIndicator.None);
            List.Clear();
            if (band.Grid != null) band.Grid.ApplySort();
        }
        public void Add(UltraGridColumn column, bool descending)
        {
            if (!List.Contains(column)) List.Add(column);
            column.SetSortIndicator(descending ? SortIndicator.Descending : SortIndicator.Ascending);
            if (band.Grid != null) band.Grid.ApplySort();
        }
        public IEnumerator GetEnumerator() { return List.GetEnumerator(); }
    }

    public class ColumnHeader
    {
        private string caption;
        private int visiblePosition = -1;
        internal ColumnHeader(UltraGridColumn column) { Column = column; }
        public UltraGridColumn Column { get; private set; }
        public string Caption { get { return caption ?? Column.Key; } set { caption = value; Column.Changed(); } }
        public int VisiblePosition { get { return visiblePosition; } set { visiblePosition = value; Column.Changed(); } }
        public AppearanceBase Appearance { get; set; }
    }

    public class UltraGridColumn
    {
        private bool hidden;
        private int width = 100, minWidth;
        private string format;
        private SortIndicator sortIndicator;
        private AppearanceBase cellAppearance;
        public UltraGridColumn(string key) : this(key, -1) { }
        public UltraGridColumn(string key, int visiblePosition) { Key = key; Header = new ColumnHeader(this); Header.VisiblePosition = visiblePosition; }
        public UltraGridColumn(string key, int visiblePosition, object valueList, int sortIndex, SortIndicator sortIndicator, bool hidden)
            : this(key, visiblePosition) { this.sortIndicator = sortIndicator; this.hidden = hidden; }
        internal UltraGridBand Band;
        internal DataGridViewColumn GridColumn;
        public string Key { get; set; }
        public ColumnHeader Header { get; private set; }
        public bool Hidden { get { return hidden; } set { hidden = value; Changed(); } }
        public int Width { get { return GridColumn != null ? GridColumn.Width : width; } set { width = value; Changed(); } }
        public int MinWidth { get { return minWidth; } set { minWidth = value; Changed(); } }
        public string Format { get { return format; } set { format = value; Changed(); } }
        public bool AutoEdit { get; set; }
        public Activation CellActivation { get; set; }
        public Type DataType { get; set; }
        public string NullText { get; set; }
        public AppearanceBase CellAppearance { get { return cellAppearance; } set { cellAppearance = value; Changed(); } }
        public int Index { get { return Band == null ? -1 : Band.Columns.IndexOf(this); } }
        public bool IsBound { get { return GridColumn != null && !string.IsNullOrEmpty(GridColumn.DataPropertyName); } }

        /// <summary>Sorting the column: the band's sort becomes this column alone, in this direction.</summary>
        public SortIndicator SortIndicator
        {
            get { return sortIndicator; }
            set
            {
                if (Band == null) { sortIndicator = value; return; }
                SortedColumnsCollection sorted = Band.SortedColumns;
                foreach (UltraGridColumn c in sorted.List) if (c != this) c.sortIndicator = SortIndicator.None;
                sorted.List.Clear();
                sortIndicator = value;
                if (value == SortIndicator.Ascending || value == SortIndicator.Descending) sorted.List.Add(this);
                if (Band.Grid != null) Band.Grid.ApplySort();
            }
        }
        internal void SetSortIndicator(SortIndicator value) { sortIndicator = value; }
        internal int LayoutWidth { get { return width; } set { width = value; } }
        internal void Changed() { if (Band != null && Band.Grid != null) Band.Grid.ApplyColumn(this); }
    }

    public class UltraGridCell
    {
        private readonly UltraGridRow row;
        internal UltraGridCell(UltraGridRow row, UltraGridColumn column) { this.row = row; Column = column; }
        public UltraGridRow Row { get { return row; } }
        public UltraGridColumn Column { get; private set; }
        internal DataGridViewCell GridCell { get { return Column.GridColumn == null ? null : row.GridRow.Cells[Column.GridColumn.Index]; } }

        /// <summary>The cell's value; setting it writes through to the bound row.</summary>
        public object Value
        {
            get { DataGridViewCell c = GridCell; return c == null ? null : c.Value; }
            set
            {
                DataGridViewCell c = GridCell; if (c == null) return;
                object v = value;
                if (Column.IsBound && (v == null || (v is string && ((string)v).Length == 0 && c.ValueType != typeof(string)))) v = DBNull.Value;
                c.Value = v;
            }
        }

        /// <summary>The text shown in the cell (the text being typed while it is edited).</summary>
        public string Text
        {
            get
            {
                DataGridViewCell c = GridCell; if (c == null) return string.Empty;
                DataGridView g = c.DataGridView;
                if (g != null && g.CurrentCell == c && g.IsCurrentCellInEditMode && g.EditingControl != null) return g.EditingControl.Text;
                object f = c.FormattedValue;
                return f == null ? string.Empty : Convert.ToString(f);
            }
        }
        public AppearanceBase Appearance { get; set; }
        public Activation Activation { get; set; }
        public bool Activate() { DataGridViewCell c = GridCell; if (c == null || !c.Visible) return false; c.DataGridView.CurrentCell = c; return true; }
    }

    public class CellsCollection : IEnumerable
    {
        private readonly UltraGridRow row;
        private readonly Hashtable cells = new Hashtable();
        internal CellsCollection(UltraGridRow row) { this.row = row; }
        public int Count { get { return row.Band.Columns.Count; } }
        public UltraGridCell this[int index] { get { return this[row.Band.Columns[index]]; } }
        public UltraGridCell this[string key] { get { return this[row.Band.Columns[key]]; } }
        public UltraGridCell this[UltraGridColumn column]
        {
            get { UltraGridCell c = (UltraGridCell)cells[column]; if (c == null) cells[column] = c = new UltraGridCell(row, column); return c; }
        }
        public IEnumerator GetEnumerator() { foreach (UltraGridColumn col in row.Band.Columns) yield return this[col]; }
    }

    public class UltraGridRow
    {
        internal UltraGridRow(UltraGridBand band, DataGridViewRow gridRow) { Band = band; GridRow = gridRow; Cells = new CellsCollection(this); }
        internal DataGridViewRow GridRow;
        public UltraGridBand Band { get; private set; }
        public CellsCollection Cells { get; private set; }
        public int Index { get { return GridRow.Index; } }
        public int ListIndex { get { return GridRow.Index; } }
        public object ListObject { get { return GridRow.DataBoundItem; } }
        public bool IsDataRow { get { return !GridRow.IsNewRow; } }
        public bool Hidden { get { return !GridRow.Visible; } set { if (GridRow.DataGridView.CurrentRow == GridRow && value) GridRow.DataGridView.CurrentCell = null; GridRow.Visible = !value; } }
        public bool Selected { get { return GridRow.Selected; } set { GridRow.Selected = value; } }
        public AppearanceBase Appearance { get; set; }
        public object Tag { get { return GridRow.Tag; } set { GridRow.Tag = value; } }
        public bool Activate()
        {
            DataGridView g = GridRow.DataGridView;
            foreach (DataGridViewCell c in GridRow.Cells) if (c.Visible) { g.CurrentCell = c; return true; }
            return false;
        }
        public bool Delete()
        {
            DataGridView g = GridRow.DataGridView;
            if (GridRow.IsNewRow) return false;
            g.Rows.Remove(GridRow);
            return true;
        }
        public bool Update() { GridRow.DataGridView.EndEdit(); return true; }
    }

    public class RowsCollection : IEnumerable
    {
        private readonly UltraGrid grid;
        internal RowsCollection(UltraGrid grid) { this.grid = grid; }
        public int Count { get { return grid.DataRowCount; } }
        public UltraGridRow this[int index] { get { if (index < 0 || index >= Count) throw new ArgumentOutOfRangeException("index"); return grid.Wrap(grid.View.Rows[index]); } }
        public IEnumerator GetEnumerator() { for (int i = 0; i < Count; i++) yield return this[i]; }
    }

    /// <summary>The horizontal scroll region; Position is the scroll offset in pixels.</summary>
    public class ColScrollRegion
    {
        private readonly UltraGrid grid;
        internal ColScrollRegion(UltraGrid grid) { this.grid = grid; }
        public int Position
        {
            get { return grid.View.HorizontalScrollingOffset; }
            set { if (value >= 0 && grid.View.HorizontalScrollingOffset != value) { try { grid.View.HorizontalScrollingOffset = value; } catch (ArgumentOutOfRangeException) { } } }
        }
    }

    public class RowScrollRegion
    {
        private readonly UltraGrid grid;
        internal RowScrollRegion(UltraGrid grid) { this.grid = grid; }
        public void Scroll(RowScrollAction action)
        {
            DataGridView g = grid.View;
            if (g.RowCount == 0) return;
            int first = Math.Max(0, g.FirstDisplayedScrollingRowIndex);
            int page = Math.Max(1, g.DisplayedRowCount(false));
            int target;
            switch (action)
            {
                case RowScrollAction.Top: target = 0; break;
                case RowScrollAction.Bottom: target = g.RowCount - 1; break;
                case RowScrollAction.LineUp: target = first - 1; break;
                case RowScrollAction.LineDown: target = first + 1; break;
                case RowScrollAction.PageUp: target = first - page; break;
                default: target = first + page; break;
            }
            target = Math.Max(0, Math.Min(g.RowCount - 1, target));
            try { g.FirstDisplayedScrollingRowIndex = target; } catch (InvalidOperationException) { }
        }
    }

    /// <summary>The grid: a DataGridView listing the DataSource's rows in the layout's first band.</summary>
    [DefaultEvent("InitializeLayout")]
    public class UltraGrid : Control, ISupportInitialize
    {
        private readonly DataGridView view;
        private readonly UltraGridLayout layout;
        private readonly RowsCollection rows;
        private readonly ColScrollRegion colScrollRegion;
        private readonly RowScrollRegion rowScrollRegion;
        private readonly Hashtable wrappers = new Hashtable();
        private object dataSource;
        private string dataMember = string.Empty;
        private int updateLevel;
        private bool applyingSort, initializing;

        public event InitializeRowEventHandler InitializeRow;
        public event CellEventHandler CellChange;
        public event CellEventHandler AfterCellUpdate;
        public event BandEventHandler AfterSortChange;
        public event CancelEventHandler BeforeEnterEditMode;
        public event EventHandler AfterEnterEditMode;
        public event ColScrollRegionEventHandler AfterColRegionScroll;
        public event AfterColPosChangedEventHandler AfterColPosChanged;
        public event UIElementEventHandler MouseEnterElement;
        public event EventHandler AfterRowActivate;

        public UltraGrid()
        {
            layout = new UltraGridLayout(this);
            rows = new RowsCollection(this);
            colScrollRegion = new ColScrollRegion(this);
            rowScrollRegion = new RowScrollRegion(this);
            view = new DataGridView
            {
                Dock = DockStyle.Fill, AutoGenerateColumns = false, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                AllowUserToResizeRows = false, RowHeadersVisible = false, SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                MultiSelect = false, BackgroundColor = SystemColors.Window, ReadOnly = true
            };
            view.DataBindingComplete += delegate { if (updateLevel == 0) InitializeAllRows(); };
            view.RowsAdded += OnRowsAdded;
            view.DoubleClick += delegate { OnDoubleClick(EventArgs.Empty); };
            view.Click += delegate { OnClick(EventArgs.Empty); };
            view.KeyDown += delegate(object s, KeyEventArgs e) { OnKeyDown(e); };
            view.KeyPress += delegate(object s, KeyPressEventArgs e) { OnKeyPress(e); };
            view.KeyUp += delegate(object s, KeyEventArgs e) { OnKeyUp(e); };
            view.MouseDown += delegate(object s, MouseEventArgs e) { OnMouseDown(e); };
            view.MouseUp += delegate(object s, MouseEventArgs e) { OnMouseUp(e); };
            view.GotFocus += delegate { OnGotFocus(EventArgs.Empty); };
            view.CellMouseEnter += delegate { var h = MouseEnterElement; if (h != null) h(this, new UIElementEventArgs(null)); };
            view.CellBeginEdit += delegate(object s, DataGridViewCellCancelEventArgs e)
            {
                CancelEventArgs c = new CancelEventArgs();
                var h = BeforeEnterEditMode; if (h != null) h(this, c);
                e.Cancel = c.Cancel;
            };
            view.EditingControlShowing += delegate(object s, DataGridViewEditingControlShowingEventArgs e)
            {
                e.Control.TextChanged -= EditingTextChanged;
                e.Control.TextChanged += EditingTextChanged;
                var h = AfterEnterEditMode; if (h != null) h(this, EventArgs.Empty);
            };
            view.CurrentCellDirtyStateChanged += delegate
            {
                if (view.CurrentCell is DataGridViewCheckBoxCell && view.IsCurrentCellDirty) { view.CommitEdit(DataGridViewDataErrorContexts.Commit); RaiseCellChange(); }
            };
            view.CellValueChanged += delegate(object s, DataGridViewCellEventArgs e)
            {
                var h = AfterCellUpdate; UltraGridCell c = CellAt(e.RowIndex, e.ColumnIndex);
                if (h != null && c != null) h(this, new CellEventArgs(c));
            };
            view.CurrentCellChanged += delegate { var h = AfterRowActivate; if (h != null && view.CurrentRow != null) h(this, EventArgs.Empty); };
            view.Scroll += delegate(object s, ScrollEventArgs e)
            {
                var h = AfterColRegionScroll;
                if (e.ScrollOrientation == ScrollOrientation.HorizontalScroll && h != null) h(this, new ColScrollRegionEventArgs(colScrollRegion));
            };
            view.ColumnWidthChanged += delegate(object s, DataGridViewColumnEventArgs e)
            {
                UltraGridColumn col = layout.Bands[0].Columns.Find(e.Column.Name);
                if (col != null && !applyingLayout) col.LayoutWidth = e.Column.Width;
                RaiseColPos(PosChanged.Sized, e.Column);
            };
            view.ColumnDisplayIndexChanged += delegate(object s, DataGridViewColumnEventArgs e) { if (!applyingLayout) RaiseColPos(PosChanged.Moved, e.Column); };
            view.ColumnHeaderMouseClick += OnHeaderClick;
            view.DataError += delegate(object s, DataGridViewDataErrorEventArgs e) { e.ThrowException = false; };
            Controls.Add(view);
        }

        internal DataGridView View { get { return view; } }
        private bool applyingLayout;

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public UltraGridLayout DisplayLayout { get { return layout; } }
        [Browsable(false)]
        public RowsCollection Rows { get { return rows; } }
        /// <summary>
        /// UpdateMode and FlatMode are only stored in this stub; edits reach the data source
        /// through the DataGridView's own commit, UpdateData or the CommitRow action, not at the
        /// moments UpdateMode names as in Infragistics.
        /// </summary>
        public UpdateMode UpdateMode { get; set; }
        public UIElementButtonStyle FlatMode { get; set; }
        public ColScrollRegion ActiveColScrollRegion { get { return colScrollRegion; } }
        public RowScrollRegion ActiveRowScrollRegion { get { return rowScrollRegion; } }

        /// <summary>The list shown; a DataSet shows its DataMember table (or its first table).</summary>
        [AttributeProvider(typeof(IListSource))]
        public object DataSource { get { return dataSource; } set { dataSource = value; Rebind(); } }
        public string DataMember { get { return dataMember; } set { dataMember = value ?? string.Empty; Rebind(); } }
        public void SetDataBinding(object dataSource, string dataMember) { this.dataSource = dataSource; this.dataMember = dataMember ?? string.Empty; Rebind(); }

        [Browsable(false)]
        public UltraGridRow ActiveRow
        {
            get { DataGridViewRow r = view.CurrentRow; return r == null || r.IsNewRow ? null : Wrap(r); }
            set { if (value == null) view.CurrentCell = null; else value.Activate(); }
        }

        [Browsable(false)]
        public UltraGridCell ActiveCell
        {
            get { DataGridViewCell c = view.CurrentCell; return c == null ? null : CellAt(c.RowIndex, c.ColumnIndex); }
            set { if (value == null) view.CurrentCell = null; else value.Activate(); }
        }

        public void BeginUpdate() { updateLevel++; view.SuspendLayout(); }
        public void EndUpdate()
        {
            if (updateLevel == 0) return;
            if (--updateLevel == 0) { view.ResumeLayout(); InitializeAllRows(); view.Invalidate(); }
        }

        /// <summary>Writes pending edits to the data source.</summary>
        public void UpdateData()
        {
            view.EndEdit();
            if (view.DataSource != null && BindingContext != null)
            {
                BindingManagerBase bm = BindingContext[view.DataSource, view.DataMember];
                if (bm != null) bm.EndCurrentEdit();
            }
        }

        public bool PerformAction(UltraGridAction action) { return PerformAction(action, false, false); }
        /// <summary>
        /// Only the actions listed below do anything here; NextCell and PrevCell fall to the
        /// default and return false, whereas Infragistics' grid moves the active cell for them.
        /// </summary>
        public bool PerformAction(UltraGridAction action, bool shift, bool control)
        {
            DataGridViewCell cur = view.CurrentCell;
            switch (action)
            {
                case UltraGridAction.EnterEditMode:
                    if (cur == null) return false;
                    view.Focus();
                    return view.BeginEdit(true);
                case UltraGridAction.ExitEditMode: return view.EndEdit();
                case UltraGridAction.CommitRow: UpdateData(); return true;
                case UltraGridAction.NextRow: return MoveTo(cur == null ? 0 : cur.RowIndex + 1);
                case UltraGridAction.PrevRow: return MoveTo(cur == null ? 0 : cur.RowIndex - 1);
                case UltraGridAction.FirstRowInBand: return MoveTo(0);
                case UltraGridAction.LastRowInBand: return MoveTo(DataRowCount - 1);
                case UltraGridAction.ToggleCheckbox:
                    if (cur is DataGridViewCheckBoxCell) { cur.Value = !(cur.Value is bool && (bool)cur.Value); RaiseCellChange(); return true; }
                    return false;
                case UltraGridAction.UndoCell: return view.CancelEdit();
                case UltraGridAction.DeleteRows: if (view.CurrentRow == null) return false; view.Rows.Remove(view.CurrentRow); return true;
                default: return false;
            }
        }

        public override void Refresh() { view.Refresh(); base.Refresh(); }

        void ISupportInitialize.BeginInit() { initializing = true; }
        void ISupportInitialize.EndInit() { initializing = false; Rebind(); }

        #region internals
        internal int DataRowCount { get { return view.AllowUserToAddRows ? Math.Max(0, view.RowCount - 1) : view.RowCount; } }

        internal UltraGridRow Wrap(DataGridViewRow r)
        {
            UltraGridRow w = (UltraGridRow)wrappers[r];
            if (w == null) wrappers[r] = w = new UltraGridRow(layout.Bands[0], r);
            return w;
        }

        private UltraGridCell CellAt(int rowIndex, int columnIndex)
        {
            if (rowIndex < 0 || columnIndex < 0 || rowIndex >= view.RowCount) return null;
            DataGridViewColumn gc = view.Columns[columnIndex];
            UltraGridColumn col = layout.Bands[0].Columns.Find(gc.Name);
            return col == null ? null : Wrap(view.Rows[rowIndex]).Cells[col];
        }

        private bool MoveTo(int rowIndex)
        {
            if (rowIndex < 0 || rowIndex >= DataRowCount) return false;
            return Wrap(view.Rows[rowIndex]).Activate();
        }

        private void EditingTextChanged(object sender, EventArgs e) { RaiseCellChange(); }

        private void RaiseCellChange()
        {
            var h = CellChange; UltraGridCell c = ActiveCell;
            if (h != null && c != null) h(this, new CellEventArgs(c));
        }

        private void RaiseColPos(PosChanged change, DataGridViewColumn gc)
        {
            var h = AfterColPosChanged;
            UltraGridColumn col = layout.Bands[0].Columns.Find(gc.Name);
            if (h != null && col != null && !applyingLayout) h(this, new AfterColPosChangedEventArgs(change, new[] { col.Header }));
        }

        private void OnRowsAdded(object sender, DataGridViewRowsAddedEventArgs e)
        {
            if (updateLevel > 0 || applyingLayout || view.DataSource == null) return;
            var h = InitializeRow; if (h == null) return;
            for (int i = e.RowIndex; i < e.RowIndex + e.RowCount && i < view.RowCount; i++)
                if (!view.Rows[i].IsNewRow) h(this, new InitializeRowEventArgs(Wrap(view.Rows[i]), false));
        }

        private void InitializeAllRows()
        {
            wrappers.Clear();
            var h = InitializeRow; if (h == null) return;
            for (int i = 0; i < DataRowCount; i++) h(this, new InitializeRowEventArgs(Wrap(view.Rows[i]), false));
        }

        /// <summary>Header click with SortSingle: sorts by the column (toggling the direction), then AfterSortChange.</summary>
        private void OnHeaderClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            HeaderClickAction a = layout.Override.HeaderClickAction;
            // SortMulti is handled like SortSingle here: setting SortIndicator clears every other
            // sorted column, so a header click never adds a second sort column as Infragistics
            // allows.
            if (e.Button != MouseButtons.Left || e.ColumnIndex < 0 || (a != HeaderClickAction.SortSingle && a != HeaderClickAction.SortMulti)) return;
            UltraGridColumn col = layout.Bands[0].Columns.Find(view.Columns[e.ColumnIndex].Name);
            if (col == null || col.SortIndicator == SortIndicator.Disabled) return;
            col.SortIndicator = col.SortIndicator == SortIndicator.Ascending ? SortIndicator.Descending : SortIndicator.Ascending;
            var h = AfterSortChange; if (h != null) h(this, new BandEventArgs(layout.Bands[0]));
        }

        /// <summary>Sorts the shown rows by the band's sorted column.</summary>
        internal void ApplySort()
        {
            if (applyingSort) return;
            applyingSort = true;
            try
            {
                foreach (DataGridViewColumn gc in view.Columns) gc.HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None;
                SortedColumnsCollection sorted = layout.Bands[0].SortedColumns;
                if (sorted.Count == 0) return;
                // Only the first sorted column is used; any further columns in the collection do
                // not affect the row order in this stub, unlike Infragistics, which sorts by each
                // in turn.
                UltraGridColumn col = sorted[0];
                if (col.GridColumn == null) return;
                ListSortDirection dir = col.SortIndicator == SortIndicator.Descending ? ListSortDirection.Descending : ListSortDirection.Ascending;
                if (view.DataSource != null && !col.IsBound) return;
                try { view.Sort(col.GridColumn, dir); } catch (InvalidOperationException) { }
                col.GridColumn.HeaderCell.SortGlyphDirection = dir == ListSortDirection.Ascending ? System.Windows.Forms.SortOrder.Ascending : System.Windows.Forms.SortOrder.Descending;
            }
            finally { applyingSort = false; }
        }

        /// <summary>Builds the view's columns from the first band (adding a column for each data field it lacks) and binds the data.</summary>
        internal void Rebind()
        {
            if (initializing) return;
            UltraGridBand band = layout.Bands[0];
            object source = dataSource;
            string member = dataMember;
            DataSet ds = source as DataSet;
            if (ds != null && member.Length == 0 && ds.Tables.Count > 0) member = ds.Tables[0].TableName;

            PropertyDescriptorCollection props = null;
            if (source != null)
            {
                props = ItemProperties(source, member);
            }
            if (props != null)
                foreach (PropertyDescriptor p in props)
                    if (!band.Columns.Exists(p.Name) && !typeof(IList).IsAssignableFrom(p.PropertyType)) band.Columns.Add(new UltraGridColumn(p.Name));

            applyingLayout = true;
            try
            {
                view.DataSource = null;
                view.Columns.Clear();
                wrappers.Clear();
                foreach (UltraGridColumn col in band.Columns)
                {
                    PropertyDescriptor p = props == null ? null : props.Find(col.Key, true);
                    Type type = p != null ? p.PropertyType : col.DataType;
                    DataGridViewColumn gc = type == typeof(bool) ? (DataGridViewColumn)new DataGridViewCheckBoxColumn() : new DataGridViewTextBoxColumn();
                    gc.Name = col.Key;
                    gc.SortMode = DataGridViewColumnSortMode.Programmatic;
                    if (p != null) gc.DataPropertyName = p.Name;
                    else if (type != null) gc.ValueType = type;
                    col.GridColumn = gc;
                    view.Columns.Add(gc);
                }
                foreach (UltraGridColumn col in band.Columns) ApplyColumn(col);
                ApplyLayout();
                if (source != null) { view.DataMember = member; view.DataSource = source; }
            }
            finally { applyingLayout = false; }
            ApplySort();
        }

        /// <summary>The fields of the rows a data source (and member) lists.</summary>
        private static PropertyDescriptorCollection ItemProperties(object source, string member)
        {
            DataSet ds = source as DataSet;
            if (ds != null) source = ds.Tables.Contains(member) ? ds.Tables[member] : null;
            else if (source is IListSource) source = ((IListSource)source).GetList();
            ITypedList typed = source as ITypedList;
            if (typed != null) return typed.GetItemProperties(null);
            IList list = source as IList;
            if (list != null && list.Count > 0) return TypeDescriptor.GetProperties(list[0]);
            return null;
        }

        /// <summary>Puts a column's layout settings on its view column.</summary>
        internal void ApplyColumn(UltraGridColumn col)
        {
            DataGridViewColumn gc = col.GridColumn;
            if (gc == null || gc.DataGridView != view) return;
            bool saved = applyingLayout; applyingLayout = true;
            try
            {
                gc.HeaderText = col.Header.Caption;
                gc.Visible = !col.Hidden;
                gc.MinimumWidth = Math.Max(2, col.MinWidth);
                gc.Width = Math.Max(gc.MinimumWidth, col.LayoutWidth);
                if (col.Header.VisiblePosition >= 0) gc.DisplayIndex = Math.Min(col.Header.VisiblePosition, view.Columns.Count - 1);
                gc.DefaultCellStyle.Format = col.Format ?? string.Empty;
                gc.ReadOnly = col.CellActivation != Activation.AllowEdit;
                if (col.CellAppearance != null)
                {
                    if (!col.CellAppearance.ForeColor.IsEmpty) gc.DefaultCellStyle.ForeColor = col.CellAppearance.ForeColor;
                    if (!col.CellAppearance.BackColor.IsEmpty) gc.DefaultCellStyle.BackColor = col.CellAppearance.BackColor;
                    if (col.CellAppearance.TextHAlign == HAlign.Right) gc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight;
                }
            }
            finally { applyingLayout = saved; }
        }

        /// <summary>Puts the layout's settings (editing, headers, scroll bars, selectors) on the view.</summary>
        internal void ApplyLayout()
        {
            UltraGridOverride o = layout.Override;
            view.ReadOnly = o.AllowUpdate == DefaultableBoolean.False || (o.AllowUpdate == DefaultableBoolean.Default && o.CellClickAction == CellClickAction.RowSelect);
            view.AllowUserToDeleteRows = o.AllowDelete == DefaultableBoolean.True;
            view.ColumnHeadersVisible = layout.Bands.Count == 0 || layout.Bands[0].ColHeadersVisible;
            view.RowHeadersVisible = o.RowSelectors == DefaultableBoolean.True;
            switch (layout.Scrollbars)
            {
                case Scrollbars.None: view.ScrollBars = ScrollBars.None; break;
                case Scrollbars.Horizontal: view.ScrollBars = ScrollBars.Horizontal; break;
                case Scrollbars.Vertical: view.ScrollBars = ScrollBars.Vertical; break;
                default: view.ScrollBars = ScrollBars.Both; break;
            }
            if (o.RowAlternateAppearance != null && !o.RowAlternateAppearance.BackColor.IsEmpty) view.AlternatingRowsDefaultCellStyle.BackColor = o.RowAlternateAppearance.BackColor;
        }
        #endregion
    }
}
