// Stand-in for DevExpress Utils.Menu: menu items and popup menus, shown as a WinForms ContextMenuStrip.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils.Menu
{
    public class DXMenuItem
    {
        public DXMenuItem() : this("") { }
        public DXMenuItem(string caption) { Caption = caption; Enabled = true; Visible = true; }
        public DXMenuItem(string caption, EventHandler click) : this(caption) { if (click != null) Click += click; }
        public DXMenuItem(string caption, EventHandler click, Image image) : this(caption, click) { Image = image; }
        public event EventHandler Click;
        public string Caption { get; set; }
        public Image Image { get; set; }
        public bool Enabled { get; set; }
        public bool Visible { get; set; }
        public bool BeginGroup { get; set; }
        public object Tag { get; set; }
        public Keys Shortcut { get; set; }
        public void OnClick() { var h = Click; if (h != null) h(this, EventArgs.Empty); }
        internal virtual ToolStripItem ToToolStrip()
        {
            var t = new ToolStripMenuItem(Caption, Image) { Enabled = Enabled, Visible = Visible, Tag = this };
            t.Click += (s, e) => OnClick();
            return t;
        }
    }

    public class DXMenuCheckItem : DXMenuItem
    {
        public DXMenuCheckItem() { }
        public DXMenuCheckItem(string caption) : base(caption) { }
        public DXMenuCheckItem(string caption, bool check) : base(caption) { Checked = check; }
        public DXMenuCheckItem(string caption, bool check, Image image, EventHandler checkedChanged) : base(caption) { Checked = check; Image = image; if (checkedChanged != null) CheckedChanged += checkedChanged; }
        public event EventHandler CheckedChanged;
        public bool Checked { get; set; }
        internal override ToolStripItem ToToolStrip()
        {
            var t = new ToolStripMenuItem(Caption, Image) { Enabled = Enabled, Visible = Visible, Checked = Checked, CheckOnClick = true, Tag = this };
            t.Click += (s, e) => { Checked = t.Checked; var h = CheckedChanged; if (h != null) h(this, EventArgs.Empty); OnClick(); };
            return t;
        }
    }

    public class DXMenuItemCollection : IEnumerable
    {
        readonly List<DXMenuItem> list = new List<DXMenuItem>();
        public int Count { get { return list.Count; } }
        public DXMenuItem this[int index] { get { return list[index]; } }
        public DXMenuItem Add(DXMenuItem item) { list.Add(item); return item; }
        public void Insert(int index, DXMenuItem item) { list.Insert(index, item); }
        public void Remove(DXMenuItem item) { list.Remove(item); }
        public void RemoveAt(int index) { list.RemoveAt(index); }
        public void Clear() { list.Clear(); }
        public int IndexOf(DXMenuItem item) { return list.IndexOf(item); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class DXSubMenuItem : DXMenuItem
    {
        public DXSubMenuItem() { Items = new DXMenuItemCollection(); }
        public DXSubMenuItem(string caption) : base(caption) { Items = new DXMenuItemCollection(); }
        public DXMenuItemCollection Items { get; private set; }
        public event EventHandler BeforePopup;
        internal override ToolStripItem ToToolStrip()
        {
            var t = new ToolStripMenuItem(Caption, Image) { Enabled = Enabled, Visible = Visible, Tag = this };
            // BeforePopup fires while the parent menu is being built, and the sub-items are filled
            // only then, not when this sub-menu opens as in DevExpress.
            var h = BeforePopup; if (h != null) h(this, EventArgs.Empty);
            DXPopupMenu.Fill(t.DropDownItems, Items);
            return t;
        }
    }

    public enum MenuViewType { Menu, RibbonMiniToolbar }

    public class DXPopupMenu : DXSubMenuItem
    {
        public DXPopupMenu() { }
        public DXPopupMenu(EventHandler beforePopup) { if (beforePopup != null) BeforePopup += beforePopup; }
        public new event EventHandler BeforePopup;
        /// <summary>
        /// Stored only: a RibbonMiniToolbar view shows as an ordinary context menu here, not as the
        /// DevExpress mini toolbar.
        /// </summary>
        public MenuViewType MenuViewType { get; set; }
        internal static void Fill(ToolStripItemCollection target, DXMenuItemCollection items)
        {
            foreach (DXMenuItem i in items)
            {
                if (i.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                target.Add(i.ToToolStrip());
            }
        }
        public void ShowPopup(Control control, Point pos)
        {
            var h = BeforePopup; if (h != null) h(this, EventArgs.Empty);
            var strip = new ContextMenuStrip();
            Fill(strip.Items, Items);
            strip.Closed += (s, e) => strip.BeginInvoke(new Action(strip.Dispose));
            strip.Show(control, pos);
        }
    }

}
