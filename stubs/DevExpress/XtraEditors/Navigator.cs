// Stand-in for DevExpress XtraEditors data navigator: a strip of record buttons (first, previous, next, last, append, remove, edit, end edit, cancel) raising ButtonClick.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraEditors
{
    public enum NavigatorButtonType { Custom, First, PrevPage, Prev, Next, NextPage, Last, Append, Remove, Edit, EndEdit, CancelEdit }
    public enum NavigatorButtonsTextLocation { None, Begin, Center, End }

    public class NavigatorButtonBase
    {
        bool enabled = true, visible = true;
        internal ToolStripButton Strip;
        internal NavigatorButtonBase(NavigatorButtonType type, string text) { ButtonType = type; Strip = new ToolStripButton(text) { Tag = this }; }
        public NavigatorButtonType ButtonType { get; private set; }
        public bool Enabled { get { return enabled; } set { enabled = value; Strip.Enabled = value; } }
        public bool Visible { get { return visible; } set { visible = value; Strip.Visible = value; } }
        public string Hint { get { return Strip.ToolTipText; } set { Strip.ToolTipText = value; } }
        /// <summary>
        /// ImageIndex is only stored here. In DevExpress it picks the button's picture from the
        /// ImageList of Buttons, but this stub never reads it.
        /// </summary>
        public int ImageIndex { get; set; }
        public object Tag { get; set; }
    }
    public class NavigatorButton : NavigatorButtonBase { internal NavigatorButton(NavigatorButtonType type, string text) : base(type, text) { } }

    public class NavigatorButtonsBase
    {
        internal readonly NavigatorButton[] All;
        internal NavigatorButtonsBase()
        {
            All = new[] { First = new NavigatorButton(NavigatorButtonType.First, "|<"), PrevPage = new NavigatorButton(NavigatorButtonType.PrevPage, "<<"), Prev = new NavigatorButton(NavigatorButtonType.Prev, "<"),
                Next = new NavigatorButton(NavigatorButtonType.Next, ">"), NextPage = new NavigatorButton(NavigatorButtonType.NextPage, ">>"), Last = new NavigatorButton(NavigatorButtonType.Last, ">|"),
                Append = new NavigatorButton(NavigatorButtonType.Append, "+"), Remove = new NavigatorButton(NavigatorButtonType.Remove, "-"), Edit = new NavigatorButton(NavigatorButtonType.Edit, "\u270E"),
                EndEdit = new NavigatorButton(NavigatorButtonType.EndEdit, "\u2713"), CancelEdit = new NavigatorButton(NavigatorButtonType.CancelEdit, "\u00D7") };
        }
        public NavigatorButton First { get; private set; }
        public NavigatorButton PrevPage { get; private set; }
        public NavigatorButton Prev { get; private set; }
        public NavigatorButton Next { get; private set; }
        public NavigatorButton NextPage { get; private set; }
        public NavigatorButton Last { get; private set; }
        public NavigatorButton Append { get; private set; }
        public NavigatorButton Remove { get; private set; }
        public NavigatorButton Edit { get; private set; }
        public NavigatorButton EndEdit { get; private set; }
        public NavigatorButton CancelEdit { get; private set; }
        public object ImageList { get; set; }
    }
    public class NavigatorButtons : NavigatorButtonsBase { }

    public class NavigatorButtonClickEventArgs : EventArgs
    {
        public NavigatorButtonClickEventArgs(NavigatorButtonBase button) { Button = button; }
        public NavigatorButtonBase Button { get; private set; }
        public bool Handled { get; set; }
    }
    public delegate void NavigatorButtonClickEventHandler(object sender, NavigatorButtonClickEventArgs e);

    /// <summary>The navigator strip; the control it serves sets DefaultAction to do a button's work when the click is not handled.</summary>
    public class ControlNavigator : ToolStrip
    {
        readonly NavigatorButtons buttons = new NavigatorButtons();
        readonly ToolStripLabel info = new ToolStripLabel();
        /// <summary>
        /// DevExpress's ControlNavigator draws its own skinned buttons. This stub is instead a
        /// WinForms ToolStrip, and its buttons show the text glyphs set in NavigatorButtonsBase.
        /// </summary>
        public ControlNavigator()
        {
            GripStyle = ToolStripGripStyle.Hidden; Dock = DockStyle.Bottom; RenderMode = ToolStripRenderMode.System;
            foreach (var b in buttons.All)
            {
                b.Strip.Click += (s, e) => PerformClick(b);
                if (b.ButtonType == NavigatorButtonType.PrevPage || b.ButtonType == NavigatorButtonType.NextPage || b.ButtonType == NavigatorButtonType.Edit) b.Visible = false;
                Items.Add(b.Strip);
                if (b.ButtonType == NavigatorButtonType.Prev) Items.Add(info);
            }
        }
        public event NavigatorButtonClickEventHandler ButtonClick;
        public NavigatorButtons Buttons { get { return buttons; } }
        public Action<NavigatorButtonType> DefaultAction { get; set; }
        public NavigatorButtonsTextLocation TextLocation { get; set; }
        public string TextStringFormat { get; set; } = "{0} / {1}";
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public DefaultBoolean AllowHtmlTextInToolTip { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// For a button click that is not handled, DevExpress performs the action on the control
        /// named by NavigatableControl. This stub calls DefaultAction instead and does nothing when
        /// DefaultAction is null.
        /// </summary>
        public void PerformClick(NavigatorButtonBase button)
        {
            if (button == null || !button.Enabled) return;
            var a = new NavigatorButtonClickEventArgs(button);
            var h = ButtonClick; if (h != null) h(this, a);
            if (!a.Handled && DefaultAction != null) DefaultAction(button.ButtonType);
        }
        /// <summary>Shows "record / count" as TextStringFormat says.</summary>
        public void SetPosition(int position, int count)
        {
            info.Text = TextLocation == NavigatorButtonsTextLocation.None ? "" : string.Format(TextStringFormat ?? "{0} / {1}", position + 1, count);
        }
    }
}
