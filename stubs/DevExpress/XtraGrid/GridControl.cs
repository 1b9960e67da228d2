// Stand-in for DevExpress XtraGrid GridControl: a panel holding a find box, a DataGridView drawn by its main view and a record navigator.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid
{
    public enum ColumnFilterMode { Value, DisplayText }

    public class GridSummaryItem
    {
        public GridSummaryItem() { }
        public GridSummaryItem(DevExpress.Data.SummaryItemType summaryType, string fieldName, string displayFormat) { SummaryType = summaryType; FieldName = fieldName; DisplayFormat = displayFormat; }
        public DevExpress.Data.SummaryItemType SummaryType { get; set; }
        public string FieldName { get; set; }
        public string DisplayFormat { get; set; }
    }
    public class GridGroupSummaryItem : GridSummaryItem
    {
        public GridGroupSummaryItem() { }
        public GridGroupSummaryItem(DevExpress.Data.SummaryItemType summaryType, string fieldName, Columns.GridColumn showInGroupColumnFooter, string displayFormat) : base(summaryType, fieldName, displayFormat) { ShowInGroupColumnFooter = showInGroupColumnFooter; }
        public Columns.GridColumn ShowInGroupColumnFooter { get; set; }
    }
    public class GridGroupSummaryItemCollection : CollectionBase
    {
        public GridSummaryItem this[int index] { get { return (GridSummaryItem)List[index]; } }
        public void Add(GridSummaryItem item) { List.Add(item); }
        public void AddRange(GridSummaryItem[] items) { foreach (var i in items) List.Add(i); }
    }

    public class ViewRepositoryCollection : CollectionBase
    {
        public BaseView this[int index] { get { return (BaseView)List[index]; } }
        public void Add(BaseView view) { if (!List.Contains(view)) List.Add(view); }
        public void AddRange(BaseView[] views) { foreach (var v in views) Add(v); }
    }

    /// <summary>Shows the rows of DataSource/DataMember through its main view.</summary>
    public class GridControl : UserControl, ISupportInitialize, DevExpress.XtraPrinting.IPrintable
    {
        public const int InvalidRowHandle = int.MinValue;
        public const int NewItemRowHandle = int.MinValue + 1;
        public const int AutoFilterRowHandle = int.MinValue + 2;

        readonly DataGridView dgv;
        readonly DevExpress.XtraGrid.Controls.FindControl findPanel;
        internal readonly TextBox FindBox;
        readonly DevExpress.XtraEditors.VScrollBar vscroll = new DevExpress.XtraEditors.VScrollBar { Visible = false };
        object dataSource;
        string dataMember = "";
        BaseView mainView;
        int initLock;

        public GridControl()
        {
            dgv = new DataGridView { Dock = DockStyle.Fill, BorderStyle = BorderStyle.None, BackgroundColor = SystemColors.Window, AllowUserToResizeRows = false };
            findPanel = new DevExpress.XtraGrid.Controls.FindControl { Dock = DockStyle.Top, Height = 26, Visible = false };
            FindBox = new TextBox { Dock = DockStyle.Fill };
            findPanel.Controls.Add(FindBox);
            findPanel.Controls.Add(new Label { Text = Localization.GridLocalizer.Active.GetLocalizedString(Localization.GridStringId.Find) + ":", Dock = DockStyle.Left, Width = 52, TextAlign = ContentAlignment.MiddleLeft });
            EmbeddedNavigator = new ControlNavigator { Visible = false, DefaultAction = NavigatorAction };
            Controls.Add(dgv); Controls.Add(findPanel); Controls.Add(EmbeddedNavigator); Controls.Add(vscroll);
            ViewCollection = new ViewRepositoryCollection();
            RepositoryItems = new RepositoryItemCollection();
            LookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel(this);
            dgv.CurrentCellChanged += (s, e) => UpdateNavigator();
            dgv.RowsAdded += (s, e) => UpdateNavigator();
            dgv.RowsRemoved += (s, e) => UpdateNavigator();
        }

        public object DataSource { get { return dataSource; } set { dataSource = value; OnDataSourceChanged(); } }
        public string DataMember { get { return dataMember; } set { dataMember = value ?? ""; OnDataSourceChanged(); } }
        public BaseView MainView
        {
            get { return mainView; }
            set
            {
                if (mainView == value) return;
                if (mainView != null) mainView.Detach();
                mainView = value;
                if (value == null) return;
                ViewCollection.Add(value);
                if (value.GridControl != this) value.GridControl = this;
                if (initLock == 0) value.Attach(dgv);
            }
        }
        public BaseView DefaultView { get { return mainView; } }
        public ViewRepositoryCollection ViewCollection { get; private set; }
        public ViewRepositoryCollection Views { get { return ViewCollection; } }
        public RepositoryItemCollection RepositoryItems { get; private set; }
        public ControlNavigator EmbeddedNavigator { get; private set; }
        public bool UseEmbeddedNavigator { get { return EmbeddedNavigator.Visible; } set { EmbeddedNavigator.Visible = value; } }
        public ToolTipController ToolTipController { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public object MenuManager { get; set; }

        public void BeginInit() { initLock++; }
        public void EndInit() { if (--initLock <= 0) { initLock = 0; if (mainView != null) mainView.Attach(dgv); } }
        public void BeginUpdate() { if (mainView != null) mainView.BeginUpdate(); }
        public void EndUpdate() { if (mainView != null) mainView.EndUpdate(); }
        public void ForceInitialize() { if (initLock == 0 && mainView != null && mainView is Views.Grid.GridView && dgv.ColumnCount == 0) mainView.LayoutChanged(); }
        void OnDataSourceChanged() { if (mainView != null && initLock == 0) mainView.DataSourceChanged(); }
        void UpdateNavigator()
        {
            var v = mainView as ColumnView;
            if (v == null || !EmbeddedNavigator.Visible) return;
            int pos = dgv.CurrentCell == null ? 0 : v.IsDataRow(v.FocusedRowHandle) ? v.FocusedRowHandle + 1 : 0;
            EmbeddedNavigator.SetPosition(pos - 1, v.DataRowCount);
        }
        void NavigatorAction(NavigatorButtonType type)
        {
            var v = mainView as Views.Grid.GridView;
            if (v == null) return;
            switch (type)
            {
                case NavigatorButtonType.First: v.MoveFirst(); break;
                case NavigatorButtonType.Prev: v.MovePrev(); break;
                case NavigatorButtonType.Next: v.MoveNext(); break;
                case NavigatorButtonType.Last: v.MoveLast(); break;
                case NavigatorButtonType.Append: v.AddNewRow(); v.ShowEditor(); break;
                case NavigatorButtonType.Remove: v.DeleteRow(v.FocusedRowHandle); break;
                case NavigatorButtonType.EndEdit: v.CloseEditor(); v.UpdateCurrentRow(); break;
                case NavigatorButtonType.CancelEdit: v.CancelUpdateCurrentRow(); break;
            }
        }

        /// <summary>The shown rows as text, header first: what the printing link prints.</summary>
        IList<string[]> DevExpress.XtraPrinting.IPrintable.GetPrintRows() { var v = mainView as ColumnView; return v == null ? new List<string[]>() : v.GetPrintableRows(); }

        protected override void Dispose(bool disposing) { if (disposing && mainView != null) mainView.Detach(); base.Dispose(disposing); }
    }
}

namespace DevExpress.XtraGrid.Controls
{
    /// <summary>The find panel's box (code tests the active control against this type).</summary>
    public class FindControl : UserControl { }
}

namespace DevExpress.XtraGrid.Localization
{
    /// <summary>Ids of the grid's texts; a member's name is its English text (178 is the number the program's localizer gives the find panel).</summary>
    public enum GridStringId { Find = 178 }

    /// <summary>Texts of the grid; a derived localizer set as Active replaces them.</summary>
    public class GridLocalizer
    {
        static GridLocalizer active;
        public static GridLocalizer Active { get { return active ?? (active = new GridResLocalizer()); } set { active = value; } }
        public virtual string GetLocalizedString(GridStringId id) { return id.ToString(); }
        public virtual string Language { get { return "English"; } }
    }
    public class GridResLocalizer : GridLocalizer { }
}
