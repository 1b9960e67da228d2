// Stand-in for Infragistics.Win.UltraWinToolbars: the toolbars manager shows its visible toolbars as ToolStrips
// and its popup menus as context menus; clicking a tool raises ToolClick with the tool.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolbars
{
    public enum DockedPosition { Top, Bottom, Left, Right, Floating }

    public class ToolClickEventArgs : EventArgs
    {
        public ToolClickEventArgs(ToolBase tool) { Tool = tool; }
        public ToolBase Tool { get; private set; }
    }
    public delegate void ToolClickEventHandler(object sender, ToolClickEventArgs e);
    public class ToolDropdownEventArgs : EventArgs
    {
        public ToolDropdownEventArgs(ToolBase tool) { Tool = tool; }
        public ToolBase Tool { get; private set; }
    }
    public delegate void ToolDropdownEventHandler(object sender, ToolDropdownEventArgs e);
    public class BeforeToolDropdownEventArgs : CancelEventArgs
    {
        public BeforeToolDropdownEventArgs(ToolBase tool, Control sourceControl) { Tool = tool; SourceControl = sourceControl; }
        public ToolBase Tool { get; private set; }
        public Control SourceControl { get; private set; }
    }
    public delegate void BeforeToolDropdownEventHandler(object sender, BeforeToolDropdownEventArgs e);

    /// <summary>Settings shared by every instance of a tool with the same key.</summary>
    public class SharedProps
    {
        private string caption;
        private bool enabled = true, visible = true;
        internal event EventHandler Changed;
        public string Caption { get { return caption; } set { caption = value; OnChanged(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; OnChanged(); } }
        public bool Visible { get { return visible; } set { visible = value; OnChanged(); } }
        /// <summary>
        /// Only stored. No tooltip is set on the menu or toolbar items, unlike Infragistics, which
        /// shows this text when the pointer rests on the tool.
        /// </summary>
        public string ToolTipText { get; set; }
        /// <summary>
        /// Only stored. Pressing the shortcut never raises ToolClick in this stub, unlike
        /// Infragistics, which runs the tool for its shortcut keys.
        /// </summary>
        public Shortcut Shortcut { get; set; }
        /// <summary>
        /// Only stored. No menu or toolbar item shows an image from it, unlike Infragistics, which
        /// draws the tool's small image from this appearance.
        /// </summary>
        public AppearanceBase AppearancesSmall { get; set; }
        private void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }
    }

    /// <summary>Settings of one instance of a tool (in one menu or toolbar).</summary>
    public class InstanceProps
    {
        public bool IsFirstInGroup { get; set; }
        public string Caption { get; set; }
        public bool Visible { get; set; } = true;
    }

    public abstract class ToolBase
    {
        private SharedProps sharedProps = new SharedProps();
        protected ToolBase(string key) { Key = key; InstanceProps = new InstanceProps(); }
        public string Key { get; private set; }
        public object Tag { get; set; }
        internal UltraToolbarsManager Manager;
        /// <summary>Shared with the manager's root tool of the same key.</summary>
        public SharedProps SharedProps
        {
            get
            {
                if (Manager != null && Manager.Tools.Exists(Key) && Manager.Tools[Key] != this) return Manager.Tools[Key].SharedProps;
                return sharedProps;
            }
        }
        public InstanceProps InstanceProps { get; private set; }
        public string Caption { get { return InstanceProps.Caption ?? SharedProps.Caption ?? Key; } }
        public bool EnabledResolved { get { return SharedProps.Enabled; } }
    }

    public class ButtonTool : ToolBase
    {
        public ButtonTool(string key) : base(key) { }
    }

    public class StateButtonTool : ButtonTool
    {
        public StateButtonTool(string key) : base(key) { }
        /// <summary>
        /// Clicking never toggles this in the stub, and items are built without a check mark.
        /// Infragistics flips a state button's Checked on each click and draws it pressed or
        /// checked.
        /// </summary>
        public bool Checked { get; set; }
    }

    public class PopupMenuTool : ToolBase
    {
        public PopupMenuTool(string key) : base(key) { Tools = new ToolsCollection(null); }
        public ToolsCollection Tools { get; private set; }
    }

    public class ToolsCollection : IEnumerable
    {
        private readonly UltraToolbarsManager manager;
        private readonly ArrayList list = new ArrayList();
        internal ToolsCollection(UltraToolbarsManager manager) { this.manager = manager; }
        public int Count { get { return list.Count; } }
        public ToolBase this[int index] { get { return (ToolBase)list[index]; } }
        public ToolBase this[string key]
        {
            get { foreach (ToolBase t in list) if (string.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase)) return t; throw new ArgumentException("No tool '" + key + "'."); }
        }
        public bool Exists(string key) { foreach (ToolBase t in list) if (string.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase)) return true; return false; }
        public void Add(ToolBase tool) { list.Add(tool); if (manager != null) manager.Adopt(tool); }
        public void AddRange(ToolBase[] tools) { foreach (ToolBase t in tools) Add(t); }
        public void AddTool(string key) { if (manager != null) Add(manager.Tools[key]); }
        public void Remove(ToolBase tool) { list.Remove(tool); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class UltraToolbar
    {
        private bool visible = true;
        public UltraToolbar(string key) { Key = key; Tools = new ToolsCollection(null); }
        public string Key { get; private set; }
        public string Text { get; set; }
        public ToolsCollection Tools { get; private set; }
        /// <summary>
        /// Both are only stored. Toolbars stack in list order within their dock area instead of
        /// being placed by row and column as in Infragistics.
        /// </summary>
        public int DockedColumn { get; set; }
        public int DockedRow { get; set; }
        public DockedPosition DockedPosition { get; set; }
        public bool Visible { get { return visible; } set { visible = value; if (Manager != null) Manager.ShowToolbars(); } }
        internal UltraToolbarsManager Manager;
    }

    public class UltraToolbarsCollection : IEnumerable
    {
        private readonly UltraToolbarsManager manager;
        private readonly ArrayList list = new ArrayList();
        internal UltraToolbarsCollection(UltraToolbarsManager manager) { this.manager = manager; }
        public int Count { get { return list.Count; } }
        public UltraToolbar this[int index] { get { return (UltraToolbar)list[index]; } }
        public UltraToolbar this[string key] { get { foreach (UltraToolbar t in list) if (t.Key == key) return t; throw new ArgumentException(key); } }
        public void AddRange(UltraToolbar[] toolbars) { foreach (UltraToolbar t in toolbars) { t.Manager = manager; list.Add(t); } manager.ShowToolbars(); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>An area of the form where docked toolbars are shown.</summary>
    public class UltraToolbarsDockArea : Panel
    {
        private DockedPosition position;
        private UltraToolbarsManager manager;
        public DockedPosition DockedPosition
        {
            get { return position; }
            set { position = value; Dock = value == DockedPosition.Top ? DockStyle.Top : value == DockedPosition.Bottom ? DockStyle.Bottom : value == DockedPosition.Left ? DockStyle.Left : DockStyle.Right; }
        }
        public UltraToolbarsManager ToolbarsManager { get { return manager; } set { manager = value; if (manager != null) manager.AddDockArea(this); } }

        // A dock area is as deep as the toolbars it holds, so an empty one takes no room.
        protected override void SetBoundsCore(int x, int y, int width, int height, BoundsSpecified specified)
        {
            bool side = Dock == DockStyle.Left || Dock == DockStyle.Right;
            int depth = 0;
            foreach (Control c in Controls) depth += side ? c.PreferredSize.Width : c.PreferredSize.Height;
            base.SetBoundsCore(x, y, side ? depth : width, side ? height : depth, specified);
        }
        protected override void OnControlAdded(ControlEventArgs e) { base.OnControlAdded(e); SetBoundsCore(Left, Top, Width, Height, BoundsSpecified.Size); }
        protected override void OnControlRemoved(ControlEventArgs e) { base.OnControlRemoved(e); SetBoundsCore(Left, Top, Width, Height, BoundsSpecified.Size); }
    }

    /// <summary>Keeps the tools, shows them in toolbars and context menus, and raises ToolClick.</summary>
    [ProvideProperty("ContextMenuUltra", typeof(Control))]
    public class UltraToolbarsManager : Component, IExtenderProvider, ISupportInitialize
    {
        private readonly ArrayList dockAreas = new ArrayList();
        private readonly Hashtable contextMenus = new Hashtable();

        public event ToolClickEventHandler ToolClick;
        public event BeforeToolDropdownEventHandler BeforeToolDropdown;
        public event ToolDropdownEventHandler AfterToolCloseup;

        public UltraToolbarsManager() { Tools = new ToolsCollection(this); Toolbars = new UltraToolbarsCollection(this); }
        public UltraToolbarsManager(IContainer container) : this() { if (container != null) container.Add(this); }

        public ToolsCollection Tools { get; private set; }
        public UltraToolbarsCollection Toolbars { get; private set; }
        /// <summary>
        /// Only stored. Toolbars appear only in dock areas whose ToolbarsManager is set to this
        /// manager, whereas Infragistics creates the dock areas inside this container itself.
        /// </summary>
        public Control DockWithinContainer { get; set; }
        /// <summary>
        /// Only stored. Menus always open in full at once here, with no delay before hidden items
        /// appear as in Infragistics.
        /// </summary>
        public int ShowFullMenusDelay { get; set; }
        /// <summary>
        /// Only stored. No tool gets an image from this list, unlike Infragistics, which draws the
        /// small tool images from it.
        /// </summary>
        public ImageList ImageListSmall { get; set; }

        bool IExtenderProvider.CanExtend(object extendee) { return extendee is Control; }
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { ShowToolbars(); }

        internal void Adopt(ToolBase tool)
        {
            tool.Manager = this;
            PopupMenuTool popup = tool as PopupMenuTool;
            if (popup != null) foreach (ToolBase t in popup.Tools) t.Manager = this;
        }

        internal void AddDockArea(UltraToolbarsDockArea area) { if (!dockAreas.Contains(area)) dockAreas.Add(area); ShowToolbars(); }

        public string GetContextMenuUltra(Control control) { return (string)contextMenus[control]; }

        /// <summary>Gives the control a context menu built from the popup menu tool with the key.</summary>
        public void SetContextMenuUltra(Control control, string popupMenuKey)
        {
            contextMenus[control] = popupMenuKey;
            if (string.IsNullOrEmpty(popupMenuKey)) { control.ContextMenuStrip = null; return; }
            ContextMenuStrip menu = new ContextMenuStrip();
            menu.Opening += delegate(object s, CancelEventArgs e)
            {
                PopupMenuTool popup = Tools.Exists(popupMenuKey) ? Tools[popupMenuKey] as PopupMenuTool : null;
                if (popup == null) { e.Cancel = true; return; }
                BeforeToolDropdownEventArgs args = new BeforeToolDropdownEventArgs(popup, control);
                var h = BeforeToolDropdown; if (h != null) h(this, args);
                if (args.Cancel) { e.Cancel = true; return; }
                Fill(menu.Items, popup.Tools);
                e.Cancel = menu.Items.Count == 0;
            };
            menu.Closed += delegate
            {
                var h = AfterToolCloseup;
                if (h != null && Tools.Exists(popupMenuKey)) h(this, new ToolDropdownEventArgs(Tools[popupMenuKey]));
            };
            control.ContextMenuStrip = menu;
        }

        /// <summary>Fills menu or toolbar items with the tools (captions, enabled state, groups from the shared settings).</summary>
        private void Fill(ToolStripItemCollection items, ToolsCollection tools)
        {
            items.Clear();
            foreach (ToolBase tool in tools)
            {
                tool.Manager = this;
                if (!tool.SharedProps.Visible || !tool.InstanceProps.Visible) continue;
                if (tool.InstanceProps.IsFirstInGroup && items.Count > 0) items.Add(new ToolStripSeparator());
                PopupMenuTool popup = tool as PopupMenuTool;
                ToolStripMenuItem item = new ToolStripMenuItem(tool.Caption) { Enabled = tool.SharedProps.Enabled, Tag = tool };
                if (popup != null) Fill(item.DropDownItems, popup.Tools);
                else { ToolBase t = tool; item.Click += delegate { RaiseToolClick(t); }; }
                items.Add(item);
            }
        }

        private void RaiseToolClick(ToolBase tool)
        {
            var h = ToolClick;
            if (h != null) h(this, new ToolClickEventArgs(Tools.Exists(tool.Key) ? Tools[tool.Key] : tool));
        }

        /// <summary>Shows each visible toolbar as a ToolStrip in the dock area of its position.</summary>
        internal void ShowToolbars()
        {
            foreach (UltraToolbarsDockArea area in dockAreas)
            {
                area.Controls.Clear();
                foreach (UltraToolbar bar in Toolbars)
                {
                    if (!bar.Visible || bar.DockedPosition != area.DockedPosition) continue;
                    ToolStrip strip = new ToolStrip { Dock = DockStyle.Top };
                    foreach (ToolBase tool in bar.Tools)
                    {
                        tool.Manager = this;
                        if (tool.InstanceProps.IsFirstInGroup && strip.Items.Count > 0) strip.Items.Add(new ToolStripSeparator());
                        ToolBase t = tool;
                        if (tool is PopupMenuTool)
                        {
                            ToolStripDropDownButton b = new ToolStripDropDownButton(tool.Caption) { Enabled = tool.SharedProps.Enabled };
                            Fill(b.DropDownItems, ((PopupMenuTool)tool).Tools);
                            strip.Items.Add(b);
                        }
                        else
                        {
                            ToolStripButton b = new ToolStripButton(tool.Caption) { Enabled = tool.SharedProps.Enabled };
                            b.Click += delegate { RaiseToolClick(t); };
                            strip.Items.Add(b);
                        }
                    }
                    area.Controls.Add(strip);
                    area.Height = strip.PreferredSize.Height;
                }
            }
        }
    }
}
