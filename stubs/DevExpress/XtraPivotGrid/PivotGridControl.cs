// Stand-in for DevExpress XtraPivotGrid: sums the data fields of its DataSource by its row and column fields (dates grouped by year, quarter or month) and shows the table with totals in a DataGridView.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraPivotGrid
{
    public enum PivotArea { RowArea, ColumnArea, FilterArea, DataArea }
    public enum PivotGroupInterval { Default, Date, DateDay, DateDayOfWeek, DateDayOfYear, DateWeekOfMonth, DateWeekOfYear, DateMonth, DateQuarter, DateYear, YearAge, MonthAge, WeekAge, DayAge, Alphabetical, Numeric }
    public enum PivotSortOrder { Ascending, Descending }
    public enum PivotGridValueType { Value, Total, GrandTotal, CustomTotal }
    public enum PivotSummaryType { Count, Sum, Min, Max, Average }

    public class PivotGridFieldOptions { public bool ShowValues { get; set; } = true; public bool AllowEdit { get; set; } = true; public bool AllowDrag { get; set; } = true; public bool AllowExpand { get; set; } = true; public bool ShowTotals { get; set; } = true; public bool ShowGrandTotal { get; set; } = true; }
    public class PivotGridFieldAppearances
    {
        public AppearanceObject Cell { get; } = new AppearanceObject();
        public AppearanceObject Header { get; } = new AppearanceObject();
        public AppearanceObject Value { get; } = new AppearanceObject();
    }

    [DesignTimeVisible(false), ToolboxItem(false)]
    public class PivotGridField : Component
    {
        public PivotGridField() { }
        public PivotGridField(string fieldName, PivotArea area) { FieldName = fieldName; Area = area; }
        public string Name { get; set; }
        public string FieldName { get; set; } = "";
        public string Caption { get; set; }
        public string UnboundFieldName { get; set; }
        public PivotArea Area { get; set; }
        public int AreaIndex { get; set; }
        public bool Visible { get; set; } = true;
        public int Width { get; set; } = 100;
        public PivotGroupInterval GroupInterval { get; set; }
        public PivotSortOrder SortOrder { get; set; }
        public PivotSummaryType SummaryType { get; set; } = PivotSummaryType.Sum;
        public FormatInfo CellFormat { get; } = new FormatInfo();
        public FormatInfo ValueFormat { get; } = new FormatInfo();
        public FormatInfo TotalValueFormat { get; } = new FormatInfo();
        public PivotGridFieldOptions Options { get; } = new PivotGridFieldOptions();
        public PivotGridFieldAppearances Appearance { get; } = new PivotGridFieldAppearances();
        public PivotGridControl PivotGrid { get; internal set; }
        public string GetCaption() { return string.IsNullOrEmpty(Caption) ? FieldName : Caption; }
        public override string ToString() { return GetCaption(); }

        /// <summary>The field's value of a source row, grouped as GroupInterval says.</summary>
        internal object GroupValue(object raw)
        {
            if (raw == null || raw is DBNull) return null;
            if (raw is DateTime)
            {
                var d = (DateTime)raw;
                switch (GroupInterval)
                {
                    case PivotGroupInterval.DateYear: return d.Year;
                    case PivotGroupInterval.DateQuarter: return (d.Month - 1) / 3 + 1;
                    case PivotGroupInterval.DateMonth: return d.Month;
                    case PivotGroupInterval.DateDay: return d.Day;
                    case PivotGroupInterval.DateDayOfWeek: return d.DayOfWeek;
                    case PivotGroupInterval.DateDayOfYear: return d.DayOfYear;
                    case PivotGroupInterval.Date: return d.Date;
                }
            }
            // Intervals without a case above pass the raw value through ungrouped, even for a
            // DateTime. This covers DateWeekOfMonth, DateWeekOfYear, the Age intervals,
            // Alphabetical and Numeric, which DevExpress does group.
            return raw;
        }
        internal string ValueText(object v)
        {
            if (v == null) return "";
            if (GroupInterval == PivotGroupInterval.DateMonth && v is int && string.IsNullOrEmpty(ValueFormat.FormatString)) return CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName((int)v);
            return string.IsNullOrEmpty(ValueFormat.FormatString) ? Convert.ToString(v) : ValueFormat.GetDisplayText(v);
        }
    }

    public class PivotGridFieldCollection : CollectionBase
    {
        readonly PivotGridControl owner;
        internal PivotGridFieldCollection(PivotGridControl owner) { this.owner = owner; }
        public PivotGridField this[int index] { get { return (PivotGridField)List[index]; } }
        public PivotGridField this[string fieldName] { get { foreach (PivotGridField f in List) if (f.FieldName == fieldName || f.Name == fieldName) return f; return null; } }
        public int Add(PivotGridField field) { field.PivotGrid = owner; return List.Add(field); }
        public PivotGridField Add(string fieldName, PivotArea area) { var f = new PivotGridField(fieldName, area); Add(f); return f; }
        public void AddRange(PivotGridField[] fields) { foreach (var f in fields) Add(f); }
        public void Remove(PivotGridField field) { List.Remove(field); }
    }

    public class PivotGridAppearances
    {
        public AppearanceObject Cell { get; } = new AppearanceObject();
        public AppearanceObject FieldValueTotal { get; } = new AppearanceObject();
    }
    public class PivotGridOptionsCustomization { public bool AllowCustomizationForm { get; set; } = true; public bool AllowDrag { get; set; } = true; public bool AllowEdit { get; set; } = true; public bool AllowExpand { get; set; } = true; public bool AllowExpandOnDoubleClick { get; set; } = true; public bool AllowSort { get; set; } = true; public bool AllowFilter { get; set; } = true; }
    public class PivotGridOptionsView { public bool GroupFieldsInCustomizationWindow { get; set; } = true; public bool ShowColumnHeaders { get; set; } = true; public bool ShowDataHeaders { get; set; } = true; public bool ShowFilterHeaders { get; set; } = true; public bool ShowRowHeaders { get; set; } = true; public bool ShowColumnTotals { get; set; } = true; public bool ShowRowTotals { get; set; } = true; public bool ShowColumnGrandTotals { get; set; } = true; public bool ShowRowGrandTotals { get; set; } = true; }

    public class PivotCellValueEventArgs : EventArgs
    {
        internal PivotCellValueEventArgs(PivotGridField dataField, int columnIndex, int rowIndex, object value) { DataField = dataField; ColumnIndex = columnIndex; RowIndex = rowIndex; Value = value; }
        public PivotGridField DataField { get; private set; }
        public int ColumnIndex { get; private set; }
        public int RowIndex { get; private set; }
        public object Value { get; set; }
    }
    public class PivotFieldDisplayTextEventArgs : EventArgs
    {
        internal PivotFieldDisplayTextEventArgs(PivotGridField field, object value, PivotGridValueType type, string text) { Field = field; Value = value; ValueType = type; DisplayText = text; }
        public PivotGridField Field { get; private set; }
        public object Value { get; private set; }
        public PivotGridValueType ValueType { get; private set; }
        public string DisplayText { get; set; }
    }
    public class PopupMenuShowingEventArgs : EventArgs
    {
        internal PopupMenuShowingEventArgs(Point point) { Point = point; Allow = true; }
        public Point Point { get; private set; }
        public bool Allow { get; set; }
        public DevExpress.Utils.Menu.DXPopupMenu Menu { get; set; }
    }

    /// <summary>The cells of the pivot table: FocusedCell is (column index, row index) of the data cells.</summary>
    public class PivotGridCells
    {
        readonly PivotGridControl grid;
        internal PivotGridCells(PivotGridControl grid) { this.grid = grid; }
        public int RowCount { get { return grid.RowKeys.Count; } }
        public int ColumnCount { get { return grid.ColumnKeys.Count; } }
        public Point FocusedCell { get { return grid.FocusedCellPoint; } set { grid.FocusedCellPoint = value; } }
    }

    /// <summary>One header (row or column) of the table: the grouped values of its fields down to Level, or a total.</summary>
    internal class PivotKey
    {
        public object[] Values;
        public int Level;                // number of fields this key fixes (Values.Length for a leaf)
        public PivotGridValueType Type;
        public bool Matches(object[] rowValues) { for (int i = 0; i < Level; i++) if (!Equals(Values[i], rowValues[i])) return false; return true; }
    }

    public class PivotGridControl : Control, ISupportInitialize, Data.IPivotGridViewInfoDataOwner, DevExpress.XtraPrinting.IPrintable
    {
        readonly DataGridView dgv = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false, AllowUserToResizeRows = false, RowHeadersWidth = 140, SelectionMode = DataGridViewSelectionMode.CellSelect, BackgroundColor = SystemColors.Window };
        readonly DevExpress.XtraEditors.VScrollBar vscroll = new DevExpress.XtraEditors.VScrollBar { Visible = false };
        object dataSource;
        int updateLock;
        internal readonly List<PivotKey> RowKeys = new List<PivotKey>(), ColumnKeys = new List<PivotKey>();
        List<PivotGridField> rowFields = new List<PivotGridField>(), colFields = new List<PivotGridField>(), dataFields = new List<PivotGridField>();
        readonly List<object[]> srcRows = new List<object[]>(), srcCols = new List<object[]>();
        readonly List<object[]> srcData = new List<object[]>();

        public PivotGridControl()
        {
            Fields = new PivotGridFieldCollection(this);
            Cells = new PivotGridCells(this);
            Controls.Add(dgv); Controls.Add(vscroll);
            dgv.CurrentCellChanged += (s, e) => FocusedCellChanged?.Invoke(this, EventArgs.Empty);
            dgv.KeyDown += (s, e) => OnKeyDown(e);
            // The event fires only on a right click over a cell, Menu is left null and Allow is
            // not read afterwards, so no menu is shown; in DevExpress the arguments carry the menu
            // that is about to open, and it shows unless Allow is cleared.
            dgv.CellMouseClick += (s, e) => { if (e.Button == MouseButtons.Right) PopupMenuShowing?.Invoke(this, new PopupMenuShowingEventArgs(PointToClient(Cursor.Position))); };
            DataViewInfo = new Data.PivotGridViewInfoData(this);
        }
        public PivotGridFieldCollection Fields { get; private set; }
        public PivotGridCells Cells { get; private set; }
        public PivotGridAppearances Appearance { get; } = new PivotGridAppearances();
        public PivotGridOptionsCustomization OptionsCustomization { get; } = new PivotGridOptionsCustomization();
        public PivotGridOptionsView OptionsView { get; } = new PivotGridOptionsView();
        public object DataSource { get { return dataSource; } set { dataSource = value; RefreshData(); } }
        public string DataMember { get; set; } = "";
        public Point LeftTopCoord
        {
            get { return new Point(Math.Max(0, dgv.FirstDisplayedScrollingColumnIndex), Math.Max(0, dgv.FirstDisplayedScrollingRowIndex)); }
            set { try { if (value.X >= 0 && value.X < dgv.ColumnCount) dgv.FirstDisplayedScrollingColumnIndex = value.X; if (value.Y >= 0 && value.Y < dgv.RowCount) dgv.FirstDisplayedScrollingRowIndex = value.Y; } catch (InvalidOperationException) { } }
        }
        public Data.PivotGridViewInfoData DataViewInfo { get; private set; }

        public event EventHandler<PivotCellValueEventArgs> CustomCellValue;
        public event EventHandler<PivotFieldDisplayTextEventArgs> FieldValueDisplayText;
        public event EventHandler FocusedCellChanged;
        public event EventHandler<PopupMenuShowingEventArgs> PopupMenuShowing;

        public void BeginInit() { updateLock++; }
        public void EndInit() { if (updateLock > 0) updateLock--; RefreshData(); }
        public void BeginUpdate() { updateLock++; }
        public void EndUpdate() { if (updateLock > 0) updateLock--; RefreshData(); }
        public void BestFit() { dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells); }
        /// <summary>
        /// Empty in this stub; in DevExpress this makes the control compute its layout information
        /// at once. Here the table is only laid out by RefreshData.
        /// </summary>
        public void EnsureViewInfoIsCalculated() { }
        public void RefreshData()
        {
            if (updateLock > 0) return;
            Calculate();
            Show();
        }

        // ---------- summing ----------
        void Calculate()
        {
            srcRows.Clear(); srcCols.Clear(); srcData.Clear(); RowKeys.Clear(); ColumnKeys.Clear();
            Func<PivotArea, List<PivotGridField>> fieldsOf = a => { var l = new List<PivotGridField>(); foreach (PivotGridField f in Fields) if (f.Area == a && f.Visible) l.Add(f); l.Sort((x, y) => x.AreaIndex.CompareTo(y.AreaIndex)); return l; };
            rowFields = fieldsOf(PivotArea.RowArea); colFields = fieldsOf(PivotArea.ColumnArea); dataFields = fieldsOf(PivotArea.DataArea).FindAll(f => f.Options.ShowValues);
            IList list = null;
            if (dataSource != null) { try { list = ListBindingHelper.GetList(dataSource, DataMember ?? "") as IList; } catch (ArgumentException) { } }
            if (list == null) return;
            var props = ListBindingHelper.GetListItemProperties(list);
            Func<object, PivotGridField, object> raw = (item, f) => { var p = props.Find(f.FieldName ?? "", true); return p == null ? null : p.GetValue(item); };
            foreach (var item in list)
            {
                srcRows.Add(rowFields.ConvertAll(f => f.GroupValue(raw(item, f))).ToArray());
                srcCols.Add(colFields.ConvertAll(f => f.GroupValue(raw(item, f))).ToArray());
                srcData.Add(dataFields.ConvertAll(f => raw(item, f)).ToArray());
            }
            BuildKeys(srcRows, rowFields, RowKeys, OptionsView.ShowRowTotals, OptionsView.ShowRowGrandTotals);
            BuildKeys(srcCols, colFields, ColumnKeys, OptionsView.ShowColumnTotals, OptionsView.ShowColumnGrandTotals);
        }
        /// <summary>Distinct value tuples in sorted order, with a total after each group of an outer field and a grand total at the end.</summary>
        static void BuildKeys(List<object[]> src, List<PivotGridField> fields, List<PivotKey> keys, bool totals, bool grandTotal)
        {
            var distinct = new List<object[]>();
            foreach (var v in src) if (!distinct.Exists(d => SameTuple(d, v))) distinct.Add(v);
            distinct.Sort((a, b) =>
            {
                for (int i = 0; i < fields.Count; i++)
                {
                    int r = Compare(a[i], b[i]);
                    if (r != 0) return fields[i].SortOrder == PivotSortOrder.Descending ? -r : r;
                }
                return 0;
            });
            object[] prev = null;
            foreach (var d in distinct)
            {
                if (totals && prev != null) AddTotals(keys, prev, d, fields.Count);
                keys.Add(new PivotKey { Values = d, Level = fields.Count, Type = PivotGridValueType.Value });
                prev = d;
            }
            if (totals && prev != null) AddTotals(keys, prev, null, fields.Count);
            if (grandTotal && (fields.Count > 0 || keys.Count == 0)) keys.Add(new PivotKey { Values = new object[fields.Count], Level = 0, Type = PivotGridValueType.GrandTotal });
        }
        static void AddTotals(List<PivotKey> keys, object[] prev, object[] next, int n)
        {
            for (int level = n - 1; level >= 1; level--)
            {
                bool changed = next == null;
                for (int i = 0; i < level && !changed; i++) if (!Equals(prev[i], next[i])) changed = true;
                if (changed) keys.Add(new PivotKey { Values = prev, Level = level, Type = PivotGridValueType.Total });
            }
        }
        static bool SameTuple(object[] a, object[] b) { for (int i = 0; i < a.Length; i++) if (!Equals(a[i], b[i])) return false; return true; }
        static int Compare(object a, object b)
        {
            if (a == null || b == null) return a == null ? (b == null ? 0 : -1) : 1;
            try { return Comparer.Default.Compare(a, b); } catch (ArgumentException) { return string.CompareOrdinal(a.ToString(), b.ToString()); }
        }
        /// <summary>The sum of a data field over the source rows under a row and a column header; null when no row falls there.</summary>
        public object GetCellValue(int columnIndex, int rowIndex, PivotGridField dataField)
        {
            int di = dataFields.IndexOf(dataField);
            if (di < 0 || columnIndex < 0 || columnIndex >= ColumnKeys.Count || rowIndex < 0 || rowIndex >= RowKeys.Count) return null;
            var ck = ColumnKeys[columnIndex]; var rk = RowKeys[rowIndex];
            decimal sum = 0; int count = 0; object min = null, max = null;
            for (int i = 0; i < srcData.Count; i++)
            {
                if (!rk.Matches(srcRows[i]) || !ck.Matches(srcCols[i])) continue;
                object v = srcData[i][di];
                if (v == null || v is DBNull) continue;
                count++;
                try { sum += Convert.ToDecimal(v, CultureInfo.InvariantCulture); } catch (FormatException) { } catch (InvalidCastException) { }
                if (min == null || Compare(v, min) < 0) min = v;
                if (max == null || Compare(v, max) > 0) max = v;
            }
            object result = count == 0 ? null : dataField.SummaryType == PivotSummaryType.Count ? count : dataField.SummaryType == PivotSummaryType.Min ? min : dataField.SummaryType == PivotSummaryType.Max ? max : dataField.SummaryType == PivotSummaryType.Average ? (object)(sum / count) : sum;
            var e = new PivotCellValueEventArgs(dataField, columnIndex, rowIndex, result);
            CustomCellValue?.Invoke(this, e);
            return e.Value;
        }
        /// <summary>The value of a row or column field at a header index (for a total, the value of the fields it fixes).</summary>
        public object GetFieldValue(PivotGridField field, int index)
        {
            if (field == null) return null;
            var fl = field.Area == PivotArea.RowArea ? rowFields : colFields;
            var keys = field.Area == PivotArea.RowArea ? RowKeys : ColumnKeys;
            int fi = fl.IndexOf(field);
            if (fi < 0 || index < 0 || index >= keys.Count || fi >= keys[index].Level) return null;
            return keys[index].Values[fi];
        }

        // ---------- showing ----------
        string HeaderText(List<PivotGridField> fields, PivotKey k)
        {
            if (k.Type == PivotGridValueType.GrandTotal) return "Grand Total";
            var parts = new List<string>();
            for (int i = 0; i < k.Level; i++)
            {
                var f = fields[i];
                bool isTotal = k.Type == PivotGridValueType.Total && i == k.Level - 1;
                string t = f.ValueText(k.Values[i]);
                if (isTotal && !string.IsNullOrEmpty(f.TotalValueFormat.FormatString)) t = f.TotalValueFormat.GetDisplayText(k.Values[i]);
                else if (isTotal) t += " Total";
                if (FieldValueDisplayText != null) { var e = new PivotFieldDisplayTextEventArgs(f, k.Values[i], isTotal ? PivotGridValueType.Total : PivotGridValueType.Value, t); FieldValueDisplayText(this, e); t = e.DisplayText; }
                parts.Add(t);
            }
            return string.Join(" | ", parts.ToArray());
        }
        internal Point FocusedCellPoint
        {
            get { var c = dgv.CurrentCell; return c == null ? new Point(-1, -1) : new Point(dataFields.Count == 0 ? c.ColumnIndex : c.ColumnIndex / dataFields.Count, c.RowIndex); }
            set { int ci = value.X * Math.Max(1, dataFields.Count); if (value.Y >= 0 && value.Y < dgv.RowCount && ci >= 0 && ci < dgv.ColumnCount) dgv.CurrentCell = dgv[ci, value.Y]; }
        }
        new void Show()
        {
            dgv.Rows.Clear(); dgv.Columns.Clear();
            foreach (var ck in ColumnKeys)
                foreach (var df in dataFields)
                {
                    string head = HeaderText(colFields, ck);
                    var col = new DataGridViewTextBoxColumn { HeaderText = head + (dataFields.Count > 1 || head.Length == 0 ? (head.Length > 0 ? " | " : "") + df.GetCaption() : ""), SortMode = DataGridViewColumnSortMode.NotSortable };
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight;
                    dgv.Columns.Add(col);
                }
            if (dgv.ColumnCount == 0) return;
            for (int r = 0; r < RowKeys.Count; r++)
            {
                int ri = dgv.Rows.Add();
                dgv.Rows[ri].HeaderCell.Value = HeaderText(rowFields, RowKeys[r]);
                for (int c = 0; c < ColumnKeys.Count; c++)
                    for (int d = 0; d < dataFields.Count; d++)
                    {
                        var v = GetCellValue(c, r, dataFields[d]);
                        dgv[c * dataFields.Count + d, ri].Value = v == null ? "" : dataFields[d].CellFormat.GetDisplayText(v);
                    }
                if (RowKeys[r].Type != PivotGridValueType.Value) dgv.Rows[ri].DefaultCellStyle.Font = new Font(Font, FontStyle.Bold);
            }
        }

        IList<string[]> DevExpress.XtraPrinting.IPrintable.GetPrintRows() { return GetPrintableRows(); }
        /// <summary>The table as text, header first (used by the export, the chart and printing).</summary>
        internal List<string[]> GetPrintableRows()
        {
            var rows = new List<string[]>();
            var head = new string[dgv.ColumnCount + 1]; head[0] = "";
            for (int c = 0; c < dgv.ColumnCount; c++) head[c + 1] = dgv.Columns[c].HeaderText;
            rows.Add(head);
            foreach (DataGridViewRow r in dgv.Rows)
            {
                var line = new string[dgv.ColumnCount + 1]; line[0] = Convert.ToString(r.HeaderCell.Value);
                for (int c = 0; c < dgv.ColumnCount; c++) line[c + 1] = Convert.ToString(r.Cells[c].Value);
                rows.Add(line);
            }
            return rows;
        }
        /// <summary>
        /// The options argument is ignored here. The file is always written from the text rows of
        /// GetPrintableRows, so values are exported as their displayed strings. DevExpress applies
        /// its export options when writing.
        /// </summary>
        public void ExportToXls(string filePath, object options) { DevExpress.XtraGrid.Views.Base.ColumnView.WriteSpreadsheet(filePath, GetPrintableRows()); }
        public void ExportToXls(string filePath) { ExportToXls(filePath, null); }
        internal int CellHeight { get { return dgv.RowTemplate.Height; } }
        internal int HScrollHeight { get { return SystemInformation.HorizontalScrollBarHeight; } }
    }
}

namespace DevExpress.XtraPivotGrid.Data
{
    public interface IPivotGridViewInfoDataOwner { PivotGridViewInfoData DataViewInfo { get; } }
    public class PivotGridViewInfoData
    {
        readonly PivotGridControl grid;
        internal PivotGridViewInfoData(PivotGridControl grid) { this.grid = grid; }
        public global::DevExpress.XtraPivotGrid.ViewInfo.PivotGridViewInfo ViewInfo { get { return new global::DevExpress.XtraPivotGrid.ViewInfo.PivotGridViewInfo(grid); } }
    }
}

namespace DevExpress.XtraPivotGrid.ViewInfo
{
    public class PivotGridViewInfo
    {
        readonly PivotGridControl grid;
        internal PivotGridViewInfo(PivotGridControl grid) { this.grid = grid; }
        /// <summary>Height of one cell row (the code sizes the pivot by it).</summary>
        public Rectangle CellsArea { get { return new Rectangle(0, 0, grid.Width, grid.CellHeight); } }
        public Size ScrollBarSize { get { return new Size(SystemInformation.VerticalScrollBarWidth, grid.HScrollHeight); } }
    }
}
