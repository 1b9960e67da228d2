// Stand-in for DevExpress XtraTab: a tab control and pages on the WinForms TabControl.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraTab
{
    /// <summary>
    /// Builds tab pages and a tab control on the WinForms TabControl and TabPage. OnSelecting
    /// raises a cancellable changing event, and OnSelectedIndexChanged raises a changed event that
    /// carries the previous page, which lastPage holds.
    /// </summary>
    public enum ClosePageButtonShowMode { Default, InActiveTabPageHeader, InAllTabPageHeaders, InTabControlHeader, InAllTabPagesAndTabControlHeader, InActiveTabPageAndTabControlHeader, InActiveTabPageHeaderAndOnMouseHover }

    public class TabPageChangedEventArgs : EventArgs
    {
        public TabPageChangedEventArgs(XtraTabPage prevPage, XtraTabPage page) { PrevPage = prevPage; Page = page; }
        public XtraTabPage PrevPage { get; private set; }
        public XtraTabPage Page { get; private set; }
    }
    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);
    public class TabPageChangingEventArgs : TabPageChangedEventArgs
    {
        public TabPageChangingEventArgs(XtraTabPage prevPage, XtraTabPage page) : base(prevPage, page) { }
        public bool Cancel { get; set; }
    }
    public delegate void TabPageChangingEventHandler(object sender, TabPageChangingEventArgs e);

    public class XtraTabPage : TabPage
    {
        bool pageVisible = true;
        internal XtraTabControl owner; internal int homeIndex;
        public XtraTabPage() { UseVisualStyleBackColor = true; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public Image Image { get; set; }
        public DefaultBoolean ShowCloseButton { get; set; }
        public string Tooltip { get { return ToolTipText; } set { ToolTipText = value; } }
        /// <summary>Hidden pages leave the tab strip and come back at their place.</summary>
        public bool PageVisible
        {
            get { return pageVisible; }
            set
            {
                if (pageVisible == value) return;
                pageVisible = value;
                var tc = owner ?? Parent as XtraTabControl;
                if (tc == null) return;
                owner = tc;
                // Hiding takes the page out of TabPages here, so the count and the other pages'
                // indexes change. In DevExpress a hidden page stays in TabPages and only its
                // header is hidden.
                if (!value) { homeIndex = tc.TabPages.IndexOf(this); tc.TabPages.Remove(this); }
                else tc.TabPages.Insert(Math.Min(homeIndex, tc.TabPages.Count), this);
            }
        }
    }

    public class XtraTabControl : TabControl, ISupportInitialize
    {
        XtraTabPage lastPage;
        public XtraTabControl() { }
        public event TabPageChangedEventHandler SelectedPageChanged;
        public event TabPageChangingEventHandler SelectedPageChanging;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public object Images { get; set; }
        public XtraTabPage SelectedTabPage { get { return SelectedTab as XtraTabPage; } set { SelectedTab = value; } }
        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            base.OnSelecting(e);
            var h = SelectedPageChanging; if (h == null) return;
            var a = new TabPageChangingEventArgs(SelectedTab as XtraTabPage, e.TabPage as XtraTabPage);
            h(this, a); if (a.Cancel) e.Cancel = true;
        }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            var page = SelectedTab as XtraTabPage;
            var prev = lastPage; lastPage = page;
            var h = SelectedPageChanged; if (h != null && prev != page) h(this, new TabPageChangedEventArgs(prev, page));
        }
        protected override void OnControlAdded(ControlEventArgs e) { base.OnControlAdded(e); var p = e.Control as XtraTabPage; if (p != null) p.owner = this; if (lastPage == null) lastPage = SelectedTab as XtraTabPage; }
        public void BeginInit() { }
        public void EndInit() { lastPage = SelectedTab as XtraTabPage; }
    }
}
