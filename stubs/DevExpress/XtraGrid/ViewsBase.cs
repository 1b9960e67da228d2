// Stand-in for DevExpress XtraGrid base views: a view over the rows of its grid's data source (row handles, focus, values, sort, find filter, layout, export).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Text;
using System.Windows.Forms;
using System.Xml;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;

namespace DevExpress.XtraGrid.Views.Base
{
    public class RowObjectEventArgs : EventArgs
    {
        public RowObjectEventArgs(int rowHandle, object row) { RowHandle = rowHandle; Row = row; }
        public int RowHandle { get; private set; }
        public object Row { get; private set; }
    }
    public class ValidateRowEventArgs : RowObjectEventArgs
    {
        public ValidateRowEventArgs(int rowHandle, object row) : base(rowHandle, row) { Valid = true; }
        public bool Valid { get; set; }
        public string ErrorText { get; set; }
    }
    public class InvalidRowExceptionEventArgs : RowObjectEventArgs
    {
        public InvalidRowExceptionEventArgs(int rowHandle, object row, string errorText) : base(rowHandle, row) { ErrorText = errorText; ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.DisplayError; WindowCaption = "Error"; }
        public string ErrorText { get; set; }
        public string WindowCaption { get; set; }
        public DevExpress.XtraEditors.Controls.ExceptionMode ExceptionMode { get; set; }
    }
    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prev, int focused) { PrevFocusedRowHandle = prev; FocusedRowHandle = focused; }
        public int PrevFocusedRowHandle { get; private set; }
        public int FocusedRowHandle { get; private set; }
    }
    public class FocusedColumnChangedEventArgs : EventArgs
    {
        public FocusedColumnChangedEventArgs(GridColumn prev, GridColumn focused) { PrevFocusedColumn = prev; FocusedColumn = focused; }
        public GridColumn PrevFocusedColumn { get; private set; }
        public GridColumn FocusedColumn { get; private set; }
    }
    public class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; private set; }
        public GridColumn Column { get; private set; }
        public object Value { get; private set; }
    }
    public class CustomColumnDisplayTextEventArgs : EventArgs
    {
        public CustomColumnDisplayTextEventArgs(GridColumn column, object value, string text, int listSourceRowIndex) { Column = column; Value = value; DisplayText = text; ListSourceRowIndex = listSourceRowIndex; }
        public GridColumn Column { get; private set; }
        public object Value { get; private set; }
        public string DisplayText { get; set; }
        public int ListSourceRowIndex { get; private set; }
        public int RowHandle { get; internal set; }
    }
    public class CustomColumnDataEventArgs : EventArgs
    {
        public CustomColumnDataEventArgs(GridColumn column, int listSourceRowIndex, object row, object value, bool isGet) { Column = column; ListSourceRowIndex = listSourceRowIndex; Row = row; Value = value; IsGetData = isGet; }
        public GridColumn Column { get; private set; }
        public int ListSourceRowIndex { get; private set; }
        public object Row { get; private set; }
        public object Value { get; set; }
        public bool IsGetData { get; private set; }
    }
    public class CustomDrawEventArgs : EventArgs
    {
        public CustomDrawEventArgs(System.Drawing.Graphics g, System.Drawing.Rectangle bounds, AppearanceObject appearance) { Graphics = g; Bounds = bounds; Appearance = appearance; Cache = g == null ? null : new GraphicsCache(g); }
        public System.Drawing.Graphics Graphics { get; private set; }
        public GraphicsCache Cache { get; private set; }
        public System.Drawing.Rectangle Bounds { get; private set; }
        public AppearanceObject Appearance { get; private set; }
        public bool Handled { get; set; }
    }
    public class RowCellCustomDrawEventArgs : CustomDrawEventArgs
    {
        /// <summary>
        /// The stub passes no Graphics and an empty Bounds, so Graphics and Cache are null and
        /// handlers can only change DisplayText. DevExpress gives CustomDrawCell handlers the
        /// cell's graphics and bounds to paint with.
        /// </summary>
        public RowCellCustomDrawEventArgs(int rowHandle, GridColumn column, object value, string text, AppearanceObject appearance) : base(null, System.Drawing.Rectangle.Empty, appearance) { RowHandle = rowHandle; Column = column; CellValue = value; DisplayText = text; }
        public int RowHandle { get; private set; }
        public GridColumn Column { get; private set; }
        public object CellValue { get; private set; }
        public string DisplayText { get; set; }
    }
    public class RowObjectCustomDrawEventArgs : CustomDrawEventArgs
    {
        /// <summary>
        /// As with cells, no Graphics or bounds are passed here. DevExpress's row custom-draw
        /// arguments carry the row's graphics and bounds.
        /// </summary>
        public RowObjectCustomDrawEventArgs(int rowHandle, AppearanceObject appearance) : base(null, System.Drawing.Rectangle.Empty, appearance) { RowHandle = rowHandle; }
        public int RowHandle { get; private set; }
    }

    /// <summary>A view shown by a GridControl.</summary>
    [DesignTimeVisible(false), ToolboxItem(false)]
    public abstract class BaseView : Component, ISupportInitialize
    {
        GridControl grid;
        public string Name { get; set; }
        public GridControl GridControl
        {
            get { return grid; }
            set { if (grid == value) return; grid = value; if (grid != null && grid.MainView == null) grid.MainView = this; }
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public virtual void BeginUpdate() { }
        public virtual void EndUpdate() { }
        public virtual void RefreshData() { }
        public virtual void LayoutChanged() { }
        internal abstract void Attach(DataGridView dgv);
        internal abstract void Detach();
        internal abstract void DataSourceChanged();

        public event EventHandler Click, DoubleClick;
        public event KeyEventHandler KeyDown, KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event MouseEventHandler MouseDown, MouseUp, MouseMove;
        public event EventHandler MouseLeave;
        public event LayoutUpgadeEventHandler LayoutUpgrade;
        internal void RaiseClick() { Click?.Invoke(this, EventArgs.Empty); }
        internal void RaiseDoubleClick() { DoubleClick?.Invoke(this, EventArgs.Empty); }
        internal void RaiseKeyDown(KeyEventArgs e) { KeyDown?.Invoke(this, e); }
        internal void RaiseKeyUp(KeyEventArgs e) { KeyUp?.Invoke(this, e); }
        internal void RaiseKeyPress(KeyPressEventArgs e) { KeyPress?.Invoke(this, e); }
        internal void RaiseMouseDown(MouseEventArgs e) { MouseDown?.Invoke(this, e); }
        internal void RaiseMouseUp(MouseEventArgs e) { MouseUp?.Invoke(this, e); }
        internal void RaiseMouseMove(MouseEventArgs e) { MouseMove?.Invoke(this, e); }
        internal void RaiseMouseLeave() { MouseLeave?.Invoke(this, EventArgs.Empty); }
        protected void RaiseLayoutUpgrade(string previousVersion) { LayoutUpgrade?.Invoke(this, new LayoutUpgadeEventArgs(previousVersion)); }
    }

    /// <summary>A view of rows and columns: keeps the row order (sort, find filter, groups) and maps row handles to the data source's items.</summary>
    public abstract class ColumnView : BaseView
    {
        public const int InvalidRowHandle = int.MinValue;
        protected IList list;
        protected PropertyDescriptorCollection props;
        // Shown entries: a data row holds its list index, a group row holds -1 and its group value.
        protected class Entry { public int Handle; public int ListIndex = -1; public object GroupValue; public int FirstDataHandle; public bool IsGroup { get { return ListIndex < 0; } } }
        protected readonly List<Entry> entries = new List<Entry>();
        protected readonly List<int> dataRows = new List<int>();
        protected readonly Dictionary<int, int> listToHandle = new Dictionary<int, int>();
        protected readonly Dictionary<int, Entry> groupRows = new Dictionary<int, Entry>();
        protected readonly Dictionary<GridColumn, string> columnErrors = new Dictionary<GridColumn, string>();
        protected object newRow;           // item being added (new item row)
        protected object editRow;          // item in edit
        protected int updateLock;
        bool addingNew;
        protected string findText = "";
        protected int specialFocus = InvalidRowHandle;

        protected ColumnView()
        {
            Columns = new GridColumnCollection(this);
            SortInfo = new GridColumnSortInfoCollection(this);
        }
        public GridColumnCollection Columns { get; private set; }
        public GridColumnSortInfoCollection SortInfo { get; private set; }

        public event EventHandler<FocusedRowChangedEventArgs> FocusedRowChanged;
        public event EventHandler<FocusedColumnChangedEventArgs> FocusedColumnChanged;
        public event EventHandler<CellValueChangedEventArgs> CellValueChanged, CellValueChanging;
        public event EventHandler<ValidateRowEventArgs> ValidateRow;
        public event EventHandler<InvalidRowExceptionEventArgs> InvalidRowException;
        public event EventHandler<RowObjectEventArgs> RowUpdated;
        public event DevExpress.XtraEditors.Controls.InvalidValueExceptionEventHandler InvalidValueException;
        /// <summary>Raises InvalidValueException; true when the grid should show the error itself.</summary>
        protected bool RaiseInvalidValue(Exception ex, object value)
        {
            var e = new DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs(ex.Message, ex, value);
            InvalidValueException?.Invoke(this, e);
            if (e.ExceptionMode == DevExpress.XtraEditors.Controls.ExceptionMode.DisplayError) MessageBox.Show(e.ErrorText, e.WindowCaption ?? "Error");
            return e.ExceptionMode != DevExpress.XtraEditors.Controls.ExceptionMode.NoAction && e.ExceptionMode != DevExpress.XtraEditors.Controls.ExceptionMode.Ignore;
        }
        public event CancelEventHandler ShowingEditor;
        public event EventHandler ShownEditor, HiddenEditor, RowCountChanged, ColumnFilterChanged, DataSourceChangedEvent;
        public event EventHandler<CustomColumnDisplayTextEventArgs> CustomColumnDisplayText;
        public event EventHandler<CustomColumnDataEventArgs> CustomUnboundColumnData;
        public event EventHandler<RowCellCustomDrawEventArgs> CustomDrawCell;

        // ---------- data ----------
        internal override void DataSourceChanged()
        {
            list = null; props = null; newRow = null; editRow = null;
            var g = GridControl;
            if (g != null && g.DataSource != null)
            {
                var ds = g.DataSource as System.Data.DataSet;
                if (string.IsNullOrEmpty(g.DataMember) && ds != null && ds.Tables.Count > 0) list = ds.Tables[0].DefaultView;
                else try { list = ListBindingHelper.GetList(g.DataSource, g.DataMember ?? "") as IList; } catch (ArgumentException) { list = null; }
                if (list != null) props = ListBindingHelper.GetListItemProperties(list);
                var bl = list as IBindingList;
                if (bl != null) { bl.ListChanged -= OnListChanged; bl.ListChanged += OnListChanged; }
                if (Columns.Count == 0 && props != null) PopulateColumns();
            }
            DataSourceChangedEvent?.Invoke(this, EventArgs.Empty);
            RefreshData();
        }
        void OnListChanged(object sender, ListChangedEventArgs e)
        {
            if (sender != list) { ((IBindingList)sender).ListChanged -= OnListChanged; return; }
            // a list given its source or member later (a BindingSource) has other item properties now
            if (e.ListChangedType == ListChangedType.Reset || e.ListChangedType >= ListChangedType.PropertyDescriptorAdded) props = ListBindingHelper.GetListItemProperties(list);
            if (e.ListChangedType == ListChangedType.Reset && newRow != null && list.IndexOf(newRow) < 0) newRow = null; // the list dropped the row being added
            if (e.ListChangedType == ListChangedType.ItemChanged && (editRow != null || newRow != null)) { Repaint(); return; }
            if (addingNew || (newRow != null && e.ListChangedType == ListChangedType.ItemAdded)) return;
            // a fill raises one change per row: rebuild once, when the rows are next read or after the fill
            var c = GridControl;
            if (c != null && c.IsHandleCreated && updateLock == 0)
            {
                if (!pendingRefresh) { pendingRefresh = true; c.BeginInvoke(new Action(EnsureFresh)); }
            }
            else if (updateLock > 0) pendingRefresh = true;
            else RefreshData();
        }
        bool pendingRefresh;
        // Rows read between BeginUpdate and EndUpdate are those of the list as it is then.
        protected void EnsureFresh() { if (pendingRefresh) { int l = updateLock; updateLock = 0; RefreshData(); updateLock = l; } }
        /// <summary>
        /// Columns are added to those already present without clearing them first, so a second call
        /// adds each field again. DevExpress's PopulateColumns removes the existing columns before
        /// it creates new ones.
        /// </summary>
        public void PopulateColumns()
        {
            if (props == null) return;
            int i = 0;
            foreach (PropertyDescriptor p in props)
                if (!typeof(IList).IsAssignableFrom(p.PropertyType) || p.PropertyType == typeof(byte[]))
                    Columns.Add(new GridColumn { FieldName = p.Name, Name = "col" + p.Name, VisibleIndex = i++ });
        }
        public int DataRowCount { get { EnsureFresh(); return dataRows.Count; } }
        public virtual int RowCount { get { EnsureFresh(); return entries.Count; } }

        public override void BeginUpdate() { updateLock++; }
        public override void EndUpdate() { if (--updateLock <= 0) { updateLock = 0; RefreshData(); } }

        /// <summary>Builds the shown rows: find filter, then sort (group columns first), then group rows.</summary>
        public override void RefreshData()
        {
            // within Begin/EndUpdate the rows follow a changed list when read, and are shown at EndUpdate
            if (updateLock > 0 && !pendingRefresh) return;
            pendingRefresh = false;
            int prevFocus = FocusedRowHandle;
            object prevItem = GetRow(prevFocus);
            int prevCount = entries.Count;
            entries.Clear(); dataRows.Clear(); groupRows.Clear(); listToHandle.Clear();
            if (list != null)
            {
                var idx = new List<int>();
                for (int i = 0; i < list.Count; i++)
                {
                    if (newRow != null && Equals(list[i], newRow)) continue;
                    if (findText.Length > 0 && !RowMatchesFind(i)) continue;
                    idx.Add(i);
                }
                var sorts = new List<GridColumnSortInfo>();
                foreach (GridColumnSortInfo s in SortInfo) if (s.Column.OwnerView == this) sorts.Add(s);
                if (sorts.Count > 0)
                {
                    var keys = new Dictionary<int, object[]>();
                    foreach (int i in idx) { var k = new object[sorts.Count]; for (int c = 0; c < sorts.Count; c++) k[c] = GetListValue(i, sorts[c].Column); keys[i] = k; }
                    idx.Sort((a, b) =>
                    {
                        for (int c = 0; c < sorts.Count; c++)
                        {
                            int r = CompareValues(keys[a][c], keys[b][c]);
                            if (r != 0) return sorts[c].SortOrder == DevExpress.Data.ColumnSortOrder.Descending ? -r : r;
                        }
                        return a.CompareTo(b);
                    });
                }
                // Only one group level exists here: the first sort column groups the rows whenever
                // GroupColumnCount is above zero. DevExpress nests a group level for each grouped
                // column.
                GridColumn groupCol = GroupColumnCount > 0 && sorts.Count > 0 ? sorts[0].Column : null;
                object lastKey = null; bool first = true;
                foreach (int i in idx)
                {
                    if (groupCol != null)
                    {
                        object k = GetListValue(i, groupCol);
                        if (first || CompareValues(k, lastKey) != 0)
                        {
                            var g = new Entry { Handle = -(groupRows.Count + 1), GroupValue = k, FirstDataHandle = dataRows.Count };
                            groupRows[g.Handle] = g; entries.Add(g);
                            lastKey = k; first = false;
                        }
                    }
                    listToHandle[i] = dataRows.Count;
                    entries.Add(new Entry { Handle = dataRows.Count, ListIndex = i });
                    dataRows.Add(i);
                }
            }
            if (updateLock > 0) return;
            OnRowsRebuilt(prevItem, prevFocus);
            if (prevCount != entries.Count) RowCountChanged?.Invoke(this, EventArgs.Empty);
        }
        protected virtual int GroupColumnCount { get { return 0; } }
        protected abstract void OnRowsRebuilt(object prevItem, int prevFocus);
        protected abstract void Repaint();
        internal void SortChanged(GridColumn c)
        {
            SortInfo.SetOnly(c, c.SortOrder);
            RefreshData();
        }
        /// <summary>
        /// The whole trimmed find text is matched as one case-insensitive substring of any visible
        /// column's display text. The DevExpress find panel splits the text into words and also
        /// accepts criteria such as a column name followed by a colon.
        /// </summary>
        bool RowMatchesFind(int listIndex)
        {
            foreach (GridColumn c in Columns)
            {
                if (!c.Visible) continue;
                string t = GetDisplayText(listIndex, c, GetListValue(listIndex, c));
                if (t != null && t.IndexOf(findText, StringComparison.CurrentCultureIgnoreCase) >= 0) return true;
            }
            return false;
        }
        protected static int CompareValues(object a, object b)
        {
            bool na = a == null || a is DBNull, nb = b == null || b is DBNull;
            if (na || nb) return na == nb ? 0 : na ? -1 : 1;
            if (a is string && b is string) return string.Compare((string)a, (string)b, StringComparison.CurrentCulture);
            try { return Comparer.Default.Compare(a, b); } catch (ArgumentException) { return string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture); }
        }

        // ---------- row handles ----------
        public bool IsDataRow(int rowHandle) { EnsureFresh(); return rowHandle >= 0 && rowHandle < dataRows.Count && list != null && dataRows[rowHandle] < list.Count; } // a list emptied within Begin/EndUpdate has fewer rows than the map
        public bool IsGroupRow(int rowHandle) { EnsureFresh(); return groupRows.ContainsKey(rowHandle); }
        public bool IsNewItemRow(int rowHandle) { return rowHandle == GridControl.NewItemRowHandle; }
        public bool IsValidRowHandle(int rowHandle) { return IsDataRow(rowHandle) || IsGroupRow(rowHandle) || (IsNewItemRow(rowHandle) && newRow != null); }
        public int GetDataSourceRowIndex(int rowHandle) { return IsDataRow(rowHandle) ? dataRows[rowHandle] : IsNewItemRow(rowHandle) && newRow != null ? list.IndexOf(newRow) : -1; }
        public int GetRowHandle(int listSourceRowIndex) { EnsureFresh(); int h; return listToHandle.TryGetValue(listSourceRowIndex, out h) ? h : InvalidRowHandle; }
        public int GetFocusedDataSourceRowIndex() { return GetDataSourceRowIndex(FocusedRowHandle); }
        public object GetGroupRowValue(int rowHandle) { Entry g; return groupRows.TryGetValue(rowHandle, out g) ? g.GroupValue : null; }
        public int GetDataRowHandleByGroupRowHandle(int rowHandle) { Entry g; return groupRows.TryGetValue(rowHandle, out g) ? g.FirstDataHandle : InvalidRowHandle; }
        public object GetRow(int rowHandle)
        {
            EnsureFresh();
            if (IsDataRow(rowHandle)) return list[dataRows[rowHandle]];
            if (IsNewItemRow(rowHandle)) return newRow;
            return null;
        }
        // A group row gives the data row of its first row, whose grouped values it shows.
        public DataRow GetDataRow(int rowHandle) { var v = GetRow(IsGroupRow(rowHandle) ? GetDataRowHandleByGroupRowHandle(rowHandle) : rowHandle) as DataRowView; return v == null ? null : v.Row; }
        public object GetFocusedRow() { return GetRow(FocusedRowHandle); }
        public DataRow GetFocusedDataRow() { return GetDataRow(FocusedRowHandle); }
        public abstract int FocusedRowHandle { get; set; }
        public abstract GridColumn FocusedColumn { get; set; }
        protected void RaiseFocusedRowChanged(int prev, int cur) { FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, cur)); }
        protected void RaiseFocusedColumnChanged(GridColumn prev, GridColumn cur) { FocusedColumnChanged?.Invoke(this, new FocusedColumnChangedEventArgs(prev, cur)); }

        // ---------- values ----------
        protected PropertyDescriptor Prop(GridColumn c) { return props == null || c == null || string.IsNullOrEmpty(c.FieldName) ? null : props.Find(c.FieldName, true); }
        protected object GetItemValue(object item, int listIndex, GridColumn c)
        {
            if (item == null || c == null) return null;
            var p = Prop(c);
            if (p != null && !c.IsUnbound) return p.GetValue(item);
            var e = new CustomColumnDataEventArgs(c, listIndex, item, null, true);
            CustomUnboundColumnData?.Invoke(this, e);
            return e.Value;
        }
        protected object GetListValue(int listIndex, GridColumn c) { return listIndex < list.Count ? GetItemValue(list[listIndex], listIndex, c) : null; }
        public object GetRowCellValue(int rowHandle, GridColumn column)
        {
            if (IsGroupRow(rowHandle)) return GetGroupRowValue(rowHandle);
            var item = GetRow(rowHandle);
            return GetItemValue(item, GetDataSourceRowIndex(rowHandle), column);
        }
        public object GetRowCellValue(int rowHandle, string fieldName) { return GetRowCellValue(rowHandle, ColumnFor(fieldName)); }
        public object GetFocusedRowCellValue(GridColumn column) { return GetRowCellValue(FocusedRowHandle, column); }
        public object GetFocusedRowCellValue(string fieldName) { return GetRowCellValue(FocusedRowHandle, fieldName); }
        GridColumn ColumnFor(string fieldName) { return Columns[fieldName] ?? new GridColumn { FieldName = fieldName }; }
        public string GetRowCellDisplayText(int rowHandle, GridColumn column)
        {
            return GetDisplayText(GetDataSourceRowIndex(rowHandle), column, GetRowCellValue(rowHandle, column)) ?? "";
        }
        public string GetRowCellDisplayText(int rowHandle, string fieldName) { return GetRowCellDisplayText(rowHandle, ColumnFor(fieldName)); }
        public string GetFocusedRowCellDisplayText(GridColumn column) { return GetRowCellDisplayText(FocusedRowHandle, column); }
        protected string GetDisplayText(int listIndex, GridColumn c, object value)
        {
            string text;
            if (value == null || value is DBNull) text = "";
            else if (!string.IsNullOrEmpty(c.DisplayFormat.FormatString)) text = c.DisplayFormat.GetDisplayText(value);
            else if (value is DateTime && ((DateTime)value).TimeOfDay == TimeSpan.Zero) text = ((DateTime)value).ToShortDateString();
            else text = Convert.ToString(value);
            if (c.ColumnEdit != null && string.IsNullOrEmpty(c.DisplayFormat.FormatString)) text = c.ColumnEdit.GetDisplayText(value) ?? text;
            if (CustomColumnDisplayText != null)
            {
                int h;
                var e = new CustomColumnDisplayTextEventArgs(c, value, text, listIndex) { RowHandle = listIndex >= 0 && listToHandle.TryGetValue(listIndex, out h) ? h : listIndex < 0 ? GridControl.InvalidRowHandle : GridControl.NewItemRowHandle };
                CustomColumnDisplayText(this, e);
                text = e.DisplayText;
            }
            return text;
        }
        internal string DrawCellText(int rowHandle, GridColumn c, object value, string text, AppearanceObject app)
        {
            // Handled is never read here, so a handler cannot suppress drawing, and only its
            // DisplayText comes back. In DevExpress, setting Handled skips the default painting of
            // the cell.
            if (CustomDrawCell == null) return text;
            var e = new RowCellCustomDrawEventArgs(rowHandle, c, value, text, app);
            CustomDrawCell(this, e);
            return e.DisplayText;
        }

        public void SetRowCellValue(int rowHandle, GridColumn column, object value)
        {
            var item = GetRow(rowHandle);
            if (item == null || column == null) return;
            var p = Prop(column);
            if (p != null && !column.IsUnbound)
            {
                if (item != newRow && item != editRow) { BeginRowEdit(item); }
                object v = value;
                if (v == null) v = item is DataRowView ? (object)DBNull.Value : null;
                else if (!(v is DBNull))
                {
                    var t = Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
                    if (t != typeof(object) && !t.IsInstanceOfType(v)) v = Convert.ChangeType(v, t, System.Globalization.CultureInfo.CurrentCulture);
                }
                p.SetValue(item, v);
            }
            else
            {
                CustomUnboundColumnData?.Invoke(this, new CustomColumnDataEventArgs(column, GetDataSourceRowIndex(rowHandle), item, value, false));
            }
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, column, value));
            Repaint();
        }
        public void SetRowCellValue(int rowHandle, string fieldName, object value) { SetRowCellValue(rowHandle, ColumnFor(fieldName), value); }
        public void SetFocusedRowCellValue(GridColumn column, object value) { SetRowCellValue(FocusedRowHandle, column, value); }
        public void SetFocusedRowCellValue(string fieldName, object value) { SetRowCellValue(FocusedRowHandle, fieldName, value); }
        internal void RaiseCellValueChanging(int rowHandle, GridColumn c, object v) { CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(rowHandle, c, v)); }

        public int LocateByValue(int startRowHandle, GridColumn column, object value)
        {
            for (int h = Math.Max(0, startRowHandle); h < dataRows.Count; h++)
            {
                var v = GetRowCellValue(h, column);
                if (Equals(v, value) || (v != null && value != null && !(v is DBNull) && v.ToString() == value.ToString())) return h;
            }
            return InvalidRowHandle;
        }
        public int LocateByValue(string fieldName, object value) { return LocateByValue(0, ColumnFor(fieldName), value); }

        // ---------- editing rows ----------
        public bool IsEditing { get; protected set; }
        public DevExpress.XtraEditors.BaseEdit ActiveEditor { get; protected set; }
        public virtual void ShowEditor() { }
        public virtual void HideEditor() { }
        public virtual void CloseEditor() { HideEditor(); }
        public virtual bool PostEditor() { return true; }
        protected bool RaiseShowingEditor() { var e = new CancelEventArgs(); ShowingEditor?.Invoke(this, e); return !e.Cancel; }
        protected void RaiseShownEditor() { ShownEditor?.Invoke(this, EventArgs.Empty); }
        protected void RaiseHiddenEditor() { HiddenEditor?.Invoke(this, EventArgs.Empty); }

        protected void BeginRowEdit(object item)
        {
            if (item == null || item == editRow || item == newRow) return;
            if (editRow != null) UpdateCurrentRow();
            editRow = item;
            (item as IEditableObject)?.BeginEdit();
        }
        public bool IsRowInEdit { get { return editRow != null || newRow != null; } }
        public virtual void AddNewRow()
        {
            if (newRow != null || !(list is IBindingList) || !((IBindingList)list).AllowNew) return;
            if (editRow != null && !UpdateCurrentRow()) return;
            addingNew = true;
            try { newRow = ((IBindingList)list).AddNew(); } finally { addingNew = false; }
            RaiseInitNewRow(GridControl.NewItemRowHandle);
            if (FocusedRowHandle != GridControl.NewItemRowHandle) FocusedRowHandle = GridControl.NewItemRowHandle;
            Repaint();
        }
        protected virtual void RaiseInitNewRow(int rowHandle) { }
        /// <summary>Validates the row in edit and ends its edit; false when the row stays in edit.</summary>
        public bool UpdateCurrentRow()
        {
            object item = newRow ?? editRow;
            if (item == null) return true;
            int handle = newRow != null ? GridControl.NewItemRowHandle : dataRows.IndexOf(list.IndexOf(item));
            var v = new ValidateRowEventArgs(handle, item);
            ValidateRow?.Invoke(this, v);
            if (!v.Valid)
            {
                var ie = new InvalidRowExceptionEventArgs(handle, item, string.IsNullOrEmpty(v.ErrorText) ? "Invalid row" : v.ErrorText);
                InvalidRowException?.Invoke(this, ie);
                switch (ie.ExceptionMode)
                {
                    case DevExpress.XtraEditors.Controls.ExceptionMode.Ignore: CancelUpdateCurrentRow(); return true;
                    case DevExpress.XtraEditors.Controls.ExceptionMode.DisplayError:
                        MessageBox.Show(ie.ErrorText, ie.WindowCaption, MessageBoxButtons.OK, MessageBoxIcon.Error); return false;
                    case DevExpress.XtraEditors.Controls.ExceptionMode.ThrowException: throw new InvalidOperationException(ie.ErrorText);
                    default: return false;
                }
            }
            newRow = null; editRow = null;
            try { (item as IEditableObject)?.EndEdit(); }
            catch (Exception ex)
            {
                var ie = new InvalidRowExceptionEventArgs(handle, item, ex.Message);
                InvalidRowException?.Invoke(this, ie);
                if (ie.ExceptionMode == DevExpress.XtraEditors.Controls.ExceptionMode.DisplayError) MessageBox.Show(ie.ErrorText, ie.WindowCaption);
                (item as IEditableObject)?.CancelEdit();
                RefreshData();
                return false;
            }
            columnErrors.Clear();
            RowUpdated?.Invoke(this, new RowObjectEventArgs(handle, item));
            RefreshData();
            return true;
        }
        public void CancelUpdateCurrentRow()
        {
            object item = newRow ?? editRow;
            newRow = null; editRow = null; columnErrors.Clear();
            (item as IEditableObject)?.CancelEdit();
            RefreshData();
        }
        public void DeleteRow(int rowHandle)
        {
            var item = GetRow(rowHandle);
            if (item == null) return;
            if (item == newRow) { CancelUpdateCurrentRow(); return; }
            if (item == editRow) editRow = null;
            var drv = item as DataRowView;
            if (drv != null) drv.Delete(); else list.Remove(item);
            RefreshData();
        }
        public void DeleteSelectedRows() { var h = GetSelectedRows(); Array.Sort(h); for (int i = h.Length - 1; i >= 0; i--) DeleteRow(h[i]); }

        public void SetColumnError(GridColumn column, string errorText) { if (column == null) return; if (string.IsNullOrEmpty(errorText)) columnErrors.Remove(column); else columnErrors[column] = errorText; Repaint(); }
        public string GetColumnError(GridColumn column) { string s; return column != null && columnErrors.TryGetValue(column, out s) ? s : ""; }
        public bool HasColumnErrors { get { return columnErrors.Count > 0; } }

        // ---------- selection ----------
        public abstract int[] GetSelectedRows();
        public int SelectedRowsCount { get { return GetSelectedRows().Length; } }
        public virtual void SelectRow(int rowHandle) { }
        public virtual void ClearSelection() { }

        // ---------- filter ----------
        public void ClearColumnsFilter() { SetFindText(""); ColumnFilterChanged?.Invoke(this, EventArgs.Empty); }
        internal void SetFindText(string text) { text = (text ?? "").Trim(); if (text == findText) return; findText = text; RefreshData(); }

        // ---------- layout ----------
        protected virtual string LayoutVersion { get { return null; } }
        /// <summary>
        /// Only each column's name, visible index, width and sort order are written, in this stub's
        /// own XML shape. DevExpress layouts also store filters, grouping and other view settings
        /// in a different format, so layouts saved by one do not restore in the other.
        /// </summary>
        public void SaveLayoutToStream(Stream stream)
        {
            var doc = new XmlDocument();
            var root = (XmlElement)doc.AppendChild(doc.CreateElement("GridLayout"));
            root.SetAttribute("LayoutVersion", LayoutVersion ?? "");
            foreach (GridColumn c in Columns)
            {
                var e = (XmlElement)root.AppendChild(doc.CreateElement("Column"));
                e.SetAttribute("Name", c.Name ?? c.FieldName);
                e.SetAttribute("VisibleIndex", c.VisibleIndex.ToString());
                e.SetAttribute("Width", c.Width.ToString());
                e.SetAttribute("SortOrder", c.SortOrder.ToString());
            }
            doc.Save(stream);
        }
        public void RestoreLayoutFromStream(Stream stream)
        {
            var doc = new XmlDocument();
            try { doc.Load(stream); } catch (XmlException) { return; }
            string stored = doc.DocumentElement == null ? "" : doc.DocumentElement.GetAttribute("LayoutVersion");
            if (stored != (LayoutVersion ?? "")) RaiseLayoutUpgrade(stored);
            BeginUpdate();
            foreach (XmlElement e in doc.GetElementsByTagName("Column"))
            {
                GridColumn col = null;
                foreach (GridColumn c in Columns) if ((c.Name ?? c.FieldName) == e.GetAttribute("Name")) col = c;
                if (col == null) continue;
                int n;
                if (int.TryParse(e.GetAttribute("VisibleIndex"), out n)) col.VisibleIndex = n;
                if (int.TryParse(e.GetAttribute("Width"), out n)) col.Width = n;
                DevExpress.Data.ColumnSortOrder so;
                if (Enum.TryParse(e.GetAttribute("SortOrder"), out so) && so != DevExpress.Data.ColumnSortOrder.None) SortInfo.SetOnly(col, so);
            }
            EndUpdate();
            LayoutChanged();
        }

        // ---------- export ----------
        internal List<GridColumn> VisibleColumnsInOrder()
        {
            var cols = new List<GridColumn>();
            foreach (GridColumn c in Columns) if (c.Visible) cols.Add(c);
            cols.Sort((a, b) => a.VisibleIndex != b.VisibleIndex ? a.VisibleIndex.CompareTo(b.VisibleIndex) : Columns.IndexOf(a).CompareTo(Columns.IndexOf(b)));
            return cols;
        }
        /// <summary>The shown rows as text, header first (used by exports and printing).</summary>
        internal List<string[]> GetPrintableRows()
        {
            var cols = VisibleColumnsInOrder();
            var rows = new List<string[]>();
            var head = new string[cols.Count];
            for (int i = 0; i < cols.Count; i++) head[i] = cols[i].Caption;
            rows.Add(head);
            foreach (var e in entries)
            {
                var r = new string[cols.Count];
                if (e.IsGroup) { if (cols.Count > 0) r[0] = Convert.ToString(e.GroupValue); }
                else for (int i = 0; i < cols.Count; i++) r[i] = GetRowCellDisplayText(e.Handle, cols[i]);
                rows.Add(r);
            }
            return rows;
        }
        /// <summary>Writes the shown rows as an Excel (SpreadsheetML 2003) workbook.</summary>
        public void ExportToXls(string filePath, object options) { WriteSpreadsheet(filePath, GetPrintableRows()); }
        public void ExportToXls(string filePath) { ExportToXls(filePath, null); }
        internal static void WriteSpreadsheet(string filePath, List<string[]> rows)
        {
            var ws = new XmlWriterSettings { Indent = true, Encoding = new UTF8Encoding(false) };
            using (var w = XmlWriter.Create(filePath, ws))
            {
                const string ss = "urn:schemas-microsoft-com:office:spreadsheet";
                w.WriteProcessingInstruction("mso-application", "progid=\"Excel.Sheet\"");
                w.WriteStartElement("Workbook", ss);
                w.WriteAttributeString("xmlns", "ss", null, ss);
                w.WriteStartElement("Worksheet", ss); w.WriteAttributeString("ss", "Name", ss, "Sheet1");
                w.WriteStartElement("Table", ss);
                foreach (var r in rows)
                {
                    w.WriteStartElement("Row", ss);
                    foreach (var s in r)
                    {
                        w.WriteStartElement("Cell", ss); w.WriteStartElement("Data", ss);
                        w.WriteAttributeString("ss", "Type", ss, "String"); w.WriteString(s ?? "");
                        w.WriteEndElement(); w.WriteEndElement();
                    }
                    w.WriteEndElement();
                }
                w.WriteEndElement(); w.WriteEndElement(); w.WriteEndElement();
            }
        }
    }
}
