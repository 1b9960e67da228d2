// Stand-in for DevExpress XtraLayout: a layout control that places its items' controls at the items' designed bounds (widths follow the control's width, hidden items give their rows back, it scrolls) and paints item captions and group frames.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraLayout.Utils;

namespace DevExpress.XtraLayout.Utils
{
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }

    [TypeConverter(typeof(ExpandableObjectConverter))]
    public struct Padding
    {
        public Padding(int all) : this(all, all, all, all) { }
        public Padding(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
        public int All { get { return Left == Right && Left == Top && Left == Bottom ? Left : -1; } set { Left = Right = Top = Bottom = value; } }
        public int Width { get { return Left + Right; } }
        public int Height { get { return Top + Bottom; } }
        public static readonly Padding Empty = new Padding(0);
    }

    public class LayoutGroupEventArgs : EventArgs
    {
        public LayoutGroupEventArgs(LayoutGroup group) { Group = group; }
        public LayoutGroup Group { get; private set; }
    }
    public delegate void LayoutGroupEventHandler(object sender, LayoutGroupEventArgs e);
}

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, SupportHorzAlignment, Custom }
    public enum TextAlignModeItem { UseParentOptions, AutoSize, CustomSize }
    public enum TextAlignModeGroup { UseParentOptions, AlignLocal, AlignWithChildren, AutoSize, CustomSize }
    public enum TextAlignMode { AlignInLayoutControl, AlignInGroups, AlignInGroupsRecursive, CustomSize, AutoSize }

    public class LayoutAppearance
    {
        public AppearanceObject Control { get; } = new AppearanceObject();
        public AppearanceObject DisabledLayoutGroupCaption { get; } = new AppearanceObject();
        public AppearanceObject DisabledLayoutItem { get; } = new AppearanceObject();
    }
    public class OptionsCustomizationForm { public Rectangle DesignTimeCustomizationFormPositionAndSize { get; set; } }
    public class OptionsItemText { public int TextToControlDistance { get; set; } = 5; public TextAlignMode TextAlignMode { get; set; } }
    public class OptionsView { public bool AllowHotTrack { get; set; } }

    [DesignTimeVisible(false), ToolboxItem(false)]
    public class BaseLayoutItem : Component, ISupportInitialize
    {
        LayoutVisibility visibility;
        string text = "";
        public BaseLayoutItem() { AppearanceItemCaption = new AppearanceObject(); TextVisible = true; TextToControlDistance = 5; Padding = new Utils.Padding(2); }
        public string Name { get; set; }
        public string Text { get { return text; } set { text = value ?? ""; Owner?.Invalidate(); } }
        public string CustomizationFormText { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public int Width { get { return Size.Width; } set { Size = new Size(value, Size.Height); } }
        public int Height { get { return Size.Height; } set { Size = new Size(Size.Width, value); } }
        /// <summary>
        /// The layout code in this stub reads neither MinSize nor MaxSize of items; it sets only
        /// the root's MinSize, to the height it laid out. Unlike the library, items are not held
        /// within these limits.
        /// </summary>
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public bool TextVisible { get; set; }
        public Size TextSize { get; set; }
        public int TextToControlDistance { get; set; }
        public Locations TextLocation { get; set; }
        public TextAlignModeItem TextAlignMode { get; set; }
        public Utils.Padding Padding { get; set; }
        /// <summary>
        /// Spacing is never read by this stub's layout, unlike the library, where it adds outer
        /// space around the item.
        /// </summary>
        public Utils.Padding Spacing { get; set; }
        public AppearanceObject AppearanceItemCaption { get; private set; }
        public bool AllowHotTrack { get; set; }
        public object Tag { get; set; }
        public Image Image { get; set; }
        public bool ShowInCustomizationForm { get; set; } = true;
        public LayoutGroup Parent { get; internal set; }
        public LayoutControl Owner { get { var g = this as LayoutGroup; if (g != null && g.OwnerControl != null) return g.OwnerControl; return Parent != null ? Parent.Owner : null; } }
        public LayoutVisibility Visibility { get { return visibility; } set { visibility = value; Owner?.RequestLayout(); } }
        public bool IsHidden { get { return visibility == LayoutVisibility.Never || visibility == LayoutVisibility.OnlyInCustomization; } }
        public Rectangle Bounds { get { return new Rectangle(Location, Size); } }
        internal Rectangle Shown;
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class LayoutControlItem : BaseLayoutItem
    {
        Control control;
        public LayoutControlItem() { }
        public LayoutControlItem(LayoutControl layoutControl, Control control) { this.control = control; if (layoutControl != null) layoutControl.Root.Items.Add(this); }
        public Control Control { get { return control; } set { control = value; Owner?.RequestLayout(); } }
        /// <summary>
        /// This stub never reads ControlAlignment when placing the control, unlike the library,
        /// which uses it to position a control that is not stretched over the item.
        /// </summary>
        public ContentAlignment ControlAlignment { get; set; }
        /// <summary>
        /// This stub ignores FillControlToClientArea: PlaceControl always stretches the control
        /// over the item's area, minus padding and caption.
        /// </summary>
        public bool FillControlToClientArea { get; set; } = true;
    }

    public class EmptySpaceItem : BaseLayoutItem { public EmptySpaceItem() { TextVisible = false; } }
    public class SimpleSeparator : BaseLayoutItem { public SimpleSeparator() { TextVisible = false; } }
    public class SplitterItem : BaseLayoutItem { public SplitterItem() { TextVisible = false; } }
    public class SimpleLabelItem : BaseLayoutItem { }

    public class LayoutGroupItemCollection : IEnumerable
    {
        readonly LayoutGroup owner;
        readonly List<BaseLayoutItem> list = new List<BaseLayoutItem>();
        internal LayoutGroupItemCollection(LayoutGroup owner) { this.owner = owner; }
        public int Count { get { return list.Count; } }
        public BaseLayoutItem this[int index] { get { return list[index]; } }
        public void Add(BaseLayoutItem item) { item.Parent = owner; list.Add(item); owner.Owner?.RequestLayout(); }
        public void AddRange(BaseLayoutItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(BaseLayoutItem item) { list.Remove(item); owner.Owner?.RequestLayout(); }
        public bool Contains(BaseLayoutItem item) { return list.Contains(item); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class LayoutGroup : BaseLayoutItem
    {
        bool expanded = true;
        public LayoutGroup() { Items = new LayoutGroupItemCollection(this); GroupBordersVisible = true; AppearanceGroup = new AppearanceObject(); }
        public LayoutGroupItemCollection Items { get; private set; }
        public bool GroupBordersVisible { get; set; }
        public bool EnableIndentsWithoutBorders { get; set; }
        public bool ExpandButtonVisible { get; set; }
        public TextAlignModeGroup TextAlignModeGroup { get; set; }
        public AppearanceObject AppearanceGroup { get; private set; }
        public LayoutControl OwnerControl { get; internal set; }
        public bool Expanded
        {
            get { return expanded; }
            set { if (expanded == value) return; expanded = value; var o = Owner; if (o != null) { o.RequestLayout(); o.RaiseGroupExpandChanged(this); } }
        }
        public LayoutControlItem AddItem(string text, Control control) { var i = new LayoutControlItem { Text = text, Control = control }; Items.Add(i); return i; }
        public OptionsItemText OptionsItemText { get; } = new OptionsItemText();
        /// <summary>
        /// Unlike the library's BeginUpdate, which holds back layout updates until EndUpdate, this
        /// stub does nothing, so every change made in between still triggers a layout at once.
        /// </summary>
        public void BeginUpdate() { }
        public void EndUpdate() { Owner?.RequestLayout(); }
    }
    public class LayoutControlGroup : LayoutGroup { }
    /// <summary>
    /// Unlike the library's tabbed group, which shows one tab page at a time, this stub is a plain
    /// group, so all of its items are laid out and painted together.
    /// </summary>
    public class TabbedControlGroup : LayoutGroup { }

    /// <summary>Places the items' controls at their designed places; widths stretch with the control, hidden items and collapsed groups give their room to the items below; scrolls when the items need more room.</summary>
    public class LayoutControl : ContainerControl, ISupportInitialize
    {
        LayoutControlGroup root;
        int initCount;
        public LayoutControl() { root = new LayoutControlGroup { GroupBordersVisible = false, TextVisible = false }; root.OwnerControl = this; base.AutoScroll = true; SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true); }
        public event LayoutGroupEventHandler GroupExpandChanged;
        public LayoutControlGroup Root { get { return root; } set { if (value == null) return; root = value; root.OwnerControl = this; RequestLayout(); } }
        public LayoutAppearance Appearance { get; } = new LayoutAppearance();
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        /// <summary>
        /// This stub never reads these options, TextAlignMode included, and it aligns no captions
        /// across items. It uses each item's own TextSize, or measures the text.
        /// </summary>
        public OptionsItemText OptionsItemText { get; } = new OptionsItemText();
        public OptionsView OptionsView { get; } = new OptionsView();
        /// <summary>
        /// This stub never reads the look-and-feel settings; captions and frames are always drawn
        /// with system colours.
        /// </summary>
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public object MenuManager { get; set; }
        /// <summary>True keeps the designed widths (scrolling sideways); the control scrolls down either way.</summary>
        public new bool AutoScroll { get; set; }
        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; RequestLayout(); }
        public void BeginUpdate() { initCount++; }
        public void EndUpdate() { EndInit(); }
        /// <summary>
        /// Unlike the library's BestFit, which resizes items to fit their contents, this stub only
        /// lays out again at the current sizes.
        /// </summary>
        public void BestFit() { RequestLayout(); }
        /// <summary>
        /// Both arguments are ignored here; the call only triggers a layout.
        /// </summary>
        public void Refresh(bool a, bool b) { RequestLayout(); }
        static LayoutControlItem Find(LayoutGroup g, Control c)
        {
            foreach (BaseLayoutItem i in g.Items)
            {
                var ci = i as LayoutControlItem; if (ci != null && ci.Control == c) return ci;
                var sg = i as LayoutGroup; if (sg != null) { var r = Find(sg, c); if (r != null) return r; }
            }
            return null;
        }
        internal void RaiseGroupExpandChanged(LayoutGroup g) { var h = GroupExpandChanged; if (h != null) h(this, new LayoutGroupEventArgs(g)); }
        internal void RequestLayout() { if (initCount == 0) DoLayout(); }
        protected override void OnLayout(LayoutEventArgs e) { base.OnLayout(e); if (initCount == 0) DoLayout(); }
        protected override void OnControlAdded(ControlEventArgs e) { base.OnControlAdded(e); if (initCount == 0) DoLayout(); }

        readonly HashSet<Control> hiddenByLayout = new HashSet<Control>();
        float scaleX = 1;
        int CaptionHeight { get { return Font.Height + 8; } }
        bool laying;
        int fill;
        void DoLayout()
        {
            if (root == null || laying) return;
            laying = true;
            try { DoLayoutCore(); } finally { laying = false; }
        }
        void DoLayoutCore()
        {
            scaleX = root.Size.Width > 0 && ClientSize.Width > 0 ? (float)ClientSize.Width / root.Size.Width : 1;
            if (scaleX < 1 && AutoScroll) scaleX = 1;
            fill = 0;
            int h = Place(root, Point.Empty, false);
            root.MinSize = new Size(root.Size.Width, h);
            fill = Math.Max(0, ClientSize.Height - h);
            if (fill > 0) Place(root, Point.Empty, false);
            int bottom = 0; // trailing empty space is not scrolled to
            foreach (BaseLayoutItem i in root.Items) if (!(i is EmptySpaceItem)) bottom = Math.Max(bottom, i.Shown.Bottom);
            var extent = new Size(AutoScroll ? root.Size.Width : 0, bottom);
            if (AutoScrollMinSize != extent) AutoScrollMinSize = extent;
            Invalidate();
        }
        int X(int v) { return (int)Math.Round(v * scaleX); }
        /// <summary>Places a group's items below origin and returns the height the group takes.</summary>
        int Place(LayoutGroup g, Point origin, bool hidden)
        {
            hidden |= g.IsHidden;
            bool framed = g.GroupBordersVisible && g != root;
            var content = ContentExtent(g);
            int padX = framed ? Math.Max(0, (g.Size.Width - content.Width) / 2) : 0;
            int top = framed ? Math.Max(0, g.Size.Height - content.Height - padX) : 0;
            if (framed && g.TextVisible && top < CaptionHeight) top = CaptionHeight;
            int[] freed = FreedRows(g);
            bool collapsed = !g.Expanded;
            foreach (BaseLayoutItem item in g.Items)
            {
                int shift = freed[Math.Max(0, Math.Min(item.Location.Y, freed.Length - 1))];
                var loc = new Point(origin.X + padX + X(item.Location.X), origin.Y + top + item.Location.Y - shift);
                var size = new Size(X(item.Size.Width), Used(item));
                var sg = item as LayoutGroup;
                if (sg != null) size.Height = Place(sg, loc, hidden || collapsed);
                item.Shown = hidden || collapsed || item.IsHidden ? Rectangle.Empty : new Rectangle(loc, size);
                var ci = item as LayoutControlItem;
                if (ci != null && ci.Control != null) PlaceControl(ci, hidden || collapsed);
            }
            return Used(g);
        }
        /// <summary>The height an item takes: none when hidden, a collapsed group its caption, a group less the rows it frees.</summary>
        int Used(BaseLayoutItem item)
        {
            var g = item as LayoutGroup;
            if (item.IsHidden) return 0;
            var ci = item as LayoutControlItem; // an item drawn taller than the screen counts at its control's minimum and takes the room the view has spare
            if (ci != null && ci.Control != null && ci.SizeConstraintsType == SizeConstraintsType.Default && item.Size.Height > SystemInformation.WorkingArea.Height) return Math.Min(item.Size.Height, ci.Control.MinimumSize.Height + item.Padding.Height + fill);
            if (g == null) return item.Size.Height;
            if (!g.Expanded) return g.GroupBordersVisible && g != root ? CaptionHeight : 0;
            var f = FreedRows(g);
            return Math.Max(0, g.Size.Height - f[f.Length - 1]);
        }
        /// <summary>For each row of a group's content, how many rows above it are freed: rows a hidden or shrunk item gives up that no shown item (other than empty space) uses.</summary>
        int[] FreedRows(LayoutGroup g)
        {
            var state = new int[ContentExtent(g).Height + 1]; // 1 given up, 2 used (empty space only fills)
            foreach (BaseLayoutItem i in g.Items)
            {
                if (i is EmptySpaceItem) continue;
                int used = Used(i);
                for (int y = Math.Max(0, i.Location.Y); y < i.Location.Y + i.Size.Height && y < state.Length; y++) state[y] = Math.Max(state[y], y < i.Location.Y + used ? 2 : 1);
            }
            var freed = new int[state.Length];
            for (int y = 1; y < state.Length; y++) freed[y] = freed[y - 1] + (state[y - 1] == 1 ? 1 : 0);
            return freed;
        }
        static Size ContentExtent(LayoutGroup g)
        {
            int w = 0, h = 0;
            foreach (BaseLayoutItem i in g.Items) { w = Math.Max(w, i.Location.X + i.Size.Width); h = Math.Max(h, i.Location.Y + i.Size.Height); }
            return new Size(w, h);
        }
        void PlaceControl(LayoutControlItem ci, bool hidden)
        {
            var c = ci.Control;
            if (c.Parent != this) Controls.Add(c);
            var r = ci.Shown;
            // only controls hidden here are shown again here; the program's own Visible settings stay
            if (r.IsEmpty || hidden) { c.Visible = false; hiddenByLayout.Add(c); return; }
            if (hiddenByLayout.Remove(c)) c.Visible = true;
            var p = ci.Padding;
            r = new Rectangle(r.X + p.Left + AutoScrollPosition.X, r.Y + p.Top + AutoScrollPosition.Y, Math.Max(0, r.Width - p.Width), Math.Max(0, r.Height - p.Height));
            if (ci.TextVisible && !string.IsNullOrEmpty(ci.Text))
            {
                int tw = ci.TextSize.Width > 0 ? ci.TextSize.Width : TextRenderer.MeasureText(ci.Text, Font).Width;
                int th = ci.TextSize.Height > 0 ? ci.TextSize.Height : Font.Height;
                int gap = ci.TextToControlDistance;
                switch (ci.TextLocation)
                {
                    case Locations.Top: r = new Rectangle(r.X, r.Y + th + gap, r.Width, Math.Max(0, r.Height - th - gap)); break;
                    case Locations.Bottom: r = new Rectangle(r.X, r.Y, r.Width, Math.Max(0, r.Height - th - gap)); break;
                    case Locations.Right: r = new Rectangle(r.X, r.Y, Math.Max(0, r.Width - tw - gap), r.Height); break;
                    default: r = new Rectangle(r.X + tw + gap, r.Y, Math.Max(0, r.Width - tw - gap), r.Height); break;
                }
            }
            c.Bounds = r;
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            e.Graphics.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y);
            if (root != null) PaintGroup(e.Graphics, root);
        }
        void PaintGroup(Graphics g, LayoutGroup group)
        {
            if (group.Shown.IsEmpty && group != root) return;
            if (group != root && group.GroupBordersVisible)
            {
                var r = group.Shown;
                g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1);
                if (group.TextVisible)
                {
                    var cap = new Rectangle(r.X + 1, r.Y + 1, r.Width - 2, CaptionHeight - 2);
                    g.FillRectangle(SystemBrushes.ControlLight, cap);
                    string t = (group.ExpandButtonVisible ? (group.Expanded ? "\u25B4 " : "\u25BE ") : "") + group.Text;
                    TextRenderer.DrawText(g, t, Font, new Rectangle(cap.X + 4, cap.Y, cap.Width - 8, cap.Height), ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
                }
            }
            foreach (BaseLayoutItem item in group.Items)
            {
                var sg = item as LayoutGroup;
                if (sg != null) { PaintGroup(g, sg); continue; }
                if (item.Shown.IsEmpty) continue;
                if (item is SimpleSeparator) { var r = item.Shown; g.DrawLine(SystemPens.ControlDark, r.Left, r.Top + r.Height / 2, r.Right, r.Top + r.Height / 2); continue; }
                var ci = item as LayoutControlItem;
                if ((ci == null && !(item is SimpleLabelItem)) || !item.TextVisible || string.IsNullOrEmpty(item.Text)) continue;
                var b = item.Shown; var p = item.Padding;
                int tw = item.TextSize.Width > 0 ? item.TextSize.Width : TextRenderer.MeasureText(item.Text, Font).Width;
                int th = item.TextSize.Height > 0 ? item.TextSize.Height : Font.Height;
                Rectangle tr;
                if (item.TextLocation == Locations.Top) tr = new Rectangle(b.X + p.Left, b.Y + p.Top, b.Width - p.Width, th);
                else if (ci != null && ci.Control != null && item.TextLocation != Locations.Right && item.TextLocation != Locations.Bottom) tr = new Rectangle(b.X + p.Left, ci.Control.Top - AutoScrollPosition.Y, tw, Math.Min(ci.Control.Height, Math.Max(th, 20)));
                else tr = new Rectangle(b.X + p.Left, b.Y + p.Top, tw, b.Height - p.Height);
                var a = item.AppearanceItemCaption;
                var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | (a.TextOptions.HAlignment == HorzAlignment.Far ? TextFormatFlags.Right : a.TextOptions.HAlignment == HorzAlignment.Center ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Left);
                if (item.TextLocation == Locations.Top) flags = (flags & ~TextFormatFlags.VerticalCenter) | TextFormatFlags.Top;
                TextRenderer.DrawText(g, item.Text, a.Font ?? Font, tr, a.ForeColor.IsEmpty ? ForeColor : a.ForeColor, flags);
            }
        }
        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            var g = GroupCaptionAt(root, new Point(e.X - AutoScrollPosition.X, e.Y - AutoScrollPosition.Y));
            if (g != null && g.ExpandButtonVisible) g.Expanded = !g.Expanded;
        }
        LayoutGroup GroupCaptionAt(LayoutGroup group, Point pt)
        {
            foreach (BaseLayoutItem i in group.Items)
            {
                var sg = i as LayoutGroup; if (sg == null || sg.Shown.IsEmpty) continue;
                if (sg.GroupBordersVisible && sg.TextVisible && new Rectangle(sg.Shown.X, sg.Shown.Y, sg.Shown.Width, CaptionHeight).Contains(pt)) return sg;
                var r = GroupCaptionAt(sg, pt); if (r != null) return r;
            }
            return null;
        }
    }
}
