// Stand-in for DevExpress XtraGrid columns: a grid view's column (field, caption, place, width, format, in-place editor) and its sort settings.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid.Columns
{
    public enum AutoFilterCondition { Default, Like, Equals, Contains, BeginsWith }

    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AllowSort { get; set; } = true;
        public bool AllowShowHide { get; set; } = true;
        public bool FixedWidth { get; set; }
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool ShowInExpressionEditor { get; set; } = true;
    }

    public class OptionsColumnFilter
    {
        public AutoFilterCondition AutoFilterCondition { get; set; }
    }

    [DesignTimeVisible(false), ToolboxItem(false)]
    public class GridColumn : Component
    {
        string caption, fieldName = "";
        bool visible;
        int visibleIndex = -1, width = 75;
        DevExpress.Data.ColumnSortOrder sortOrder;

        public GridColumn()
        {
            OptionsColumn = new OptionsColumn();
            OptionsFilter = new OptionsColumnFilter();
            DisplayFormat = new FormatInfo();
            AppearanceCell = new AppearanceObject();
            AppearanceHeader = new AppearanceObject();
            MinWidth = 20;
        }

        internal ColumnView OwnerView;
        public ColumnView View { get { return OwnerView; } }
        public string Name { get; set; }
        public string FieldName { get { return fieldName; } set { fieldName = value ?? ""; Changed(); } }
        public string Caption { get { return string.IsNullOrEmpty(caption) ? fieldName : caption; } set { caption = value; Changed(); } }
        public string GetCaption() { return Caption; }
        public bool Visible { get { return visible; } set { visible = value; if (value && visibleIndex < 0) visibleIndex = int.MaxValue; if (!value) visibleIndex = -1; Changed(); } }
        public int VisibleIndex { get { return visibleIndex; } set { visibleIndex = value; visible = value >= 0; Changed(); } }
        public int Width { get { return width; } set { width = Math.Max(value, MinWidth); Changed(); } }
        public int MinWidth { get; set; }
        public int MaxWidth { get; set; }
        public string ToolTip { get; set; }
        public RepositoryItem ColumnEdit { get; set; }
        public FormatInfo DisplayFormat { get; private set; }
        public DevExpress.Data.UnboundColumnType UnboundType { get; set; }
        public ColumnFilterMode FilterMode { get; set; }
        public OptionsColumn OptionsColumn { get; private set; }
        public OptionsColumnFilter OptionsFilter { get; private set; }
        public AppearanceObject AppearanceCell { get; private set; }
        public AppearanceObject AppearanceHeader { get; private set; }
        public int GroupIndex { get; set; } = -1;
        public DevExpress.Data.ColumnSortOrder SortOrder
        {
            get { return sortOrder; }
            set { sortOrder = value; if (OwnerView != null) OwnerView.SortChanged(this); }
        }
        internal void SetSortOrderSilently(DevExpress.Data.ColumnSortOrder o) { sortOrder = o; }
        public bool IsUnbound { get { return UnboundType != DevExpress.Data.UnboundColumnType.Bound; } }
        /// <summary>
        /// BestFit has an empty body in this stub, so the column keeps its width. In DevExpress it
        /// resizes the column to fit its contents.
        /// </summary>
        public void BestFit() { }
        void Changed() { if (OwnerView != null) OwnerView.LayoutChanged(); }
        public override string ToString() { return Caption; }
    }

    public class GridColumnCollection : CollectionBase, IEnumerable<GridColumn>
    {
        readonly ColumnView view;
        public GridColumnCollection(ColumnView view) { this.view = view; }
        public GridColumn this[int index] { get { return (GridColumn)List[index]; } }
        public GridColumn this[string fieldName]
        {
            get
            {
                foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c;
                foreach (GridColumn c in List) if (c.Name == fieldName) return c;
                return null;
            }
        }
        public int Add(GridColumn column) { return List.Add(column); }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) Add(c); }
        public void Remove(GridColumn column) { List.Remove(column); }
        public int IndexOf(GridColumn column) { return List.IndexOf(column); }
        public bool Contains(GridColumn column) { return List.Contains(column); }
        protected override void OnInsertComplete(int index, object value) { ((GridColumn)value).OwnerView = view; view.LayoutChanged(); }
        protected override void OnRemoveComplete(int index, object value) { ((GridColumn)value).OwnerView = null; view.LayoutChanged(); }
        protected override void OnClearComplete() { view.LayoutChanged(); }
        IEnumerator<GridColumn> IEnumerable<GridColumn>.GetEnumerator() { foreach (GridColumn c in List) yield return c; }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, DevExpress.Data.ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; private set; }
        public DevExpress.Data.ColumnSortOrder SortOrder { get; private set; }
    }

    public class GridColumnSortInfoCollection : CollectionBase
    {
        readonly ColumnView view;
        public GridColumnSortInfoCollection(ColumnView view) { this.view = view; }
        public GridColumnSortInfo this[int index] { get { return (GridColumnSortInfo)List[index]; } }
        public void Add(GridColumnSortInfo info) { AddRange(new[] { info }); }
        public void AddRange(GridColumnSortInfo[] infos)
        {
            foreach (var i in infos) { List.Add(i); i.Column.SetSortOrderSilently(i.SortOrder); }
            view.RefreshData();
        }
        public new void Clear() { foreach (GridColumnSortInfo i in List) i.Column.SetSortOrderSilently(DevExpress.Data.ColumnSortOrder.None); List.Clear(); view.RefreshData(); }
        internal void SetOnly(GridColumn c, DevExpress.Data.ColumnSortOrder order)
        {
            foreach (GridColumnSortInfo i in List) if (i.Column != c) i.Column.SetSortOrderSilently(DevExpress.Data.ColumnSortOrder.None);
            List.Clear();
            if (order != DevExpress.Data.ColumnSortOrder.None) List.Add(new GridColumnSortInfo(c, order));
        }
    }
}
