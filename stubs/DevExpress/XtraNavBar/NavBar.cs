// Stand-in for DevExpress XtraNavBar: a vertical stack of groups; a caption click expands or collapses a group, its links are LinkLabels raising LinkClicked, or it shows its control container.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraNavBar
{
    public enum NavBarGroupStyle { Default, SmallIconsText, LargeIconsText, SmallIconsList, LargeIconsList, ControlContainer }

    public class NavBarLinkEventArgs : EventArgs
    {
        public NavBarLinkEventArgs(NavBarItemLink link) { Link = link; }
        public NavBarItemLink Link { get; private set; }
    }
    public delegate void NavBarLinkEventHandler(object sender, NavBarLinkEventArgs e);
    public class NavBarGroupEventArgs : EventArgs
    {
        public NavBarGroupEventArgs(NavBarGroup group) { Group = group; }
        public NavBarGroup Group { get; private set; }
    }
    public delegate void NavBarGroupEventHandler(object sender, NavBarGroupEventArgs e);

    [DesignTimeVisible(false), ToolboxItem(false)]
    public class NavElement : Component
    {
        string caption = "";
        bool visible = true;
        public string Name { get; set; }
        public string Caption { get { return caption; } set { caption = value ?? ""; Changed(); } }
        /// <summary>
        /// This stub shows neither Hint nor SuperTip as a tooltip, unlike the library, which shows
        /// them when the mouse rests over the element.
        /// </summary>
        public string Hint { get; set; }
        public Image SmallImage { get; set; }
        public int LargeImageIndex { get; set; } = -1;
        public bool Visible { get { return visible; } set { visible = value; Changed(); } }
        public object Tag { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public SuperToolTip SuperTip { get; set; }
        internal NavBarControl NavBar;
        protected void Changed() { if (NavBar != null) NavBar.Rebuild(); }
    }

    public class NavBarItem : NavElement
    {
        public NavBarItem() { }
        public NavBarItem(string caption) { Caption = caption; }
        public event NavBarLinkEventHandler LinkClicked;
        public event NavBarLinkEventHandler LinkPressed;
        public bool Enabled { get; set; } = true;
        /// <summary>
        /// Here LinkPressed fires from the same LinkLabel click as LinkClicked, just before it. In
        /// the library, LinkPressed fires when the mouse button is pressed on a link.
        /// </summary>
        internal void RaiseClicked(NavBarItemLink link) { var p = LinkPressed; if (p != null) p(this, new NavBarLinkEventArgs(link)); var h = LinkClicked; if (h != null) h(this, new NavBarLinkEventArgs(link)); }
    }

    public class NavBarItemLink
    {
        public NavBarItemLink(NavBarItem item) { Item = item; }
        public NavBarItem Item { get; private set; }
        public NavBarGroup Group { get; internal set; }
        public string Caption { get { return Item.Caption; } }
        public bool Visible { get { return Item.Visible; } }
        public NavBarControl NavBar { get { return Group != null ? Group.NavBar : null; } }
    }

    public class NavLinkCollection : IEnumerable
    {
        readonly NavBarGroup group;
        readonly List<NavBarItemLink> list = new List<NavBarItemLink>();
        internal NavLinkCollection(NavBarGroup g) { group = g; }
        public int Count { get { return list.Count; } }
        public NavBarItemLink this[int index] { get { return list[index]; } }
        public NavBarItemLink Add(NavBarItem item) { return Add(new NavBarItemLink(item)); }
        public NavBarItemLink Add(NavBarItemLink link) { link.Group = group; list.Add(link); group.NavBar?.Rebuild(); return link; }
        public void AddRange(NavBarItemLink[] links) { foreach (var l in links) Add(l); }
        public void Clear() { list.Clear(); group.NavBar?.Rebuild(); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class NavBarGroupControlContainer : ContainerControl
    {
        public NavBarGroupControlContainer() { BackColor = SystemColors.Window; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public NavBarGroup OwnerGroup { get; internal set; }
    }

    public class NavBarGroup : NavElement
    {
        bool expanded;
        NavBarGroupControlContainer container;
        public NavBarGroup() { ItemLinks = new NavLinkCollection(this); }
        public NavBarGroup(string caption) : this() { Caption = caption; }
        public NavLinkCollection ItemLinks { get; private set; }
        public NavBarGroupStyle GroupStyle { get; set; }
        public int GroupClientHeight { get; set; } = 80;
        public bool Expanded
        {
            get { return expanded; }
            set
            {
                if (expanded == value) return;
                expanded = value; Changed();
                if (NavBar != null) NavBar.RaiseExpandChanged(this);
            }
        }
        public NavBarGroupControlContainer ControlContainer { get { return container; } set { container = value; if (value != null) value.OwnerGroup = this; Changed(); } }
        public NavBarItemLink AddItem() { var i = new NavBarItem(); NavBar?.Items.Add(i); return ItemLinks.Add(i); }
    }

    public class NavElementCollection<T> : IEnumerable where T : NavElement
    {
        readonly NavBarControl owner;
        readonly List<T> list = new List<T>();
        internal NavElementCollection(NavBarControl owner) { this.owner = owner; }
        public int Count { get { return list.Count; } }
        public T this[int index] { get { return list[index]; } }
        public T this[string name] { get { return list.Find(e => e.Name == name || e.Caption == name); } }
        public T Add(T e) { e.NavBar = owner; list.Add(e); owner.Rebuild(); return e; }
        public void AddRange(T[] items) { foreach (var i in items) { i.NavBar = owner; list.Add(i); } owner.Rebuild(); }
        public void Remove(T e) { list.Remove(e); owner.Rebuild(); }
        public void Clear() { list.Clear(); owner.Rebuild(); }
        public int IndexOf(T e) { return list.IndexOf(e); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class NavBarHitInfo
    {
        public NavBarGroup Group { get; internal set; }
        public NavBarItemLink Link { get; internal set; }
        public bool InGroupCaption { get; internal set; }
        public bool InGroupButton { get; internal set; }
    }


    public class NavBarControl : ScrollableControl, ISupportInitialize
    {
        const int CaptionHeight = 24;
        int initCount;
        readonly List<KeyValuePair<Rectangle, NavBarGroup>> captions = new List<KeyValuePair<Rectangle, NavBarGroup>>();
        readonly List<Control> linkLabels = new List<Control>();
        public NavBarControl()
        {
            Groups = new NavElementCollection<NavBarGroup>(this); Items = new NavElementCollection<NavBarItem>(this);
            AutoScroll = true; BackColor = SystemColors.Window; SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }
        public event NavBarLinkEventHandler LinkClicked;
        public event NavBarGroupEventHandler GroupExpanded;
        public event NavBarGroupEventHandler GroupCollapsed;
        public event EventHandler ActiveGroupChanged;
        public NavElementCollection<NavBarGroup> Groups { get; private set; }
        public NavElementCollection<NavBarItem> Items { get; private set; }
        /// <summary>
        /// Unlike the library, setting ActiveGroup here raises no ActiveGroupChanged. The event
        /// fires only when a click on a group's button expands a group that was not already active.
        /// </summary>
        public NavBarGroup ActiveGroup { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        /// <summary>
        /// This stub never draws the image lists or LargeImageIndex; only an item's SmallImage
        /// appears, next to its link.
        /// </summary>
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        /// <summary>
        /// This stub ignores View. It always stacks group captions with their links or containers
        /// beneath, whichever paint style is assigned, unlike the library, whose views draw
        /// differently.
        /// </summary>
        public object View { get; set; }
        public bool ExplorerBarShowGroupButtons { get; set; } = true;
        public int ExplorerBarGroupInterval { get; set; } = 4;
        public int ExplorerBarGroupOuterIndent { get; set; } = 4;
        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; Rebuild(); }
        public void BeginUpdate() { initCount++; }
        public void EndUpdate() { EndInit(); }
        internal void RaiseExpandChanged(NavBarGroup g) { var h = g.Expanded ? GroupExpanded : GroupCollapsed; if (h != null) h(this, new NavBarGroupEventArgs(g)); }
        protected override void OnControlAdded(ControlEventArgs e) { base.OnControlAdded(e); if (e.Control is NavBarGroupControlContainer) Rebuild(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); Rebuild(); }

        /// <summary>Places group captions, the expanded groups' links or containers, one under the other.</summary>
        internal void Rebuild()
        {
            if (initCount > 0) return;
            SuspendLayout();
            foreach (var l in linkLabels) { Controls.Remove(l); l.Dispose(); }
            linkLabels.Clear(); captions.Clear();
            int y = AutoScrollPosition.Y + ExplorerBarGroupOuterIndent, w = ClientSize.Width - 2 * ExplorerBarGroupOuterIndent;
            var shown = new HashSet<Control>();
            foreach (NavBarGroup g in Groups)
            {
                if (!g.Visible) continue;
                captions.Add(new KeyValuePair<Rectangle, NavBarGroup>(new Rectangle(ExplorerBarGroupOuterIndent, y, w, CaptionHeight), g));
                y += CaptionHeight;
                if (g.Expanded)
                {
                    if (g.GroupStyle == NavBarGroupStyle.ControlContainer || g.ControlContainer != null)
                    {
                        var c = g.ControlContainer;
                        if (c != null)
                        {
                            if (c.Parent != this) Controls.Add(c);
                            c.Bounds = new Rectangle(ExplorerBarGroupOuterIndent, y, w, g.GroupClientHeight);
                            c.Visible = true; shown.Add(c);
                            y += g.GroupClientHeight;
                        }
                    }
                    else
                    {
                        foreach (NavBarItemLink link in g.ItemLinks)
                        {
                            if (!link.Visible) continue;
                            var ll = new LinkLabel { Text = link.Caption, AutoSize = false, Bounds = new Rectangle(ExplorerBarGroupOuterIndent + 8, y + 2, w - 8, 20), Image = link.Item.SmallImage, ImageAlign = ContentAlignment.MiddleLeft, Padding = new Padding(link.Item.SmallImage != null ? 20 : 0, 0, 0, 0), Enabled = link.Item.Enabled };
                            ll.LinkClicked += (s, e) => { link.Item.RaiseClicked(link); var h = LinkClicked; if (h != null) h(this, new NavBarLinkEventArgs(link)); };
                            Controls.Add(ll); linkLabels.Add(ll);
                            y += 22;
                        }
                    }
                }
                y += ExplorerBarGroupInterval;
            }
            foreach (Control c in Controls) if (c is NavBarGroupControlContainer && !shown.Contains(c)) c.Visible = false;
            AutoScrollMinSize = new Size(0, y - AutoScrollPosition.Y);
            ResumeLayout();
            Invalidate();
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var c in captions)
            {
                var r = c.Key;
                e.Graphics.FillRectangle(SystemBrushes.ControlLight, r);
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1);
                TextRenderer.DrawText(e.Graphics, c.Value.Caption, new Font(Font, FontStyle.Bold), new Rectangle(r.X + 6, r.Y, r.Width - 30, r.Height), SystemColors.ControlText, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                if (ExplorerBarShowGroupButtons)
                    TextRenderer.DrawText(e.Graphics, c.Value.Expanded ? "\u25B4" : "\u25BE", Font, new Rectangle(r.Right - 22, r.Y, 18, r.Height), SystemColors.ControlText, TextFormatFlags.VerticalCenter | TextFormatFlags.HorizontalCenter);
            }
        }
        public NavBarHitInfo CalcHitInfo(Point pt)
        {
            var hi = new NavBarHitInfo();
            foreach (var c in captions)
                if (c.Key.Contains(pt))
                {
                    hi.Group = c.Value; hi.InGroupCaption = true;
                    hi.InGroupButton = ExplorerBarShowGroupButtons && pt.X >= c.Key.Right - 22;
                }
            return hi;
        }
        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            var hi = CalcHitInfo(e.Location);
            if (hi.InGroupButton) { hi.Group.Expanded = !hi.Group.Expanded; if (hi.Group.Expanded && ActiveGroup != hi.Group) { ActiveGroup = hi.Group; var h = ActiveGroupChanged; if (h != null) h(this, EventArgs.Empty); } }
        }
    }
}
