// Stand-in for DevExpress XtraBars.Docking: dock panels placed at a side of the form (auto-hidden ones start collapsed to a caption strip that opens on click).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraBars.Docking
{
    public enum DockingStyle { Float, Top, Bottom, Left, Right, Fill }
    public enum DockVisibility { Visible, Hidden, AutoHide }

    public class DockPanelOptions
    {
        public bool ShowCloseButton { get; set; } = true;
        /// <summary>
        /// FloatOnDblClick is never read in this stub, so double-clicking the caption does nothing.
        /// In DevExpress it floats the panel.
        /// </summary>
        public bool FloatOnDblClick { get; set; } = true;
    }

    public class ControlContainer : Panel
    {
        public ControlContainer() { Dock = DockStyle.Fill; }
    }

    /// <summary>A docked panel with a caption bar; AutoHide shows only the caption until it is clicked.</summary>
    public class DockPanel : Panel
    {
        readonly Label caption = new Label { Dock = DockStyle.Top, Height = 20, TextAlign = ContentAlignment.MiddleLeft, BackColor = SystemColors.ActiveCaption, ForeColor = SystemColors.ActiveCaptionText, Cursor = Cursors.Hand };
        readonly Button closeButton = new Button { Text = "\u00D7", Dock = DockStyle.Right, Width = 20, FlatStyle = FlatStyle.Flat, TabStop = false };
        DockingStyle dock = DockingStyle.Left;
        DockVisibility visibility = DockVisibility.Visible;
        bool expanded = true;
        Size originalSize = new Size(200, 200);
        public DockPanel()
        {
            caption.Controls.Add(closeButton);
            Controls.Add(caption);
            // Auto-hidden panels open and close here only when the caption is clicked, with no
            // sliding, and AutoHideSpeed is never read. In DevExpress an auto-hidden panel slides
            // out from its tab when the mouse rests on it.
            caption.Click += (s, e) => { if (visibility == DockVisibility.AutoHide) { expanded = !expanded; ApplySize(); } };
            closeButton.Click += (s, e) => Close();
        }
        public event DockPanelCancelEventHandler ClosingPanel;
        public event DockPanelEventHandler ClosedPanel;
        public event EventHandler VisibilityChanged;
        public DockPanelOptions Options { get; } = new DockPanelOptions();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DockManager DockManager { get; internal set; }
        public Guid ID { get; set; }
        public DockingStyle SavedDock { get; set; }
        public int SavedIndex { get; set; }
        public ControlContainer ControlContainer { get { foreach (Control c in Controls) if (c is ControlContainer) return (ControlContainer)c; return null; } }
        public Point FloatLocation { get; set; }
        public Size FloatSize { get; set; }
        public string Hint { get; set; }
        public Image Image { get; set; }
        public int Index { get; set; }
        public override string Text { get { return base.Text; } set { base.Text = value; caption.Text = value; } }
        public Size OriginalSize { get { return originalSize; } set { originalSize = value; ApplySize(); } }
        public new DockingStyle Dock
        {
            get { return dock; }
            set
            {
                dock = value;
                if (Parent is AutoHideContainer) { FitContainer((AutoHideContainer)Parent); return; }
                // Float maps to DockStyle.None, so a floating panel stays inside its parent
                // control, and FloatLocation and FloatSize are not applied. In DevExpress a
                // floating panel moves into its own float window.
                base.Dock = value == DockingStyle.Top ? DockStyle.Top : value == DockingStyle.Bottom ? DockStyle.Bottom : value == DockingStyle.Right ? DockStyle.Right : value == DockingStyle.Fill ? DockStyle.Fill : value == DockingStyle.Float ? DockStyle.None : DockStyle.Left;
                ApplySize();
            }
        }
        public DockVisibility Visibility
        {
            get { return visibility; }
            set
            {
                visibility = value; expanded = value != DockVisibility.AutoHide;
                base.Visible = value != DockVisibility.Hidden;
                if (Parent is AutoHideContainer) Parent.Visible = base.Visible;
                ApplySize();
                var h = VisibilityChanged; if (h != null) h(this, EventArgs.Empty);
            }
        }
        public void Show() { Visibility = DockVisibility.Visible; }
        public void Hide() { Visibility = DockVisibility.Hidden; }
        public void Close()
        {
            var a = new DockPanelCancelEventArgs(this);
            var h = ClosingPanel; if (h != null) h(this, a);
            if (a.Cancel) return;
            Hide();
            var c = ClosedPanel; if (c != null) c(this, new DockPanelEventArgs(this));
        }
        void ApplySize()
        {
            closeButton.Visible = Options.ShowCloseButton;
            bool vertical = dock == DockingStyle.Top || dock == DockingStyle.Bottom;
            int size = expanded ? (vertical ? originalSize.Height : originalSize.Width) : caption.Height;
            if (vertical) Height = size; else if (dock != DockingStyle.Fill) Width = expanded ? size : 24;
            if (Parent is AutoHideContainer) { if (vertical) Parent.Height = Height; else Parent.Width = Width; }
        }
        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            var ahc = Parent as AutoHideContainer;
            if (ahc != null) FitContainer(ahc);
        }
        void FitContainer(AutoHideContainer ahc)
        {
            base.Dock = DockStyle.Fill;
            ahc.Dock = dock == DockingStyle.Top ? DockStyle.Top : dock == DockingStyle.Left ? DockStyle.Left : dock == DockingStyle.Right ? DockStyle.Right : DockStyle.Bottom;
            ApplySize();
        }
        protected override void OnControlAdded(ControlEventArgs e) { base.OnControlAdded(e); if (e.Control is ControlContainer) e.Control.BringToFront(); }
    }

    public class DockPanelEventArgs : EventArgs { public DockPanelEventArgs(DockPanel panel) { Panel = panel; } public DockPanel Panel { get; private set; } }
    public class DockPanelCancelEventArgs : DockPanelEventArgs { public DockPanelCancelEventArgs(DockPanel panel) : base(panel) { } public bool Cancel { get; set; } }
    public delegate void DockPanelEventHandler(object sender, DockPanelEventArgs e);
    public delegate void DockPanelCancelEventHandler(object sender, DockPanelCancelEventArgs e);

    /// <summary>The strip at a side of the form that holds auto-hidden panels.</summary>
    public class AutoHideContainer : Panel
    {
        public AutoHideContainer() { }
        public DockStyle Position { get { return Dock; } set { Dock = value; } }
    }

    public class DockPanelCollection : IEnumerable
    {
        readonly List<DockPanel> list = new List<DockPanel>();
        public int Count { get { return list.Count; } }
        public DockPanel this[int index] { get { return list[index]; } }
        public DockPanel this[string name] { get { return list.Find(p => p.Name == name); } }
        internal void Add(DockPanel p) { if (!list.Contains(p)) list.Add(p); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class AutoHideContainerCollection : IEnumerable
    {
        readonly List<AutoHideContainer> list = new List<AutoHideContainer>();
        public int Count { get { return list.Count; } }
        public AutoHideContainer this[int index] { get { return list[index]; } }
        public void Add(AutoHideContainer c) { list.Add(c); }
        public void AddRange(AutoHideContainer[] items) { list.AddRange(items); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class DockManager : Component, ISupportInitialize
    {
        Control form;
        public DockManager() { }
        public DockManager(IContainer container) { if (container != null) container.Add(this); }
        public Control Form { get { return form; } set { form = value; } }
        public AutoHideContainerCollection AutoHideContainers { get; } = new AutoHideContainerCollection();
        public DockPanelCollection Panels { get { var c = new DockPanelCollection(); Collect(form, c); return c; } }
        public int AutoHideSpeed { get; set; }
        public BarAndDockingController Controller { get; set; }
        public List<string> TopZIndexControls { get; } = new List<string>();
        public object Images { get; set; }
        public DockingOptions DockingOptions { get; } = new DockingOptions();
        static void Collect(Control parent, DockPanelCollection c)
        {
            if (parent == null) return;
            foreach (Control ch in parent.Controls) { var p = ch as DockPanel; if (p != null) c.Add(p); if (ch is AutoHideContainer || ch is DockPanel) Collect(ch, c); }
        }
        public void BeginInit() { }
        public void EndInit() { foreach (DockPanel p in Panels) p.DockManager = this; }
        public DockSerializationOptions SerializationOptions { get; } = new DockSerializationOptions();
        // Layout saving keeps nothing; restoring leaves the designed layout.
        public void SaveLayoutToXml(string path) { }
        public void RestoreLayoutFromXml(string path) { }
        public void SaveLayoutToRegistry(string path) { }
        public void RestoreLayoutFromRegistry(string path) { }
        public void SaveLayoutToStream(System.IO.Stream stream) { }
        public void RestoreLayoutFromStream(System.IO.Stream stream) { }
    }
    public class DockSerializationOptions { public bool RestoreDockPanelsText { get; set; } = true; }
    public class DockingOptions
    {
        public bool ShowCloseButton { get; set; } = true;
        public bool FloatOnDblClick { get; set; } = true;
    }
}
