// Stand-in for Infragistics.Win.UltraWinTabControl: UltraTabControl shows its visible tabs on a plain TabControl;
// each tab shows its UltraTabPageControl, and selecting a tab raises SelectedTabChanged.
using System;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinTabControl
{
    public class SelectedTabChangedEventArgs : EventArgs
    {
        public SelectedTabChangedEventArgs(UltraTab previousSelectedTab, UltraTab tab) { PreviousSelectedTab = previousSelectedTab; Tab = tab; }
        public UltraTab PreviousSelectedTab { get; private set; }
        public UltraTab Tab { get; private set; }
    }
    public delegate void SelectedTabChangedEventHandler(object sender, SelectedTabChangedEventArgs e);

    /// <summary>The panel holding a tab's controls.</summary>
    public class UltraTabPageControl : Panel
    {
        public UltraTab Tab { get; internal set; }
    }

    /// <summary>Holds controls that every tab shows; the stand-in keeps it hidden.</summary>
    public class UltraTabSharedControlsPage : Panel
    {
        public UltraTabSharedControlsPage() { Visible = false; }
    }

    public class UltraTab
    {
        private string text, key;
        private bool visible = true;
        private UltraTabPageControl tabPage;
        internal UltraTabControl Control;
        internal TabPage HostPage;
        public UltraTab() { }
        public UltraTab(string key, string text) { this.key = key; this.text = text; }
        public string Key { get { return key; } set { key = value; } }
        public string Text { get { return text ?? key ?? string.Empty; } set { text = value; if (HostPage != null) HostPage.Text = Text; } }
        public object Tag { get; set; }
        public bool Visible { get { return visible; } set { visible = value; if (Control != null) Control.Rebuild(); } }
        /// <summary>
        /// Only stored here. The tab's page stays selectable and its controls stay usable. In
        /// Infragistics, a disabled tab is greyed and cannot be selected.
        /// </summary>
        public bool Enabled { get; set; } = true;
        public int Index { get { return Control == null ? -1 : Control.Tabs.IndexOf(this); } }
        public bool Selected { get { return Control != null && Control.SelectedTab == this; } set { if (value && Control != null) Control.SelectedTab = this; } }
        public UltraTabPageControl TabPage
        {
            get { if (tabPage == null) tabPage = new UltraTabPageControl(); tabPage.Tab = this; return tabPage; }
            set { tabPage = value; if (tabPage != null) tabPage.Tab = this; if (Control != null) Control.Rebuild(); }
        }
    }

    public class UltraTabsCollection : IEnumerable
    {
        private readonly UltraTabControl owner;
        private readonly ArrayList list = new ArrayList();
        internal UltraTabsCollection(UltraTabControl owner) { this.owner = owner; }
        public int Count { get { return list.Count; } }
        public UltraTab this[int index] { get { return (UltraTab)list[index]; } }
        public UltraTab this[string key]
        {
            get
            {
                foreach (UltraTab t in list) if (string.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase)) return t;
                throw new ArgumentException("No tab '" + key + "'.");
            }
        }
        public bool Exists(string key) { foreach (UltraTab t in list) if (string.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase)) return true; return false; }
        public int IndexOf(UltraTab tab) { return list.IndexOf(tab); }
        public UltraTab Add(string key, string text) { UltraTab t = new UltraTab(key, text); Add(t); return t; }
        public UltraTab Add(string key) { return Add(key, key); }
        public void Add(UltraTab tab) { tab.Control = owner; list.Add(tab); owner.Rebuild(); }
        public void AddRange(UltraTab[] tabs) { foreach (UltraTab t in tabs) { t.Control = owner; list.Add(t); } owner.Rebuild(); }
        public void Remove(UltraTab tab) { list.Remove(tab); tab.Control = null; owner.Rebuild(); }
        public void RemoveAt(int index) { Remove(this[index]); }
        public void Clear() { list.Clear(); owner.Rebuild(); }
        public IEnumerator GetEnumerator() { return list.ToArray().GetEnumerator(); }
    }

    /// <summary>The tab control: a TabControl with one page per visible tab.</summary>
    public class UltraTabControl : Control, ISupportInitialize
    {
        private readonly TabControl host;
        private readonly UltraTabsCollection tabs;
        private UltraTab selected;
        private bool rebuilding, initializing;

        public event SelectedTabChangedEventHandler SelectedTabChanged;

        public UltraTabControl()
        {
            tabs = new UltraTabsCollection(this);
            host = new TabControl { Dock = DockStyle.Fill };
            host.SelectedIndexChanged += delegate { if (!rebuilding) Select(host.SelectedTab == null ? null : (UltraTab)host.SelectedTab.Tag); };
            Controls.Add(host);
        }

        public UltraTabsCollection Tabs { get { return tabs; } }
        /// <summary>
        /// Only stored here, and its controls are never put on any page. Infragistics shows the
        /// controls of the shared controls page on every tab.
        /// </summary>
        public UltraTabSharedControlsPage SharedControlsPage { get; set; }
        /// <summary>
        /// Only stored. No tab gets an image from this list, unlike Infragistics, which draws tab
        /// images from it.
        /// </summary>
        public ImageList ImageList { get; set; }

        [Browsable(false)]
        public UltraTab SelectedTab
        {
            get { return selected; }
            set { if (value != null && value.HostPage != null) host.SelectedTab = value.HostPage; else Select(value); }
        }
        [Browsable(false)]
        public UltraTab ActiveTab { get { return SelectedTab; } set { SelectedTab = value; } }

        private void Select(UltraTab tab)
        {
            if (tab == selected) return;
            UltraTab previous = selected;
            selected = tab;
            var h = SelectedTabChanged;
            if (h != null) h(this, new SelectedTabChangedEventArgs(previous, tab));
        }

        void ISupportInitialize.BeginInit() { initializing = true; }
        void ISupportInitialize.EndInit() { initializing = false; Rebuild(); }

        /// <summary>Lays the visible tabs out as pages, each showing its page control.</summary>
        internal void Rebuild()
        {
            if (initializing) return;
            rebuilding = true;
            try
            {
                host.TabPages.Clear();
                foreach (UltraTab t in tabs)
                {
                    t.HostPage = null;
                    if (!t.Visible) continue;
                    TabPage page = new TabPage(t.Text) { Tag = t };
                    UltraTabPageControl content = t.TabPage;
                    content.Dock = DockStyle.Fill;
                    page.Controls.Add(content);
                    t.HostPage = page;
                    host.TabPages.Add(page);
                }
            }
            finally { rebuilding = false; }
            if (selected == null || selected.HostPage == null)
                Select(host.SelectedTab == null ? null : (UltraTab)host.SelectedTab.Tag);
            else
                host.SelectedTab = selected.HostPage;
        }
    }
}
