// Stand-in for DevExpress XtraGrid grid view: shows its ColumnView's rows in a virtual-mode DataGridView, with focus, selection, editing, new item row and the grid events.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid.Views.Grid
{
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum NewItemRowPosition { None, Top, Bottom }
    public enum GridMenuType { User, Summary, Column, Group, Row }

    public class GridOptionsBehavior
    {
        public DefaultBoolean AllowAddRows { get; set; } = DefaultBoolean.Default;
        public DefaultBoolean AllowDeleteRows { get; set; } = DefaultBoolean.Default;
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public EditorShowMode EditorShowMode { get; set; }
    }
    public class GridOptionsCustomization
    {
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true;
        public bool AllowSort { get; set; } = true;
    }
    public class ColumnViewOptionsFind
    {
        internal GridView View;
        bool always, allow = true;
        public bool AllowFindPanel { get { return allow; } set { allow = value; Changed(); } }
        public bool AlwaysVisible { get { return always; } set { always = value; Changed(); } }
        public int FindDelay { get; set; } = 1000;
        /// <summary>
        /// ShowCloseButton is stored but has no effect here, because the find panel that
        /// GridControl builds holds only a label and a text box. The DevExpress find panel shows a
        /// close button while this option is true.
        /// </summary>
        public bool ShowCloseButton { get; set; } = true;
        void Changed() { if (View != null) View.UpdateFindPanel(); }
    }
    public class OptionsLayoutColumns { public bool StoreAllOptions { get; set; } public bool StoreAppearance { get; set; } public bool StoreLayout { get; set; } = true; public bool AddNewColumns { get; set; } = true; public bool RemoveOldColumns { get; set; } = true; }
    public class OptionsLayoutGrid { public OptionsLayoutColumns Columns { get; } = new OptionsLayoutColumns(); public string LayoutVersion { get; set; } public bool StoreAllOptions { get; set; } public bool StoreAppearance { get; set; } public bool StoreDataSettings { get; set; } = true; public bool StoreVisualOptions { get; set; } = true; }
    public class GridOptionsPrint { public bool EnableAppearanceEvenRow { get; set; } public bool PrintFilterInfo { get; set; } public bool PrintHeader { get; set; } = true; public bool AutoWidth { get; set; } = true; public bool UsePrintStyles { get; set; } = true; public bool PrintGroupFooter { get; set; } = true; public bool ExpandAllGroups { get; set; } = true; }
    public class GridOptionsMenu { public bool EnableColumnMenu { get; set; } = true; public bool EnableGroupPanelMenu { get; set; } = true; public bool EnableFooterMenu { get; set; } = true; public bool ShowGroupSortSummaryItems { get; set; } = true; }
    public class GridOptionsSelection { public bool EnableAppearanceFocusedCell { get; set; } = true; public bool EnableAppearanceFocusedRow { get; set; } = true; public bool MultiSelect { get; set; } public bool InvertSelection { get; set; } }
    public class GridOptionsView
    {
        public bool ColumnAutoWidth { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public NewItemRowPosition NewItemRowPosition { get; set; }
        public bool RowAutoHeight { get; set; }
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowDetailButtons { get; set; } = true;
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowIndicator { get; set; } = true;
        public bool ShowColumnHeaders { get; set; } = true;
    }
    public class GridViewAppearances
    {
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject TopNewRow { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
    }

    public class InitNewRowEventArgs : EventArgs { public InitNewRowEventArgs(int rowHandle) { RowHandle = rowHandle; } public int RowHandle { get; private set; } }
    public class RowClickEventArgs : MouseEventArgs
    {
        public RowClickEventArgs(MouseEventArgs e, int rowHandle) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { RowHandle = rowHandle; }
        public int RowHandle { get; private set; }
        public bool Handled { get; set; }
    }
    public class RowCellClickEventArgs : RowClickEventArgs
    {
        public RowCellClickEventArgs(MouseEventArgs e, int rowHandle, GridColumn column, object value) : base(e, rowHandle) { Column = column; CellValue = value; }
        public GridColumn Column { get; private set; }
        public object CellValue { get; private set; }
    }
    public class RowStyleEventArgs : EventArgs
    {
        public RowStyleEventArgs(int rowHandle, AppearanceObject appearance) { RowHandle = rowHandle; Appearance = appearance; }
        public int RowHandle { get; private set; }
        public AppearanceObject Appearance { get; private set; }
    }
    public class RowCellStyleEventArgs : RowStyleEventArgs
    {
        public RowCellStyleEventArgs(int rowHandle, GridColumn column, AppearanceObject appearance) : base(rowHandle, appearance) { Column = column; }
        public GridColumn Column { get; private set; }
        public object CellValue { get; internal set; }
    }
    public class PopupMenuShowingEventArgs : EventArgs
    {
        public PopupMenuShowingEventArgs(GridMenuType menuType, GridHitInfo hitInfo, Point point) { MenuType = menuType; HitInfo = hitInfo; Point = point; Allow = true; }
        public GridMenuType MenuType { get; private set; }
        public GridHitInfo HitInfo { get; private set; }
        public Point Point { get; private set; }
        public bool Allow { get; set; }
        public DevExpress.Utils.Menu.DXPopupMenu Menu { get; set; }
    }

    /// <summary>Rows and columns view, drawn by the grid control's DataGridView in virtual mode.</summary>
    public class GridView : ColumnView
    {
        DataGridView dgv;
        TextBox findBox;
        bool syncing, rowAtTop;
        int lastFocus = GridControl.InvalidRowHandle;
        GridColumn lastColumn;
        int groupCount;
        readonly List<GridColumn> shownCols = new List<GridColumn>();
        readonly Timer findTimer = new Timer();

        public GridView()
        {
            OptionsFind.View = this;
            findTimer.Tick += (s, e) => { findTimer.Stop(); if (findBox != null) SetFindText(findBox.Text); };
        }
        public GridView(GridControl grid) : this() { GridControl = grid; }

        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public ColumnViewOptionsFind OptionsFind { get; } = new ColumnViewOptionsFind();
        public OptionsLayoutGrid OptionsLayout { get; } = new OptionsLayoutGrid();
        public GridOptionsPrint OptionsPrint { get; } = new GridOptionsPrint();
        public GridOptionsSelection OptionsSelection { get; } = new GridOptionsSelection();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsMenu OptionsMenu { get; } = new GridOptionsMenu();
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public GridViewAppearances AppearancePrint { get; } = new GridViewAppearances();
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        public GridGroupSummaryItemCollection GroupSummary { get; } = new GridGroupSummaryItemCollection();
        public int RowHeight { get; set; } = -1;
        public int GroupCount { get { return groupCount; } set { groupCount = value; RefreshData(); } }
        protected override int GroupColumnCount { get { return groupCount; } }
        protected override string LayoutVersion { get { return OptionsLayout.LayoutVersion; } }
        public bool IsFindPanelVisible { get { return findBox != null && findBox.Parent != null && findBox.Parent.Visible; } }
        public void ShowFindPanel() { if (findBox != null) { findBox.Parent.Visible = true; findBox.Focus(); } }

        public event EventHandler<InitNewRowEventArgs> InitNewRow;
        public event EventHandler<RowClickEventArgs> RowClick;
        public event EventHandler<RowCellClickEventArgs> RowCellClick;
        public event EventHandler<RowStyleEventArgs> RowStyle;
        public event EventHandler<RowCellStyleEventArgs> RowCellStyle;
        public event EventHandler<RowObjectCustomDrawEventArgs> CustomDrawGroupRow;
        public event EventHandler<PopupMenuShowingEventArgs> PopupMenuShowing;
        protected override void RaiseInitNewRow(int rowHandle) { InitNewRow?.Invoke(this, new InitNewRowEventArgs(rowHandle)); }

        // ---------- attach to the grid control's DataGridView ----------
        internal override void Attach(DataGridView d)
        {
            dgv = d;
            dgv.VirtualMode = true;
            dgv.CellValueNeeded += OnCellValueNeeded;
            dgv.CellValuePushed += OnCellValuePushed;
            dgv.CellFormatting += OnCellFormatting; dgv.CellPainting += OnCellPainting;
            dgv.CurrentCellChanged += OnCurrentCellChanged;
            dgv.CellBeginEdit += OnCellBeginEdit;
            dgv.CellEndEdit += OnCellEndEdit;
            dgv.EditingControlShowing += OnEditingControlShowing;
            dgv.RowValidating += OnRowValidating;
            dgv.CellMouseClick += OnCellMouseClick;
            dgv.ColumnHeaderMouseClick += OnHeaderClick;
            dgv.ColumnWidthChanged += OnColumnWidthChanged;
            dgv.CurrentCellDirtyStateChanged += OnDirtyStateChanged;
            dgv.Click += OnClick; dgv.DoubleClick += OnDoubleClick;
            dgv.KeyDown += OnKeyDown; dgv.KeyUp += OnKeyUp; dgv.KeyPress += OnKeyPress;
            dgv.MouseDown += OnMouseDown; dgv.MouseUp += OnMouseUp; dgv.MouseMove += OnMouseMove; dgv.MouseLeave += OnMouseLeave;
            dgv.DataError += (s, e) => { e.ThrowException = false; };
            findBox = GridControl.FindBox;
            findBox.TextChanged -= OnFindTextChanged; findBox.TextChanged += OnFindTextChanged;
            UpdateFindPanel();
            LayoutChanged();
            DataSourceChanged();
        }
        internal override void Detach()
        {
            if (dgv == null) return;
            dgv.CellValueNeeded -= OnCellValueNeeded; dgv.CellValuePushed -= OnCellValuePushed; dgv.CellFormatting -= OnCellFormatting; dgv.CellPainting -= OnCellPainting;
            dgv.CurrentCellChanged -= OnCurrentCellChanged; dgv.CellBeginEdit -= OnCellBeginEdit; dgv.CellEndEdit -= OnCellEndEdit;
            dgv.EditingControlShowing -= OnEditingControlShowing; dgv.RowValidating -= OnRowValidating; dgv.CellMouseClick -= OnCellMouseClick;
            dgv.ColumnHeaderMouseClick -= OnHeaderClick; dgv.ColumnWidthChanged -= OnColumnWidthChanged; dgv.CurrentCellDirtyStateChanged -= OnDirtyStateChanged;
            dgv.Click -= OnClick; dgv.DoubleClick -= OnDoubleClick; dgv.KeyDown -= OnKeyDown; dgv.KeyUp -= OnKeyUp; dgv.KeyPress -= OnKeyPress;
            dgv.MouseDown -= OnMouseDown; dgv.MouseUp -= OnMouseUp; dgv.MouseMove -= OnMouseMove; dgv.MouseLeave -= OnMouseLeave;
            if (findBox != null) findBox.TextChanged -= OnFindTextChanged;
            dgv = null;
        }
        internal void UpdateFindPanel()
        {
            if (findBox != null) findBox.Parent.Visible = OptionsFind.AlwaysVisible;
        }
        void OnFindTextChanged(object s, EventArgs e) { findTimer.Stop(); findTimer.Interval = Math.Max(1, OptionsFind.FindDelay); findTimer.Start(); }

        bool CanAddRows { get { return OptionsView.NewItemRowPosition != NewItemRowPosition.None && OptionsBehavior.AllowAddRows != DefaultBoolean.False && OptionsBehavior.Editable; } }

        /// <summary>Rebuilds the DataGridView columns from the visible columns.</summary>
        public override void LayoutChanged()
        {
            if (dgv == null || updateLock > 0) return;
            syncing = true;
            try
            {
                var cols = VisibleColumnsInOrder();
                // Only the first sorted column is taken out of the shown columns, whatever
                // GroupCount is. DevExpress hides each grouped column unless
                // OptionsView.ShowGroupedColumns is set.
                if (groupCount > 0 && SortInfo.Count > 0) cols.Remove(SortInfo[0].Column); // a grouped column shows in its group rows
                shownCols.Clear(); shownCols.AddRange(cols);
                dgv.Columns.Clear();
                foreach (var c in cols)
                {
                    DataGridViewColumn dc = c.ColumnEdit is RepositoryItemCheckEdit ? (DataGridViewColumn)new DataGridViewCheckBoxColumn { ThreeState = false } : new DataGridViewTextBoxColumn();
                    dc.HeaderText = c.Caption;
                    dc.Name = c.Name ?? c.FieldName;
                    dc.Width = Math.Max(c.Width, 5);
                    dc.MinimumWidth = Math.Max(2, c.MinWidth);
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic;
                    dc.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly || !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly;
                    dc.HeaderCell.SortGlyphDirection = c.SortOrder == DevExpress.Data.ColumnSortOrder.Ascending ? SortOrder.Ascending : c.SortOrder == DevExpress.Data.ColumnSortOrder.Descending ? SortOrder.Descending : SortOrder.None;
                    dc.DefaultCellStyle.Alignment = ToAlignment(c.AppearanceCell.TextOptions);
                    if (c.AppearanceCell.Font != null) dc.DefaultCellStyle.Font = c.AppearanceCell.Font;
                    dgv.Columns.Add(dc);
                }
                dgv.AutoSizeColumnsMode = OptionsView.ColumnAutoWidth ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
                dgv.RowHeadersVisible = OptionsView.ShowIndicator;
                dgv.ColumnHeadersVisible = OptionsView.ShowColumnHeaders;
                dgv.MultiSelect = OptionsSelection.MultiSelect;
                dgv.SelectionMode = FocusRectStyle == DrawFocusRectStyle.CellFocus ? DataGridViewSelectionMode.CellSelect : DataGridViewSelectionMode.FullRowSelect;
                dgv.AllowUserToAddRows = false;
                dgv.AllowUserToDeleteRows = false;
                dgv.ReadOnly = false;
                // OptionsBehavior.EditorShowMode is not read, so editing starts on a keystroke, on
                // F2 or through ShowEditor. By default, DevExpress also opens the editor when the
                // focused cell is clicked.
                dgv.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2;
                if (OptionsView.RowAutoHeight) dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells;
            }
            finally { syncing = false; }
            SyncRowCount(lastFocus);
        }
        static DataGridViewContentAlignment ToAlignment(TextOptions t)
        {
            int h = t.HAlignment == HorzAlignment.Center ? 1 : t.HAlignment == HorzAlignment.Far ? 2 : 0;
            int v = t.VAlignment == VertAlignment.Top ? 0 : t.VAlignment == VertAlignment.Bottom ? 2 : 1;
            return (DataGridViewContentAlignment)(1 << (v * 4 + h));
        }

        protected override void OnRowsRebuilt(object prevItem, int prevFocus)
        {
            int focus = prevFocus;
            if (prevItem != null && prevFocus != GridControl.NewItemRowHandle && list != null)
            {
                int li = list.IndexOf(prevItem);
                focus = li >= 0 ? dataRows.IndexOf(li) : prevFocus;
            }
            SyncRowCount(focus);
        }
        void SyncRowCount(int focus)
        {
            if (dgv == null) return;
            syncing = true;
            try
            {
                // The new item row always goes at the top once adding is allowed, even when
                // NewItemRowPosition is Bottom. DevExpress shows it below the last row in that
                // case.
                rowAtTop = CanAddRows;
                int n = entries.Count + (rowAtTop ? 1 : 0);
                if (dgv.RowCount != n) { dgv.CurrentCell = null; dgv.Rows.Clear(); dgv.RowCount = n; }
                dgv.Invalidate();
            }
            finally { syncing = false; }
            if (focus == GridControl.InvalidRowHandle && entries.Count > 0) focus = entries[0].Handle;
            if (!IsValidRowHandle(focus) && focus != GridControl.NewItemRowHandle && entries.Count > 0 && focus >= 0) focus = entries[Math.Min(entries.Count - 1, 0)].Handle;
            FocusedRowHandle = focus;
        }
        protected override void Repaint() { if (dgv != null) dgv.Invalidate(); }

        int RowIndexToHandle(int rowIndex)
        {
            if (rowAtTop) { if (rowIndex == 0) return GridControl.NewItemRowHandle; rowIndex--; }
            return rowIndex >= 0 && rowIndex < entries.Count ? entries[rowIndex].Handle : GridControl.InvalidRowHandle;
        }
        int HandleToRowIndex(int handle)
        {
            if (handle == GridControl.NewItemRowHandle) return rowAtTop ? 0 : -1;
            for (int i = 0; i < entries.Count; i++) if (entries[i].Handle == handle) return i + (rowAtTop ? 1 : 0);
            return -1;
        }
        GridColumn ColumnAt(int colIndex) { return colIndex >= 0 && colIndex < shownCols.Count ? shownCols[colIndex] : null; }

        // ---------- focus ----------
        public override int FocusedRowHandle
        {
            get
            {
                if (dgv == null || dgv.CurrentCell == null) return specialFocus != GridControl.InvalidRowHandle ? specialFocus : lastFocus;
                return RowIndexToHandle(dgv.CurrentCell.RowIndex);
            }
            set
            {
                int prev = lastFocus;
                int ri = HandleToRowIndex(value);
                if (dgv != null)
                {
                    syncing = true;
                    try
                    {
                        if (ri >= 0 && ri < dgv.RowCount && dgv.ColumnCount > 0)
                        {
                            int ci = Math.Max(0, dgv.CurrentCell != null ? dgv.CurrentCell.ColumnIndex : shownCols.IndexOf(lastColumn));
                            if (ci >= dgv.ColumnCount) ci = 0;
                            dgv.CurrentCell = dgv[ci, ri];
                            specialFocus = GridControl.InvalidRowHandle;
                            dgv.ClearSelection(); dgv.Rows[ri].Selected = true;
                        }
                        else { try { dgv.CurrentCell = null; } catch (InvalidOperationException) { } specialFocus = value; }
                    }
                    catch (InvalidOperationException) { }
                    finally { syncing = false; }
                }
                else specialFocus = value;
                lastFocus = value;
                if (prev != value) RaiseFocusedRowChanged(prev, value);
            }
        }
        public override GridColumn FocusedColumn
        {
            get { return dgv != null && dgv.CurrentCell != null ? ColumnAt(dgv.CurrentCell.ColumnIndex) : lastColumn; }
            set
            {
                var prev = FocusedColumn;
                lastColumn = value;
                int ci = shownCols.IndexOf(value);
                if (dgv != null && ci >= 0 && dgv.CurrentCell != null && dgv.CurrentCell.ColumnIndex != ci)
                { syncing = true; try { dgv.CurrentCell = dgv[ci, dgv.CurrentCell.RowIndex]; } catch (InvalidOperationException) { } finally { syncing = false; } }
                if (prev != value) RaiseFocusedColumnChanged(prev, value);
            }
        }
        public void MoveFirst() { if (entries.Count > 0) FocusedRowHandle = entries[0].Handle; }
        public void MoveLast() { if (entries.Count > 0) FocusedRowHandle = entries[entries.Count - 1].Handle; }
        public void MoveNext() { int i = HandleToRowIndex(FocusedRowHandle); if (i + 1 < (dgv == null ? 0 : dgv.RowCount)) FocusedRowHandle = RowIndexToHandle(i + 1); }
        public void MovePrev() { int i = HandleToRowIndex(FocusedRowHandle); if (i > 0) FocusedRowHandle = RowIndexToHandle(i - 1); }
        /// <summary>
        /// The row is always scrolled to the top of the display, and invalidate is ignored.
        /// DevExpress scrolls only as far as needed to bring the row into view.
        /// </summary>
        public void MakeRowVisible(int rowHandle, bool invalidate = false) { int i = HandleToRowIndex(rowHandle); if (dgv != null && i >= 0 && i < dgv.RowCount) try { dgv.FirstDisplayedScrollingRowIndex = i; } catch (InvalidOperationException) { } }
        /// <summary>
        /// Does nothing in this stub; in DevExpress it expands the group row with this handle.
        /// </summary>
        public void ExpandGroupRow(int rowHandle) { }
        /// <summary>
        /// Does nothing in this stub; in DevExpress it expands every group row.
        /// </summary>
        public void ExpandAllGroups() { }

        void OnCurrentCellChanged(object s, EventArgs e)
        {
            if (syncing || dgv.CurrentCell == null) return;
            int h = RowIndexToHandle(dgv.CurrentCell.RowIndex);
            var col = ColumnAt(dgv.CurrentCell.ColumnIndex);
            if (h != lastFocus && IsRowInEdit && GetRow(h) != (newRow ?? editRow) && !UpdateCurrentRowDeferred())
            {
                // the row in edit did not validate: go back to it
                int back = newRow != null ? GridControl.NewItemRowHandle : lastFocus;
                dgv.BeginInvoke(new Action(() => FocusedRowHandle = back));
                return;
            }
            if (h != lastFocus) { int prev = lastFocus; lastFocus = h; specialFocus = GridControl.InvalidRowHandle; RaiseFocusedRowChanged(prev, h); }
            if (col != lastColumn) { var prev = lastColumn; lastColumn = col; RaiseFocusedColumnChanged(prev, col); }
        }

        // ---------- cells ----------
        object CellValue(int rowIndex, int colIndex, out int handle, out GridColumn c)
        {
            handle = RowIndexToHandle(rowIndex); c = ColumnAt(colIndex);
            if (c == null) return null;
            if (IsGroupRow(handle)) return colIndex == 0 ? GetGroupRowValue(handle) : null;
            if (handle == GridControl.NewItemRowHandle && newRow == null) return null;
            return GetRowCellValue(handle, c);
        }
        void OnCellValueNeeded(object s, DataGridViewCellValueEventArgs e)
        {
            int h; GridColumn c;
            object v = CellValue(e.RowIndex, e.ColumnIndex, out h, out c);
            if (c == null) return;
            if (h == GridControl.NewItemRowHandle && newRow == null) { e.Value = dgv.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn ? (object)false : ""; return; }
            if (dgv.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn) { e.Value = v is bool ? v : v != null && !(v is DBNull) && Convert.ToBoolean(v); return; }
            if (IsGroupRow(h)) { e.Value = e.ColumnIndex == 0 ? GroupText(h) : ""; return; }
            e.Value = GetDisplayText(GetDataSourceRowIndex(h), c, v);
        }
        string GroupText(int h)
        {
            var sorts = SortInfo.Count > 0 ? SortInfo[0].Column : null;
            object v = GetGroupRowValue(h);
            return sorts == null ? Convert.ToString(v) : GetDisplayText(GetDataSourceRowIndex(GetDataRowHandleByGroupRowHandle(h)), sorts, v);
        }
        void OnCellPainting(object s, DataGridViewCellPaintingEventArgs e)
        {
            // a group row's text runs across the whole row
            int h = RowIndexToHandle(e.RowIndex);
            if (e.ColumnIndex < 0 || !IsGroupRow(h)) return;
            bool sel = (e.State & DataGridViewElementStates.Selected) != 0;
            using (var b = new SolidBrush(sel ? e.CellStyle.SelectionBackColor : e.CellStyle.BackColor)) e.Graphics.FillRectangle(b, e.CellBounds.X, e.CellBounds.Y, e.CellBounds.Width, e.CellBounds.Height - 1);
            var clip = e.Graphics.Clip; e.Graphics.SetClip(e.CellBounds, System.Drawing.Drawing2D.CombineMode.Intersect);
            var r = new Rectangle((dgv.RowHeadersVisible ? dgv.RowHeadersWidth : 0) - dgv.HorizontalScrollingOffset + 2, e.CellBounds.Y, dgv.ClientSize.Width, e.CellBounds.Height);
            TextRenderer.DrawText(e.Graphics, GroupText(h), e.CellStyle.Font, r, sel ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.NoPrefix);
            e.Graphics.Clip = clip; e.Handled = true;
        }
        void OnCellValuePushed(object s, DataGridViewCellValueEventArgs e)
        {
            int h = RowIndexToHandle(e.RowIndex); var c = ColumnAt(e.ColumnIndex);
            if (c == null || IsGroupRow(h)) return;
            object v = e.Value;
            if (v is string && string.IsNullOrEmpty((string)v)) v = null;
            if (h == GridControl.NewItemRowHandle && newRow == null) { if (v == null) return; AddNewRow(); h = GridControl.NewItemRowHandle; }
            RaiseCellValueChanging(h, c, v);
            try { SetRowCellValue(h, c, v); dgv.Rows[e.RowIndex].ErrorText = ""; }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException || ex is ArgumentException)
            { if (RaiseInvalidValue(ex, v)) dgv.Rows[e.RowIndex].ErrorText = ex.Message; }
        }
        void OnDirtyStateChanged(object s, EventArgs e)
        {
            if (dgv.IsCurrentCellDirty && dgv.CurrentCell is DataGridViewCheckBoxCell) dgv.CommitEdit(DataGridViewDataErrorContexts.Commit);
        }
        void OnCellFormatting(object s, DataGridViewCellFormattingEventArgs e)
        {
            int h = RowIndexToHandle(e.RowIndex); var c = ColumnAt(e.ColumnIndex);
            if (c == null) return;
            var app = new AppearanceObject();
            if (h == GridControl.NewItemRowHandle) app.Assign(Appearance.TopNewRow);
            else if (OptionsView.EnableAppearanceEvenRow && h >= 0 && h % 2 == 0) app.Assign(Appearance.EvenRow);
            if (IsGroupRow(h))
            {
                app.Assign(Appearance.GroupRow);
                if (CustomDrawGroupRow != null) CustomDrawGroupRow(this, new RowObjectCustomDrawEventArgs(h, app));
                if (app.Font == null) app.Font = new Font(dgv.Font, FontStyle.Bold);
            }
            else
            {
                RowStyle?.Invoke(this, new RowStyleEventArgs(h, app));
                if (RowCellStyle != null) RowCellStyle(this, new RowCellStyleEventArgs(h, c, app) { CellValue = e.Value });
                if (e.Value is string)
                {
                    int hh; GridColumn cc;
                    e.Value = DrawCellText(h, c, CellValue(e.RowIndex, e.ColumnIndex, out hh, out cc), (string)e.Value, app);
                }
            }
            if (!app.BackColor.IsEmpty) e.CellStyle.BackColor = Color.FromArgb(255, app.BackColor);
            if (!app.ForeColor.IsEmpty) e.CellStyle.ForeColor = app.ForeColor;
            if (app.Font != null) e.CellStyle.Font = app.Font;
            string err = e.RowIndex == (dgv.CurrentCell == null ? -1 : dgv.CurrentCell.RowIndex) ? GetColumnError(c) : "";
            dgv[e.ColumnIndex, e.RowIndex].ErrorText = err;
        }

        // ---------- editing ----------
        void OnCellBeginEdit(object s, DataGridViewCellCancelEventArgs e)
        {
            int h = RowIndexToHandle(e.RowIndex); var c = ColumnAt(e.ColumnIndex);
            if (c == null || IsGroupRow(h) || !OptionsBehavior.Editable || !c.OptionsColumn.AllowEdit || !RaiseShowingEditor()) { e.Cancel = true; return; }
            // the new item row gets its row when a value is first entered
            if (h != GridControl.NewItemRowHandle) BeginRowEdit(GetRow(h));
            if (c.ColumnEdit != null && !(c.ColumnEdit is RepositoryItemCheckEdit)) { e.Cancel = true; ShowRepositoryEditor(h, c, e.RowIndex, e.ColumnIndex); return; }
            IsEditing = true;
        }
        // In-place editing through the column's repository item: its editor is placed over the cell.
        int editorHandle; GridColumn editorColumn;
        void ShowRepositoryEditor(int h, GridColumn c, int rowIndex, int colIndex)
        {
            CloseRepositoryEditor(true);
            var ed = c.ColumnEdit.CreateEditor();
            var v = GetRowCellValue(h, c);
            ed.EditValue = v is DBNull ? null : v;
            ed.Bounds = dgv.GetCellDisplayRectangle(colIndex, rowIndex, false);
            editorHandle = h; editorColumn = c;
            ActiveEditor = ed; IsEditing = true;
            ed.KeyDown += OnEditorKeyDown;
            foreach (Control child in ed.Controls) child.KeyDown += OnEditorKeyDown;
            ed.Leave += (s, e) => CloseRepositoryEditor(true);
            dgv.Controls.Add(ed);
            ed.BringToFront(); ed.Focus();
            RaiseShownEditor();
        }
        void OnEditorKeyDown(object s, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter) { CloseRepositoryEditor(true); dgv.Focus(); e.Handled = true; }
            else if (e.KeyCode == Keys.Escape) { CloseRepositoryEditor(false); dgv.Focus(); e.Handled = true; }
            else RaiseKeyDown(e);
        }
        bool CloseRepositoryEditor(bool post)
        {
            var ed = ActiveEditor;
            if (ed == null) return true;
            ActiveEditor = null; IsEditing = false;
            bool ok = true;
            if (post)
            {
                (ed as DevExpress.XtraEditors.TextEdit)?.CommitText();
                object v = ed.EditValue, old = GetRowCellValue(editorHandle, editorColumn);
                if (v is string && ((string)v).Length == 0) v = null;
                if (!Equals(v, old is DBNull ? null : old))
                {
                    if (editorHandle == GridControl.NewItemRowHandle && newRow == null) AddNewRow();
                    RaiseCellValueChanging(editorHandle, editorColumn, v);
                    try { SetRowCellValue(editorHandle, editorColumn, v); }
                    catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException || ex is ArgumentException) { ok = false; RaiseInvalidValue(ex, v); }
                }
            }
            dgv.Controls.Remove(ed);
            ed.Dispose();
            RaiseHiddenEditor();
            return ok;
        }
        void OnEditingControlShowing(object s, DataGridViewEditingControlShowingEventArgs e) { RaiseShownEditor(); }
        void OnCellEndEdit(object s, DataGridViewCellEventArgs e) { IsEditing = false; RaiseHiddenEditor(); }
        public override void ShowEditor() { if (dgv != null && dgv.CurrentCell != null && ActiveEditor == null && !dgv.IsCurrentCellInEditMode) { dgv.Focus(); dgv.BeginEdit(true); } }
        public override void HideEditor() { CloseRepositoryEditor(false); if (dgv != null && dgv.IsCurrentCellInEditMode) dgv.CancelEdit(); }
        public override void CloseEditor() { PostEditor(); if (dgv != null) dgv.EndEdit(); }
        public override bool PostEditor() { return CloseRepositoryEditor(true) && (dgv == null || !dgv.IsCurrentCellInEditMode || dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)); }
        void OnRowValidating(object s, DataGridViewCellCancelEventArgs e)
        {
            if (syncing || (newRow == null && editRow == null)) return;
            int h = RowIndexToHandle(e.RowIndex);
            object item = GetRow(h);
            if (item == null || (item != newRow && item != editRow)) return;
            if (!UpdateCurrentRowDeferred()) e.Cancel = true;
        }
        bool UpdateCurrentRowDeferred()
        {
            // ValidateRow runs now; the rebuild that follows a successful update waits until the DataGridView has left the row.
            bool ok = false;
            syncing = true;
            try { ok = UpdateCurrentRowNoRefresh(); } finally { syncing = false; }
            if (ok && dgv != null) dgv.BeginInvoke(new Action(RefreshData));
            return ok;
        }
        bool UpdateCurrentRowNoRefresh() { updateLock++; try { return UpdateCurrentRow(); } finally { updateLock--; } }

        // ---------- selection ----------
        public override int[] GetSelectedRows()
        {
            var r = new List<int>();
            if (dgv != null)
                foreach (DataGridViewRow row in dgv.SelectedRows) { int h = RowIndexToHandle(row.Index); if (h != GridControl.NewItemRowHandle && h != GridControl.InvalidRowHandle) r.Add(h); }
            if (r.Count == 0 && (IsDataRow(FocusedRowHandle) || IsGroupRow(FocusedRowHandle))) r.Add(FocusedRowHandle);
            r.Sort();
            return r.ToArray();
        }
        public override void SelectRow(int rowHandle) { int i = HandleToRowIndex(rowHandle); if (dgv != null && i >= 0) dgv.Rows[i].Selected = true; }
        public override void ClearSelection() { if (dgv != null) dgv.ClearSelection(); }
        public void SelectAll() { if (dgv != null) dgv.SelectAll(); }

        // ---------- hit test, mouse and keys ----------
        /// <summary>Hit test at a point in the grid control's client coordinates.</summary>
        public GridHitInfo CalcHitInfo(Point pt)
        {
            var hi = new GridHitInfo();
            if (dgv == null) return hi;
            var p = GridControl == null ? pt : dgv.PointToClient(GridControl.PointToScreen(pt));
            var t = dgv.HitTest(p.X, p.Y);
            hi.HitPoint = pt;
            if (t.Type == DataGridViewHitTestType.Cell || t.Type == DataGridViewHitTestType.RowHeader)
            {
                hi.RowHandle = RowIndexToHandle(t.RowIndex);
                hi.Column = ColumnAt(t.ColumnIndex);
                hi.HitTest = IsGroupRow(hi.RowHandle) ? GridHitTest.RowGroupCell : t.Type == DataGridViewHitTestType.Cell ? GridHitTest.RowCell : GridHitTest.RowIndicator;
            }
            else if (t.Type == DataGridViewHitTestType.ColumnHeader) { hi.Column = ColumnAt(t.ColumnIndex); hi.HitTest = GridHitTest.Column; }
            else hi.HitTest = GridHitTest.EmptyRow;
            return hi;
        }
        public GridHitInfo CalcHitInfo(int x, int y) { return CalcHitInfo(new Point(x, y)); }
        public GridViewInfo GetViewInfo() { return new GridViewInfo(this); }
        internal Rectangle RowBounds(int rowHandle)
        {
            int i = HandleToRowIndex(rowHandle);
            return dgv == null || i < 0 ? Rectangle.Empty : dgv.GetRowDisplayRectangle(i, false);
        }
        void OnCellMouseClick(object s, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0) return;
            int h = RowIndexToHandle(e.RowIndex); var c = ColumnAt(e.ColumnIndex);
            var me = new MouseEventArgs(e.Button, e.Clicks, dgv.PointToClient(Cursor.Position).X, dgv.PointToClient(Cursor.Position).Y, e.Delta);
            if (e.Button == MouseButtons.Right && dgv.Rows[e.RowIndex].Selected == false) FocusedRowHandle = h;
            if (c != null) RowCellClick?.Invoke(this, new RowCellClickEventArgs(me, h, c, IsDataRow(h) ? GetRowCellValue(h, c) : null));
            RowClick?.Invoke(this, new RowClickEventArgs(me, h));
            // PopupMenuShowing is raised here only for right clicks on rows, and a Menu set by the
            // handler is never shown. DevExpress also raises it for column headers, the group
            // panel and the footer, and it shows the event's Menu when Allow stays true.
            if (e.Button == MouseButtons.Right && PopupMenuShowing != null)
                PopupMenuShowing(this, new PopupMenuShowingEventArgs(GridMenuType.Row, CalcHitInfo(me.Location), me.Location));
        }
        void OnHeaderClick(object s, DataGridViewCellMouseEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            if (c == null || e.Button != MouseButtons.Left || !OptionsCustomization.AllowSort || !c.OptionsColumn.AllowSort) return;
            c.SortOrder = c.SortOrder == DevExpress.Data.ColumnSortOrder.Ascending ? DevExpress.Data.ColumnSortOrder.Descending : DevExpress.Data.ColumnSortOrder.Ascending;
            LayoutChanged();
        }
        void OnColumnWidthChanged(object s, DataGridViewColumnEventArgs e) { if (!syncing) { var c = ColumnAt(e.Column.Index); if (c != null) { syncing = true; try { c.Width = e.Column.Width; } finally { syncing = false; } } } }
        void OnClick(object s, EventArgs e) { RaiseClick(); }
        void OnDoubleClick(object s, EventArgs e) { RaiseDoubleClick(); }
        void OnKeyDown(object s, KeyEventArgs e)
        {
            RaiseKeyDown(e);
            if (e.Handled) return;
            if (e.KeyCode == Keys.Escape && IsRowInEdit) { CancelUpdateCurrentRow(); e.Handled = true; }
            else if (e.KeyCode == Keys.Delete && OptionsBehavior.AllowDeleteRows == DefaultBoolean.True && !dgv.IsCurrentCellInEditMode) { DeleteSelectedRows(); e.Handled = true; }
            else if (e.Control && e.KeyCode == Keys.F && OptionsFind.AllowFindPanel) { ShowFindPanel(); e.Handled = true; }
        }
        void OnKeyUp(object s, KeyEventArgs e) { RaiseKeyUp(e); }
        void OnKeyPress(object s, KeyPressEventArgs e) { RaiseKeyPress(e); }
        MouseEventArgs ToGrid(MouseEventArgs e) { if (GridControl == null) return e; var p = GridControl.PointToClient(dgv.PointToScreen(e.Location)); return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta); }
        void OnMouseDown(object s, MouseEventArgs e) { RaiseMouseDown(ToGrid(e)); }
        void OnMouseUp(object s, MouseEventArgs e) { RaiseMouseUp(ToGrid(e)); }
        void OnMouseMove(object s, MouseEventArgs e) { RaiseMouseMove(ToGrid(e)); }
        void OnMouseLeave(object s, EventArgs e) { RaiseMouseLeave(); }

        protected override void Dispose(bool disposing) { if (disposing) { Detach(); findTimer.Dispose(); } base.Dispose(disposing); }
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    public enum GridHitTest { None, EmptyRow, Column, ColumnEdge, RowCell, RowIndicator, RowGroupCell, GroupPanel, FilterPanel }

    public class GridHitInfo
    {
        public int RowHandle { get; internal set; } = GridControl.InvalidRowHandle;
        public DevExpress.XtraGrid.Columns.GridColumn Column { get; internal set; }
        public GridHitTest HitTest { get; internal set; }
        public Point HitPoint { get; internal set; }
    }

    public class GridRowInfo
    {
        public int RowHandle { get; internal set; }
        public Rectangle Bounds { get; internal set; }
    }

    public class GridViewInfo
    {
        readonly GridView view;
        public GridViewInfo(GridView view) { this.view = view; }
        public GridView View { get { return view; } }
        public GridRowInfo GetGridRowInfo(int rowHandle)
        {
            var r = view.RowBounds(rowHandle);
            return r.IsEmpty ? null : new GridRowInfo { RowHandle = rowHandle, Bounds = r };
        }
    }
}
