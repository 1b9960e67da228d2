// Stand-in for DevExpress XtraBars: a bar manager whose bars show as a WinForms MenuStrip/ToolStrips (in the bar dock controls), bar items, popup menus.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    public enum BarItemLinkAlignment { Default, Left, Right }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    public enum BarLinkUserDefines { None = 0, Caption = 1, Glyph = 2, PaintStyle = 4, Width = 8, KeyTip = 16, UserWidth = 32 }
    public enum BarMdiMenuMergeStyle { Always, WhenChildActivated, OnlyWhenMaximized, Never }
    public enum BarButtonStyle { Default, DropDown, Check, CheckDropDown }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; private set; }
        public BarItemLink Link { get; private set; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class ListItemClickEventArgs : EventArgs
    {
        public ListItemClickEventArgs(BarItem item, int index) { Item = item; Index = index; }
        public BarItem Item { get; private set; }
        public int Index { get; private set; }
    }
    public delegate void ListItemClickEventHandler(object sender, ListItemClickEventArgs e);

    public class BarItemLink
    {
        internal BarItemLink(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; Visible = true; }
        public BarItem Item { get; private set; }
        public bool BeginGroup { get; set; }
        public bool Visible { get; set; }
        public int Width { get; set; }
        public string Caption { get { return Item.Caption; } }
        public bool Opened { get { return Item.OpenedStrip; } }
        /// <summary>
        /// Stored only: strips take the item's PaintStyle, so a per-link paint style has no effect
        /// here, unlike DevExpress.
        /// </summary>
        public BarItemPaintStyle PaintStyle { get; set; }
    }

    public class BarItemLinkCollection : IEnumerable
    {
        readonly List<BarItemLink> list = new List<BarItemLink>();
        internal event EventHandler Changed;
        public int Count { get { return list.Count; } }
        public BarItemLink this[int index] { get { return list[index]; } }
        public BarItemLink Add(BarItem item) { return Add(item, false); }
        public BarItemLink Add(BarItem item, bool beginGroup) { var l = new BarItemLink(item, beginGroup); list.Add(l); Fire(); return l; }
        public BarItemLink Insert(int index, BarItem item) { var l = new BarItemLink(item, false); list.Insert(index, l); Fire(); return l; }
        public void Remove(BarItemLink link) { list.Remove(link); Fire(); }
        public void Remove(BarItem item) { list.RemoveAll(l => l.Item == item); Fire(); }
        public void Clear() { list.Clear(); Fire(); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
        void Fire() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }
    }

    public class LinkPersistInfo
    {
        public LinkPersistInfo() { }
        public LinkPersistInfo(BarItem item) { Item = item; }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        /// <summary>
        /// The caption and mostRecentlyUsed arguments are dropped, so a link caption given through
        /// UserDefine Caption shows the item's caption instead, unlike DevExpress.
        /// </summary>
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string caption, bool beginGroup, bool visible, bool mostRecentlyUsed, int width)
        { UserDefine = userDefine; Item = item; BeginGroup = beginGroup; Visible = visible; Width = width; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, bool beginGroup, BarItemPaintStyle paintStyle)
        { UserDefine = userDefine; Item = item; BeginGroup = beginGroup; PaintStyle = paintStyle; }
        public BarItem Item { get; set; }
        public bool BeginGroup { get; set; }
        public bool Visible { get; set; } = true;
        public int Width { get; set; }
        public BarLinkUserDefines UserDefine { get; set; }
        public BarItemPaintStyle PaintStyle { get; set; }
    }

    public class LinksInfo : IEnumerable
    {
        readonly BarItemLinkCollection links;
        internal LinksInfo(BarItemLinkCollection links) { this.links = links; }
        public void AddRange(LinkPersistInfo[] infos)
        {
            foreach (var i in infos) { if (i == null || i.Item == null) continue; var l = links.Add(i.Item, i.BeginGroup); l.Visible = i.Visible; l.Width = i.Width; l.PaintStyle = i.PaintStyle; }
        }
        public void Add(LinkPersistInfo info) { AddRange(new[] { info }); }
        public IEnumerator GetEnumerator() { return links.GetEnumerator(); }
    }

    /// <summary>An item of a bar or menu; each link of it becomes a ToolStripItem, kept in step with Caption, Enabled, Visibility and Glyph.</summary>
    [DesignTimeVisible(false), ToolboxItem(false)]
    public class BarItem : Component
    {
        string caption = "", hint;
        bool enabled = true;
        BarItemVisibility visibility;
        Image glyph, largeGlyph;
        int imageIndex = -1;
        internal readonly List<ToolStripItem> strips = new List<ToolStripItem>();
        public BarItem() { Appearance = new AppearanceObject(); }
        public event ItemClickEventHandler ItemClick;
        public event ItemClickEventHandler ItemDoubleClick;
        public event ItemClickEventHandler ItemPress;
        public BarManager Manager { get; set; }
        public int Id { get; set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public string Caption { get { return caption; } set { caption = value ?? ""; Refresh(); } }
        public string Hint { get { return hint; } set { hint = value; Refresh(); } }
        public string Description { get; set; }
        public bool Enabled { get { return enabled; } set { enabled = value; Refresh(); } }
        public BarItemVisibility Visibility { get { return visibility; } set { visibility = value; Refresh(); } }
        public Image Glyph { get { return glyph; } set { glyph = value; Refresh(); } }
        public int ImageIndex { get { return imageIndex; } set { imageIndex = value; Refresh(); } }
        /// <summary>
        /// ImageIndexDisabled and LargeImageIndex are stored only; strips use Glyph or ImageIndex
        /// from Manager.Images, and large images are never shown, unlike DevExpress.
        /// </summary>
        public int ImageIndexDisabled { get; set; }
        public int LargeImageIndex { get; set; }
        public BarItemPaintStyle PaintStyle { get; set; }
        public AppearanceObject Appearance { get; private set; }
        public SuperToolTip SuperTip { get; set; }
        public BarItemLinkAlignment Alignment { get; set; }
        public int Width { get; set; }
        public int GroupIndex { get; set; }
        public bool CausesValidation { get; set; }
        public string AccessibleName { get; set; }
        public string AccessibleDescription { get; set; }
        /// <summary>
        /// Always a new empty collection, unlike DevExpress, where Links lists the item's links in
        /// bars and menus.
        /// </summary>
        public BarItemLinkCollection Links { get { return new BarItemLinkCollection(); } }
        internal bool OpenedStrip { get { foreach (var s in strips) { var d = s as ToolStripDropDownItem; if (d != null && d.DropDown.Visible) return true; } return false; } }

        public virtual void PerformClick() { PerformClick(null); }
        internal void PerformClick(BarItemLink link)
        {
            if (!enabled) return;
            var a = new ItemClickEventArgs(this, link);
            if (Manager != null) Manager.PressedLink = link;
            OnClick(a);
            var p = ItemPress; if (p != null) p(Manager ?? (object)this, a);
            var h = ItemClick; if (h != null) h(Manager ?? (object)this, a);
            if (Manager != null) Manager.RaiseItemClick(a);
        }
        protected virtual void OnClick(ItemClickEventArgs e) { }
        internal Image GetGlyph()
        {
            if (glyph != null) return glyph;
            return Manager != null ? ImageCollection.GetImage(Manager.Images, imageIndex) : null;
        }
        /// <summary>Makes the ToolStripItem for one link of this item, for a drop-down menu or a toolbar.</summary>
        internal virtual ToolStripItem CreateStripItem(BarItemLink link, bool inMenu)
        {
            ToolStripItem t = inMenu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripButton();
            t.Click += (s, e) => PerformClick(link);
            // Nothing here raises ItemDoubleClick, on the item or on the manager, while DevExpress
            // raises it when a link is double-clicked.
            t.DoubleClickEnabled = true;
            return t;
        }
        internal ToolStripItem MakeStripItem(BarItemLink link, bool inMenu)
        {
            var t = CreateStripItem(link, inMenu);
            t.Tag = this;
            strips.Add(t);
            t.Disposed += (s, e) => strips.Remove(t);
            if (Alignment == BarItemLinkAlignment.Right) t.Alignment = ToolStripItemAlignment.Right;
            UpdateStrip(t);
            return t;
        }
        internal virtual void UpdateStrip(ToolStripItem t)
        {
            if (!(t is ToolStripControlHost)) t.Text = caption;
            // A SuperTip shows as the texts of its items joined by line breaks in a plain
            // ToolStrip tooltip, without the DevExpress layout, title formatting or images.
            t.ToolTipText = hint ?? (SuperTip != null ? SuperTip.ToString() : null);
            t.Enabled = enabled;
            t.Visible = visibility != BarItemVisibility.Never && visibility != BarItemVisibility.OnlyInCustomizing;
            var g = GetGlyph();
            if (!(t is ToolStripControlHost)) t.Image = g;
            if (t is ToolStripButton || t is ToolStripDropDownButton || t is ToolStripSplitButton)
                t.DisplayStyle = g == null || PaintStyle == BarItemPaintStyle.CaptionGlyph || PaintStyle == BarItemPaintStyle.Caption ? (g == null ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.ImageAndText) : ToolStripItemDisplayStyle.Image;
        }
        public void Refresh() { foreach (var t in strips.ToArray()) UpdateStrip(t); }
        public void Reset() { }
        protected override void Dispose(bool disposing) { if (disposing) foreach (var t in strips.ToArray()) t.Dispose(); base.Dispose(disposing); }
    }

    public class BarShortcut
    {
        public BarShortcut(Keys key) { Key = key; }
        public BarShortcut(Shortcut shortcut) { Key = (Keys)shortcut; }
        public Keys Key { get; private set; }
        public static readonly BarShortcut Empty = new BarShortcut(Keys.None);
    }

    public class BarButtonItem : BarItem
    {
        bool down;
        public BarButtonItem() { }
        public BarButtonItem(BarManager manager, string caption) { Caption = caption; if (manager != null) manager.Items.Add(this); }
        public BarButtonItem(BarManager manager, string caption, int imageIndex) : this(manager, caption) { ImageIndex = imageIndex; }
        public BarButtonStyle ButtonStyle { get; set; }
        public object DropDownControl { get; set; }
        public bool ActAsDropDown { get; set; }
        public bool AllowAllUp { get; set; }
        public event EventHandler DownChanged;
        public bool Down
        {
            get { return down; }
            set { if (down == value) return; down = value; Refresh(); var h = DownChanged; if (h != null) h(this, EventArgs.Empty); }
        }
        protected override void OnClick(ItemClickEventArgs e)
        {
            if (ButtonStyle == BarButtonStyle.Check || ButtonStyle == BarButtonStyle.CheckDropDown)
            {
                if (GroupIndex > 0 && Manager != null)
                {
                    if (!down || AllowAllUp) Down = !down || !AllowAllUp;
                    if (down) foreach (BarItem i in Manager.Items) { var b = i as BarButtonItem; if (b != null && b != this && b.GroupIndex == GroupIndex) b.Down = false; }
                }
                else Down = !down;
            }
        }
        internal override ToolStripItem CreateStripItem(BarItemLink link, bool inMenu)
        {
            var popup = DropDownControl as PopupMenu;
            // Only a PopupMenu drop-down on a toolbar with DropDown style gets a split button; in
            // a menu, with CheckDropDown style or with another DropDownControl, the item has no
            // drop-down part, unlike DevExpress.
            if (popup != null && !inMenu && ButtonStyle == BarButtonStyle.DropDown)
            {
                var b = new ToolStripSplitButton();
                b.ButtonClick += (s, e) => { if (ActAsDropDown) b.ShowDropDown(); else PerformClick(link); };
                b.DropDownOpening += (s, e) => popup.FillStrip(b.DropDownItems);
                b.DropDownItems.Add(new ToolStripSeparator());
                return b;
            }
            return base.CreateStripItem(link, inMenu);
        }
        internal override void UpdateStrip(ToolStripItem t)
        {
            base.UpdateStrip(t);
            var b = t as ToolStripButton; if (b != null) b.Checked = down;
            var m = t as ToolStripMenuItem; if (m != null) m.Checked = down;
        }
    }

    public class BarCheckItem : BarItem
    {
        bool isChecked;
        public BarCheckItem() { }
        public BarCheckItem(BarManager manager, bool check) { isChecked = check; if (manager != null) manager.Items.Add(this); }
        public event ItemClickEventHandler CheckedChanged;
        public CheckBoxVisibility CheckBoxVisibility { get; set; }
        public bool Checked
        {
            get { return isChecked; }
            set { if (isChecked == value) return; isChecked = value; Refresh(); var h = CheckedChanged; if (h != null) h(Manager ?? (object)this, new ItemClickEventArgs(this, null)); }
        }
        protected override void OnClick(ItemClickEventArgs e)
        {
            if (GroupIndex > 0 && Manager != null)
            {
                Checked = true;
                foreach (BarItem i in Manager.Items) { var c = i as BarCheckItem; if (c != null && c != this && c.GroupIndex == GroupIndex) c.Checked = false; }
            }
            else Checked = !isChecked;
        }
        internal override void UpdateStrip(ToolStripItem t)
        {
            base.UpdateStrip(t);
            var b = t as ToolStripButton; if (b != null) b.Checked = isChecked;
            var m = t as ToolStripMenuItem; if (m != null) m.Checked = isChecked;
        }
    }
    public enum CheckBoxVisibility { None, BeforeText, AfterText }

    public class BarStaticItem : BarItem
    {
        /// <summary>
        /// AutoSize and TextAlignment are stored only, so the label keeps its own size and
        /// alignment, unlike DevExpress.
        /// </summary>
        public bool AutoSize { get; set; }
        public StringAlignment TextAlignment { get; set; }
        internal override ToolStripItem CreateStripItem(BarItemLink link, bool inMenu)
        {
            var l = new ToolStripLabel();
            l.Click += (s, e) => PerformClick(link);
            return l;
        }
    }

    public class BarHeaderItem : BarStaticItem { }

    /// <summary>Shows its links as a sub-menu (in a menu) or a drop-down button (in a toolbar); the links are built when it opens.</summary>
    public class BarLinkContainerItem : BarItem
    {
        public BarLinkContainerItem() { ItemLinks = new BarItemLinkCollection(); LinksPersistInfo = new LinksInfo(ItemLinks); }
        public BarItemLinkCollection ItemLinks { get; private set; }
        public LinksInfo LinksPersistInfo { get; private set; }
        public event EventHandler Popup;
        public event EventHandler GetItemData;
        public event EventHandler CloseUp;
        public BarItemLink AddItem(BarItem item) { return ItemLinks.Add(item); }
        public void AddItems(BarItem[] items) { foreach (var i in items) ItemLinks.Add(i); }
        public void ClearLinks() { ItemLinks.Clear(); }
        internal override ToolStripItem CreateStripItem(BarItemLink link, bool inMenu)
        {
            // Gives a sub-menu or a drop-down button, while DevExpress shows a
            // BarLinkContainerItem's links in place among the surrounding links and keeps
            // sub-menus for BarSubItem.
            ToolStripDropDownItem t = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
            t.DropDownItems.Add(new ToolStripSeparator());
            t.DropDownOpening += (s, e) =>
            {
                var g = GetItemData; if (g != null) g(this, EventArgs.Empty);
                var p = Popup; if (p != null) p(this, EventArgs.Empty);
                FillDropDown(t.DropDownItems);
            };
            t.DropDownClosed += (s, e) => { var c = CloseUp; if (c != null) c(this, EventArgs.Empty); };
            return t;
        }
        internal virtual void FillDropDown(ToolStripItemCollection target) { BarManager.FillStrip(target, ItemLinks, true); }
    }

    public class BarSubItem : BarLinkContainerItem
    {
        public BarSubItem() { }
        public BarSubItem(BarManager manager, string caption) { Caption = caption; if (manager != null) manager.Items.Add(this); }
        public BarMenuAppearance MenuAppearance { get; } = new BarMenuAppearance();
        public string MenuCaption { get; set; }
    }
    public class BarMenuAppearance
    {
        public AppearanceObject MenuCaption { get; } = new AppearanceObject();
    }

    /// <summary>Lists the MDI children of the manager's form; a click activates one.</summary>
    public class BarMdiChildrenListItem : BarLinkContainerItem
    {
        internal override void FillDropDown(ToolStripItemCollection target)
        {
            target.Clear();
            var form = Manager != null ? Manager.Form as Form : null;
            if (form == null || !form.IsMdiContainer) { target.Add(new ToolStripMenuItem("") { Enabled = false }); return; }
            int n = 1;
            foreach (var c in form.MdiChildren)
            {
                var mi = new ToolStripMenuItem((n <= 9 ? "&" + n + " " : "") + c.Text) { Checked = c == form.ActiveMdiChild };
                mi.Click += (s, e) => { if (c.WindowState == FormWindowState.Minimized) c.WindowState = FormWindowState.Normal; c.Activate(); };
                target.Add(mi); n++;
            }
            if (target.Count == 0) target.Add(new ToolStripMenuItem("") { Enabled = false, Visible = false });
        }
    }

    /// <summary>Lists the manager's bars; a click shows or hides one.</summary>
    public class BarToolbarsListItem : BarLinkContainerItem
    {
        internal override void FillDropDown(ToolStripItemCollection target)
        {
            target.Clear();
            if (Manager == null) return;
            foreach (Bar bar in Manager.Bars)
            {
                if (bar == Manager.MainMenu) continue;
                var mi = new ToolStripMenuItem(bar.Text ?? bar.BarName) { Checked = bar.Visible };
                mi.Click += (s, e) => bar.Visible = !bar.Visible;
                target.Add(mi);
            }
        }
    }

    /// <summary>A sub-menu of plain strings; a click sets ItemIndex and raises ListItemClick.</summary>
    public class BarListItem : BarLinkContainerItem
    {
        public BarListItem() { Strings = new List<string>(); ItemIndex = -1; }
        public List<string> Strings { get; private set; }
        public int ItemIndex { get; set; }
        public bool ShowChecks { get; set; }
        public bool ShowNumbers { get; set; }
        public event ListItemClickEventHandler ListItemClick;
        internal override void FillDropDown(ToolStripItemCollection target)
        {
            target.Clear();
            for (int i = 0; i < Strings.Count; i++)
            {
                int idx = i;
                var mi = new ToolStripMenuItem((ShowNumbers ? (i + 1) + " " : "") + Strings[i]) { Checked = ShowChecks && i == ItemIndex };
                mi.Click += (s, e) => { ItemIndex = idx; var h = ListItemClick; if (h != null) h(this, new ListItemClickEventArgs(this, idx)); };
                target.Add(mi);
            }
        }
    }

    /// <summary>Holds an editor made from its repository item (Edit) in the bar; EditValue goes both ways.</summary>
    public class BarEditItem : BarItem
    {
        object editValue;
        RepositoryItem edit;
        public event EventHandler EditValueChanged;
        public event EventHandler ShowingEditor;
        public event EventHandler HiddenEditor;
        public RepositoryItem Edit { get { return edit; } set { edit = value; } }
        public object EditValue
        {
            get { return editValue; }
            set
            {
                if (Equals(editValue, value)) return;
                editValue = value;
                foreach (var t in strips) { var h = t as ToolStripControlHost; var be = h != null ? h.Control as BaseEdit : null; if (be != null && !Equals(be.EditValue, value)) be.EditValue = value; }
                var e = EditValueChanged; if (e != null) e(this, EventArgs.Empty);
            }
        }
        internal override ToolStripItem CreateStripItem(BarItemLink link, bool inMenu)
        {
            Control c;
            if (edit != null)
            {
                var be = edit.CreateEditor();
                be.EditValue = editValue;
                be.EditValueChanged += (s, e) => EditValue = be.EditValue;
                be.Enter += (s, e) => { var h = ShowingEditor; if (h != null) h(this, EventArgs.Empty); };
                be.Leave += (s, e) => { var h = HiddenEditor; if (h != null) h(this, EventArgs.Empty); };
                c = be;
            }
            else c = new TextBox();
            int w = link != null && link.Width > 0 ? link.Width : Width > 0 ? Width : 120;
            c.Size = new Size(w, 21);
            var host = new ToolStripControlHost(c) { AutoSize = false, Size = new Size(w, 22) };
            if (!string.IsNullOrEmpty(Caption)) host.ToolTipText = Caption;
            return host;
        }
    }

    public class BarOptions
    {
        public bool AllowQuickCustomization { get; set; } = true;
        public bool MultiLine { get; set; }
        public bool UseWholeRow { get; set; }
        public bool DisableCustomization { get; set; }
        public bool AllowDelete { get; set; }
    }

    /// <summary>One bar: shown as a MenuStrip when it is the manager's main menu, a StatusStrip for the status bar, otherwise a ToolStrip.</summary>
    [DesignTimeVisible(false), ToolboxItem(false)]
    public class Bar : Component
    {
        bool visible = true;
        internal ToolStrip strip;
        public Bar() { ItemLinks = new BarItemLinkCollection(); LinksPersistInfo = new LinksInfo(ItemLinks); OptionsBar = new BarOptions(); Appearance = new AppearanceObject(); ItemLinks.Changed += (s, e) => { if (Manager != null) Manager.RebuildBar(this); }; }
        public Bar(BarManager manager) : this() { if (manager != null) manager.Bars.Add(this); }
        public Bar(BarManager manager, string name) : this(manager) { BarName = name; Text = name; }
        public BarManager Manager { get; internal set; }
        public string BarName { get; set; }
        public string Text { get; set; }
        public BarDockStyle DockStyle { get; set; } = BarDockStyle.Top;
        public int DockRow { get; set; }
        public int DockCol { get; set; }
        public Point FloatLocation { get; set; }
        public Size FloatSize { get; set; }
        public int Offset { get; set; }
        public int BarItemHorzIndent { get; set; }
        public int BarItemVertIndent { get; set; }
        public BarOptions OptionsBar { get; private set; }
        public AppearanceObject Appearance { get; private set; }
        public BarItemLinkCollection ItemLinks { get; private set; }
        public LinksInfo LinksPersistInfo { get; private set; }
        public bool AllowLinkLighting { get; set; }
        public bool Visible
        {
            get { return visible; }
            set { visible = value; if (strip != null) { strip.Visible = value; if (Manager != null) Manager.LayoutDocks(); } }
        }
        public BarItemLink AddItem(BarItem item) { return ItemLinks.Add(item); }
        public void AddItems(BarItem[] items) { foreach (var i in items) ItemLinks.Add(i); }
        public void ClearLinks() { ItemLinks.Clear(); }
    }

    public class BarsCollection : IEnumerable
    {
        readonly BarManager manager;
        readonly List<Bar> list = new List<Bar>();
        internal BarsCollection(BarManager m) { manager = m; }
        public int Count { get { return list.Count; } }
        public Bar this[int index] { get { return list[index]; } }
        public Bar this[string name] { get { return list.Find(b => b.BarName == name); } }
        public void Add(Bar bar) { if (list.Contains(bar)) return; bar.Manager = manager; list.Add(bar); manager.Rebuild(); }
        public void AddRange(Bar[] bars) { foreach (var b in bars) { if (list.Contains(b)) continue; b.Manager = manager; list.Add(b); } manager.Rebuild(); }
        public void Remove(Bar bar) { list.Remove(bar); manager.Rebuild(); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class BarItems : IEnumerable
    {
        readonly BarManager manager;
        readonly List<BarItem> list = new List<BarItem>();
        internal BarItems(BarManager m) { manager = m; }
        public int Count { get { return list.Count; } }
        public BarItem this[int index] { get { return list[index]; } }
        public BarItem this[string name] { get { return list.Find(i => i.Name == name); } }
        public void Add(BarItem item) { if (!list.Contains(item)) { item.Manager = manager; list.Add(item); } }
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(BarItem item) { list.Remove(item); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class BarDockControls : IEnumerable
    {
        readonly BarManager manager;
        readonly List<BarDockControl> list = new List<BarDockControl>();
        internal BarDockControls(BarManager m) { manager = m; }
        public int Count { get { return list.Count; } }
        public BarDockControl this[int index] { get { return list[index]; } }
        public BarDockControl this[BarDockStyle style] { get { return list.Find(d => d.DockStyle == style); } }
        public void Add(BarDockControl c)
        {
            if (list.Contains(c)) return;
            c.Manager = manager;
            if (c.DockStyle == BarDockStyle.None) c.DockStyle = new[] { BarDockStyle.Top, BarDockStyle.Bottom, BarDockStyle.Left, BarDockStyle.Right }[Math.Min(list.Count, 3)];
            list.Add(c);
        }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>The strip area at one side of the form; it holds the ToolStrips of the bars docked there.</summary>
    [ToolboxItem(false)]
    public class BarDockControl : Panel
    {
        BarDockStyle dockStyle;
        public BarDockControl() { TabStop = false; }
        public BarDockControl(BarManager manager, BarDockStyle style) : this() { DockStyle = style; if (manager != null) manager.DockControls.Add(this); }
        public BarManager Manager { get; internal set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public BarDockStyle DockStyle
        {
            get { return dockStyle; }
            set
            {
                dockStyle = value;
                switch (value)
                {
                    case BarDockStyle.Top: Dock = System.Windows.Forms.DockStyle.Top; break;
                    case BarDockStyle.Bottom: Dock = System.Windows.Forms.DockStyle.Bottom; break;
                    case BarDockStyle.Left: Dock = System.Windows.Forms.DockStyle.Left; break;
                    case BarDockStyle.Right: Dock = System.Windows.Forms.DockStyle.Right; break;
                }
            }
        }
        internal void FitToStrips()
        {
            int size = 0;
            foreach (Control c in Controls)
            {
                var bar = c.Tag as Bar;
                if (bar != null ? !bar.Visible : !c.Visible) continue;
                var pref = c.PreferredSize;
                size += dockStyle == BarDockStyle.Left || dockStyle == BarDockStyle.Right ? Math.Max(c.Width, pref.Width) : Math.Max(c.Height, pref.Height);
            }
            if (dockStyle == BarDockStyle.Left || dockStyle == BarDockStyle.Right) Width = size; else Height = size;
        }
    }

    public class BarAndDockingController : Component, ISupportInitialize
    {
        public BarAndDockingController() { }
        public BarAndDockingController(IContainer container) { if (container != null) container.Add(this); }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public BarPropertiesBar PropertiesBar { get; } = new BarPropertiesBar();
        public string PaintStyleName { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
    /// <summary>Bar settings of a controller; designers also reach them through a cast to Bar.</summary>
    public class BarPropertiesBar : Bar
    {
    }
    public class BarManager : Component, ISupportInitialize
    {
        Control form;
        Bar mainMenu, statusBar;
        int initCount;
        public BarManager() { Bars = new BarsCollection(this); Items = new BarItems(this); DockControls = new BarDockControls(this); RepositoryItems = new RepositoryItemCollection(); }
        public BarManager(IContainer container) : this() { if (container != null) container.Add(this); }
        public event ItemClickEventHandler ItemClick;
        public event ItemClickEventHandler ItemPress;
        public event ItemClickEventHandler ItemDoubleClick;
        public BarsCollection Bars { get; private set; }
        public BarItems Items { get; private set; }
        public BarDockControls DockControls { get; private set; }
        public RepositoryItemCollection RepositoryItems { get; private set; }
        public object Images { get; set; }
        public object LargeImages { get; set; }
        public int MaxItemId { get; set; }
        public BarAndDockingController Controller { get; set; }
        public Docking.DockManager DockManager { get; set; }
        public BarMdiMenuMergeStyle MdiMenuMergeStyle { get; set; }
        public bool ShowFullMenus { get; set; }
        public string LayoutVersion { get; set; }
        public bool AllowCustomization { get; set; }
        public bool AllowQuickCustomization { get; set; }
        public bool AllowMoveBarOnToolbar { get; set; }
        public bool ShowCloseButton { get; set; }
        public ToolTipController ToolTipController { get; set; }
        public BarItemLink PressedLink { get; internal set; }
        public Control Form { get { return form; } set { form = value; Rebuild(); } }
        public Bar MainMenu { get { return mainMenu; } set { mainMenu = value; Rebuild(); } }
        public Bar StatusBar { get { return statusBar; } set { statusBar = value; Rebuild(); } }
        public bool IsLoading { get { return initCount > 0; } }

        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; Rebuild(); }
        public void BeginUpdate() { initCount++; }
        public void EndUpdate() { EndInit(); }
        public void ForceInitialize() { Rebuild(); }

        internal void RaiseItemClick(ItemClickEventArgs e)
        {
            var p = ItemPress; if (p != null) p(this, e);
            var h = ItemClick; if (h != null) h(this, e);
        }

        internal static void FillStrip(ToolStripItemCollection target, BarItemLinkCollection links, bool inMenu)
        {
            target.Clear();
            foreach (BarItemLink l in links)
            {
                if (!l.Visible || l.Item == null) continue;
                if (l.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                target.Add(l.Item.MakeStripItem(l, inMenu));
            }
        }

        /// <summary>Builds (again) every bar's strip inside the dock controls of the form.</summary>
        internal void Rebuild()
        {
            if (initCount > 0 || form == null) return;
            foreach (Bar b in Bars) RebuildBar(b);
        }
        internal void RebuildBar(Bar bar)
        {
            if (initCount > 0 || form == null) return;
            bool isMenu = bar == mainMenu, isStatus = bar == statusBar;
            var strip = bar.strip;
            if (strip == null || (isMenu != strip is MenuStrip) || (isStatus != strip is StatusStrip))
            {
                if (strip != null) strip.Dispose();
                strip = isMenu ? new MenuStrip() : isStatus ? new StatusStrip() : new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
                strip.Dock = bar.DockStyle == BarDockStyle.Left ? DockStyle.Left : bar.DockStyle == BarDockStyle.Right ? DockStyle.Right : bar.DockStyle == BarDockStyle.Bottom ? DockStyle.Bottom : DockStyle.Top;
                strip.TabStop = false;
                var f = form as Form;
                if (isMenu && f != null && f.MainMenuStrip == null) f.MainMenuStrip = (MenuStrip)strip;
                // Only Never is told apart here: WhenChildActivated and OnlyWhenMaximized get the
                // same AllowMerge as Always, while DevExpress merges at different times in each
                // mode.
                if (isMenu) strip.AllowMerge = MdiMenuMergeStyle != BarMdiMenuMergeStyle.Never;
                bar.strip = strip;
                strip.Tag = bar;
                strip.Visible = bar.Visible;
                strip.SizeChanged += (s, e) => LayoutDocks();
            }
            strip.SuspendLayout();
            foreach (ToolStripItem old in new List<ToolStripItem>(Cast(strip.Items))) old.Dispose();
            FillStrip(strip.Items, bar.ItemLinks, isMenu);
            strip.ResumeLayout();
            PlaceStrip(bar, strip);
        }
        static IEnumerable<ToolStripItem> Cast(ToolStripItemCollection c) { foreach (ToolStripItem i in c) yield return i; }
        void PlaceStrip(Bar bar, ToolStrip strip)
        {
            // Bars with DockStyle None or Standalone go to the top dock control, or to the form if
            // there is none; DevExpress floats a None bar at FloatLocation and puts a Standalone
            // bar in a StandaloneBarDockControl.
            var host = DockControls[bar.DockStyle == BarDockStyle.Standalone || bar.DockStyle == BarDockStyle.None ? BarDockStyle.Top : bar.DockStyle];
            Control parent = (Control)host ?? form;
            if (strip.Parent != parent)
            {
                parent.Controls.Add(strip);
            }
            // strips of a dock control stack by DockRow: the lower row index sits nearer the form's edge
            var bars = new List<Bar>();
            foreach (Bar b in Bars) if (b.strip != null && b.strip.Parent == parent) bars.Add(b);
            bars.Sort((a, b) => a.DockRow != b.DockRow ? a.DockRow.CompareTo(b.DockRow) : a.DockCol.CompareTo(b.DockCol));
            // Each strip fills its own row, so bars that share a DockRow are stacked rather than
            // laid side by side as in DevExpress; DockCol only sets their order, and Offset is
            // ignored.
            for (int i = 0; i < bars.Count; i++) parent.Controls.SetChildIndex(bars[i].strip, bars.Count - 1 - i);
            LayoutDocks();
        }
        internal void LayoutDocks() { foreach (BarDockControl d in DockControls) d.FitToStrips(); }

        public void SetPopupContextMenu(Control control, PopupMenu menu)
        {
            if (control == null) return;
            if (menu == null) { control.ContextMenuStrip = null; return; }
            var cms = new ContextMenuStrip();
            cms.Items.Add(new ToolStripSeparator());
            cms.Opening += (s, e) => { menu.RaiseBeforePopup(e); if (!e.Cancel) menu.FillStrip(cms.Items); };
            control.ContextMenuStrip = cms;
        }

        // Layout saving keeps nothing; restoring leaves the designed layout.
        public void SaveLayoutToXml(string path) { }
        public void RestoreLayoutFromXml(string path) { }
        public void SaveLayoutToStream(System.IO.Stream stream) { }
        public void RestoreLayoutFromStream(System.IO.Stream stream) { }
        public void SaveLayoutToRegistry(string path) { }
        public void RestoreLayoutFromRegistry(string path) { }
    }

    /// <summary>A context menu of bar items, shown as a WinForms ContextMenuStrip.</summary>
    public class PopupMenu : Component, ISupportInitialize
    {
        ContextMenuStrip shown;
        public PopupMenu() { ItemLinks = new BarItemLinkCollection(); LinksPersistInfo = new LinksInfo(ItemLinks); }
        public PopupMenu(IContainer container) : this() { if (container != null) container.Add(this); }
        public PopupMenu(BarManager manager) : this() { Manager = manager; }
        public event CancelEventHandler BeforePopup;
        public event EventHandler Popup;
        public event EventHandler CloseUp;
        public BarManager Manager { get; set; }
        public BarItemLinkCollection ItemLinks { get; private set; }
        public LinksInfo LinksPersistInfo { get; private set; }
        public string Name { get; set; }
        public bool Opened { get { return shown != null && shown.Visible; } }
        /// <summary>
        /// ShowCaption and MenuCaption are stored only, so no caption heads the menu here, unlike
        /// DevExpress.
        /// </summary>
        public bool ShowCaption { get; set; }
        public string MenuCaption { get; set; }
        public BarMenuAppearance MenuAppearance { get; } = new BarMenuAppearance();
        public BarItemLink AddItem(BarItem item) { return ItemLinks.Add(item); }
        public void AddItems(BarItem[] items) { foreach (var i in items) ItemLinks.Add(i); }
        public void ClearLinks() { ItemLinks.Clear(); }
        internal void RaiseBeforePopup(CancelEventArgs e) { var h = BeforePopup; if (h != null) h(this, e); var p = Popup; if (p != null && !e.Cancel) p(this, EventArgs.Empty); }
        internal void FillStrip(ToolStripItemCollection target) { BarManager.FillStrip(target, ItemLinks, true); }
        public void ShowPopup(Point screenPoint)
        {
            var e = new CancelEventArgs();
            RaiseBeforePopup(e);
            if (e.Cancel) return;
            HidePopup();
            var cms = new ContextMenuStrip();
            FillStrip(cms.Items);
            cms.Closed += (s, a) => { var c = CloseUp; if (c != null) c(this, EventArgs.Empty); if (shown == cms) shown = null; cms.BeginInvoke(new Action(cms.Dispose)); };
            shown = cms;
            cms.Show(screenPoint);
        }
        public void ShowPopup(BarManager manager, Point screenPoint) { if (manager != null) Manager = manager; ShowPopup(screenPoint); }
        public void HidePopup() { if (shown != null) shown.Close(); }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
