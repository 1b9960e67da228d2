// Stand-in for DevExpress XtraTabbedMdi: MDI children shown maximized with a strip of tabs (one button per child) in the MDI parent.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraTab;

namespace DevExpress.XtraTabbedMdi
{
    /// <summary>
    /// Tracks the MDI parent's children as pages. Attach docks a ToolStrip beside the MdiClient and
    /// hooks MdiChildActivate. Each activation adds any unseen child, maximizes it and rebuilds the
    /// strip through Sync. Closing a child drops its page, and Detach unhooks the handlers,
    /// un-maximizes children and clears the pages.
    /// </summary>
    public class XtraMdiTabPage
    {
        internal XtraMdiTabPage(Form child) { MdiChild = child; }
        public Form MdiChild { get; private set; }
        public string Text { get { return MdiChild.Text; } }
        public Image Image { get; set; }
        public bool ShowCloseButton { get; set; } = true;
    }
    public class MdiTabPageEventArgs : EventArgs
    {
        public MdiTabPageEventArgs(XtraMdiTabPage page) { Page = page; }
        public XtraMdiTabPage Page { get; private set; }
    }
    public delegate void MdiTabPageEventHandler(object sender, MdiTabPageEventArgs e);
    public class MdiTabPageCancelEventArgs : MdiTabPageEventArgs { public MdiTabPageCancelEventArgs(XtraMdiTabPage page) : base(page) { } public bool Cancel { get; set; } }

    public class XtraTabbedMdiManager : Component, ISupportInitialize
    {
        Form parent;
        ToolStrip strip;
        readonly List<XtraMdiTabPage> pages = new List<XtraMdiTabPage>();
        public XtraTabbedMdiManager() { }
        public XtraTabbedMdiManager(IContainer container) { if (container != null) container.Add(this); }
        public event MdiTabPageEventHandler PageAdded;
        public event MdiTabPageEventHandler PageRemoved;
        public event EventHandler SelectedPageChanged;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public XtraBars.BarAndDockingController Controller { get; set; }
        public object Images { get; set; }
        public IList<XtraMdiTabPage> Pages { get { return pages; } }
        public Form MdiParent
        {
            get { return parent; }
            set
            {
                if (parent == value) return;
                if (parent != null) Detach();
                parent = value;
                if (parent != null) Attach();
            }
        }
        void Attach()
        {
            strip = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, CanOverflow = true, TabStop = false, RenderMode = ToolStripRenderMode.System };
            parent.Controls.Add(strip);
            // docked just before the MDI client, so the strip sits under the form's bars
            foreach (Control c in parent.Controls) if (c is MdiClient) { parent.Controls.SetChildIndex(strip, parent.Controls.GetChildIndex(c) + 1); break; }
            parent.MdiChildActivate += OnChildActivate;
            foreach (var c in parent.MdiChildren) AddPage(c);
            Sync();
        }
        void Detach()
        {
            parent.MdiChildActivate -= OnChildActivate;
            if (strip != null) { parent.Controls.Remove(strip); strip.Dispose(); strip = null; }
            foreach (var p in pages) { p.MdiChild.FormClosed -= OnChildClosed; if (p.MdiChild.WindowState == FormWindowState.Maximized) p.MdiChild.WindowState = FormWindowState.Normal; }
            pages.Clear();
        }
        void OnChildActivate(object sender, EventArgs e)
        {
            var c = parent.ActiveMdiChild;
            if (c != null && pages.Find(p => p.MdiChild == c) == null) AddPage(c);
            if (c != null && c.WindowState != FormWindowState.Maximized) c.WindowState = FormWindowState.Maximized;
            Sync();
            var h = SelectedPageChanged; if (h != null) h(this, EventArgs.Empty);
        }
        void AddPage(Form c)
        {
            var page = new XtraMdiTabPage(c);
            pages.Add(page);
            c.FormClosed += OnChildClosed;
            c.TextChanged += (s, e) => Sync();
            var h = PageAdded; if (h != null) h(this, new MdiTabPageEventArgs(page));
        }
        void OnChildClosed(object sender, FormClosedEventArgs e)
        {
            var page = pages.Find(p => p.MdiChild == sender);
            if (page == null) return;
            pages.Remove(page);
            Sync();
            var h = PageRemoved; if (h != null) h(this, new MdiTabPageEventArgs(page));
        }
        /// <summary>Rebuilds the tab strip: one checked button per child, and a close button for the active one.</summary>
        void Sync()
        {
            if (strip == null) return;
            strip.Items.Clear();
            var active = parent.ActiveMdiChild;
            foreach (var p in pages)
            {
                var child = p.MdiChild;
                if (child.IsDisposed) continue;
                var b = new ToolStripButton(child.Text) { Checked = child == active, Image = p.Image, ToolTipText = child.Text };
                b.Click += (s, e) => child.Activate();
                strip.Items.Add(b);
            }
            // Every mode except InActiveTabPageHeaderAndOnMouseHover gives the same single close
            // button at the strip's right end. In DevExpress the mode chooses where close buttons
            // appear in the tab headers.
            if (active != null && ClosePageButtonShowMode != ClosePageButtonShowMode.InActiveTabPageHeaderAndOnMouseHover)
            {
                var close = new ToolStripButton("\u00D7") { Alignment = ToolStripItemAlignment.Right, ToolTipText = "Close" };
                close.Click += (s, e) => { var a = parent.ActiveMdiChild; if (a != null) a.Close(); };
                strip.Items.Add(close);
            }
            strip.Visible = pages.Count > 0;
        }
        public void BeginInit() { }
        public void EndInit() { }
        protected override void Dispose(bool disposing) { if (disposing && parent != null) Detach(); base.Dispose(disposing); }
    }
}
