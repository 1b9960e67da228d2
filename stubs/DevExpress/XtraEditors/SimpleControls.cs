// Stand-in for DevExpress XtraEditors plain controls: label, buttons, panels, group box, split container, forms, message box, list boxes, scroll bars.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    public class LabelControl : Label
    {
        readonly LabelAppearanceObject appearance = new LabelAppearanceObject();
        LabelAutoSizeMode autoSizeMode;
        string rawText = "";
        public LabelControl() { appearance.Changed += (s, e) => ApplyAppearance(); AutoSize = true; BackColor = Color.Transparent; }
        public LabelAppearanceObject Appearance { get { return appearance; } }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public new BorderStyles BorderStyle { get; set; }
        public bool AllowHtmlString { get; set; }
        public LabelAutoSizeMode AutoSizeMode { get { return autoSizeMode; } set { autoSizeMode = value; AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal; } }
        public LineOrientation LineOrientation { get; set; }
        public bool LineVisible { get; set; }
        public ImageAlignToText ImageAlignToText { get; set; }
        public object StyleController { get; set; }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public DefaultBoolean AllowHtmlTextInToolTip { get; set; }
        public override string Text
        {
            get { return rawText; }
            // When AllowHtmlString is set, this stub only strips whatever lies between angle
            // brackets from the displayed text. DevExpress instead renders its supported HTML tags
            // as formatting. Text still returns the raw markup, and the stripping happens only
            // when Text is set, so turning AllowHtmlString on afterwards leaves the tags visible.
            set { rawText = value ?? ""; base.Text = AllowHtmlString ? Regex.Replace(rawText, "<[^>]*>", "") : rawText; }
        }
        void ApplyAppearance()
        {
            appearance.ApplyTo(this);
            if (appearance.Image != null) Image = appearance.Image;
            if (appearance.TextOptions.HAlignment != HorzAlignment.Default || appearance.TextOptions.VAlignment != VertAlignment.Default) TextAlign = appearance.TextOptions.ToContentAlignment();
            if (appearance.TextOptions.WordWrap == WordWrap.Wrap && autoSizeMode == LabelAutoSizeMode.Vertical) AutoSize = false;
        }
    }
    public class LabelAppearanceObject : AppearanceObject
    {
        public Image PressedImage { get; set; }
        public Image HoverImage { get; set; }
        public Image DisabledImage { get; set; }
    }
    public enum LineOrientation { Default, Horizontal, Vertical }
    public enum ImageAlignToText { None, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom, TopLeft, TopCenter, TopRight, BottomLeft, BottomCenter, BottomRight }

    public class BaseButton : Button, ISupportInitialize
    {
        readonly AppearanceObject appearance = new AppearanceObject();
        ImageLocation imageLocation;
        object imageList;
        int imageIndex = -1;
        public BaseButton() { appearance.Changed += (s, e) => appearance.ApplyTo(this); UseVisualStyleBackColor = true; }
        public AppearanceObject Appearance { get { return appearance; } }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public BorderStyles ButtonStyle { get; set; }
        public bool AllowFocus { get { return GetStyle(ControlStyles.Selectable); } set { SetStyle(ControlStyles.Selectable, value); TabStop = value; } }
        public bool AllowHtmlDraw { get; set; }
        public object StyleController { get; set; }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public ToolTipController ToolTipController { get; set; }
        public DefaultBoolean AllowHtmlTextInToolTip { get; set; }
        public new object ImageList { get { return imageList; } set { imageList = value; ApplyImageIndex(); } }
        public new int ImageIndex { get { return imageIndex; } set { imageIndex = value; ApplyImageIndex(); } }
        void ApplyImageIndex() { var i = Utils.ImageCollection.GetImage(imageList, imageIndex); if (i != null) Image = i; }
        public ImageLocation ImageLocation
        {
            get { return imageLocation; }
            set
            {
                imageLocation = value;
                switch (value)
                {
                    case ImageLocation.MiddleLeft: ImageAlign = ContentAlignment.MiddleLeft; TextImageRelation = TextImageRelation.ImageBeforeText; break;
                    case ImageLocation.MiddleRight: ImageAlign = ContentAlignment.MiddleRight; TextImageRelation = TextImageRelation.TextBeforeImage; break;
                    case ImageLocation.TopCenter: ImageAlign = ContentAlignment.TopCenter; TextImageRelation = TextImageRelation.ImageAboveText; break;
                    case ImageLocation.BottomCenter: ImageAlign = ContentAlignment.BottomCenter; TextImageRelation = TextImageRelation.TextAboveImage; break;
                    default: ImageAlign = ContentAlignment.MiddleCenter; TextImageRelation = TextImageRelation.Overlay; break;
                }
            }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class SimpleButton : BaseButton { }

    public class CheckButton : SimpleButton
    {
        bool isChecked;
        public event EventHandler CheckedChanged;
        public bool Checked { get { return isChecked; } set { if (isChecked == value) return; isChecked = value; FlatStyle = value ? FlatStyle.Flat : FlatStyle.Standard; var h = CheckedChanged; if (h != null) h(this, EventArgs.Empty); } }
        public int GroupIndex { get; set; }
        public bool AllowAllUnchecked { get; set; }
        /// <summary>
        /// With GroupIndex above zero and AllowAllUnchecked off, a click leaves the button checked,
        /// but this stub never unchecks the other buttons that share the GroupIndex. In DevExpress,
        /// buttons with the same GroupIndex are mutually exclusive. The checked look here is only a
        /// switch of FlatStyle, not a skinned pressed state.
        /// </summary>
        protected override void OnClick(EventArgs e) { Checked = !Checked || (GroupIndex > 0 && !AllowAllUnchecked); base.OnClick(e); }
    }

    public class ShowDropDownControlEventArgs : EventArgs
    {
        public ShowDropDownControlEventArgs(object dropDownControl) { DropDownControl = dropDownControl; }
        public object DropDownControl { get; set; }
    }
    public delegate void ShowDropDownControlEventHandler(object sender, ShowDropDownControlEventArgs e);

    /// <summary>A button with a drop-down part on its right: a click there shows DropDownControl (a bar PopupMenu or a DXPopupMenu).</summary>
    public class DropDownButton : SimpleButton
    {
        const int ArrowWidth = 16;
        public DropDownButton() { ShowArrowButton = true; }
        public event ShowDropDownControlEventHandler ShowDropDownControl;
        public event EventHandler ArrowButtonClick;
        public object DropDownControl { get; set; }
        public bool ShowArrowButton { get; set; }
        public bool ActAsDropDown { get; set; }
        public object MenuManager { get; set; }
        bool arrowClicked;
        protected override void OnMouseUp(MouseEventArgs mevent)
        {
            arrowClicked = ShowArrowButton && mevent.X >= Width - ArrowWidth;
            base.OnMouseUp(mevent);
        }
        protected override void OnClick(EventArgs e)
        {
            if (ActAsDropDown || arrowClicked) { arrowClicked = false; var h = ArrowButtonClick; if (h != null) h(this, e); ShowDropDown(); return; }
            base.OnClick(e);
        }
        public void ShowDropDown()
        {
            var a = new ShowDropDownControlEventArgs(DropDownControl);
            var h = ShowDropDownControl; if (h != null) h(this, a);
            var pt = new Point(0, Height);
            var bar = a.DropDownControl as XtraBars.PopupMenu;
            if (bar != null) { bar.ShowPopup(PointToScreen(pt)); return; }
            var dx = a.DropDownControl as Utils.Menu.DXPopupMenu;
            if (dx != null) dx.ShowPopup(this, pt);
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!ShowArrowButton) return;
            int x = Width - ArrowWidth, y = Height / 2;
            e.Graphics.DrawLine(SystemPens.ControlDark, x, 4, x, Height - 5);
            e.Graphics.FillPolygon(Enabled ? SystemBrushes.ControlText : SystemBrushes.GrayText, new[] { new Point(x + 4, y - 2), new Point(x + 12, y - 2), new Point(x + 8, y + 2) });
        }
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        readonly AppearanceObject appearance = new AppearanceObject();
        BorderStyles borderStyle;
        public PanelControl() { appearance.Changed += (s, e) => appearance.ApplyTo(this); base.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle; }
        public AppearanceObject Appearance { get { return appearance; } }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public new BorderStyles BorderStyle
        {
            get { return borderStyle; }
            set { borderStyle = value; base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : value == BorderStyles.Style3D ? System.Windows.Forms.BorderStyle.Fixed3D : System.Windows.Forms.BorderStyle.FixedSingle; }
        }
        public object StyleController { get; set; }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public DefaultBoolean AllowHtmlTextInToolTip { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Panel with a caption bar (painted) above its contents.</summary>
    public class GroupControl : PanelControl
    {
        readonly AppearanceObject appearanceCaption = new AppearanceObject();
        bool showCaption = true;
        public GroupControl() { appearanceCaption.Changed += (s, e) => Invalidate(); SetStyle(ControlStyles.ResizeRedraw, true); }
        public bool ShowCaption { get { return showCaption; } set { showCaption = value; PerformLayout(); Invalidate(); } }
        int CaptionHeight { get { return showCaption ? appearanceCaption.GetFont().Height + 6 : 0; } }
        public override Rectangle DisplayRectangle
        {
            get { var r = base.DisplayRectangle; int h = CaptionHeight; return new Rectangle(r.X, r.Y + h, r.Width, Math.Max(0, r.Height - h)); }
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!showCaption) return;
            var r = new Rectangle(0, 0, ClientSize.Width, CaptionHeight);
            using (var b = new SolidBrush(appearanceCaption.BackColor.IsEmpty ? SystemColors.ControlLight : appearanceCaption.BackColor)) e.Graphics.FillRectangle(b, r);
            TextRenderer.DrawText(e.Graphics, Text, appearanceCaption.GetFont(), new Rectangle(4, 0, r.Width - 8, r.Height), appearanceCaption.ForeColor.IsEmpty ? SystemColors.ControlText : appearanceCaption.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
        }
    }

    public class SplitGroupPanel : GroupControl
    {
        public SplitGroupPanel() { ShowCaption = false; BorderStyle = BorderStyles.NoBorder; Dock = DockStyle.Fill; }
    }
    public enum SplitFixedPanel { None, Panel1, Panel2 }

    /// <summary>Two panels with a splitter between them, on a WinForms SplitContainer.</summary>
    public class SplitContainerControl : Control, ISupportInitialize
    {
        readonly SplitContainer split = new SplitContainer { Dock = DockStyle.Fill };
        readonly SplitGroupPanel panel1 = new SplitGroupPanel(), panel2 = new SplitGroupPanel();
        bool horizontal = true;
        int position = -1;
        SplitFixedPanel fixedPanel = SplitFixedPanel.Panel1;
        public SplitContainerControl()
        {
            split.Panel1.Controls.Add(panel1); split.Panel2.Controls.Add(panel2); Controls.Add(split);
            split.SplitterMoved += (s, e) => { position = fixedPanel == SplitFixedPanel.Panel2 ? SideSize() - split.SplitterDistance - split.SplitterWidth : split.SplitterDistance; var h = SplitterPositionChanged; if (h != null) h(this, EventArgs.Empty); };
        }
        public event EventHandler SplitterPositionChanged;
        public SplitGroupPanel Panel1 { get { return panel1; } }
        public SplitGroupPanel Panel2 { get { return panel2; } }
        public bool Horizontal { get { return horizontal; } set { horizontal = value; split.Orientation = value ? Orientation.Vertical : Orientation.Horizontal; ApplyPosition(); } }
        public SplitFixedPanel FixedPanel { get { return fixedPanel; } set { fixedPanel = value; split.FixedPanel = value == SplitFixedPanel.Panel1 ? System.Windows.Forms.FixedPanel.Panel1 : value == SplitFixedPanel.Panel2 ? System.Windows.Forms.FixedPanel.Panel2 : System.Windows.Forms.FixedPanel.None; ApplyPosition(); } }
        public bool IsSplitterFixed { get { return split.IsSplitterFixed; } set { split.IsSplitterFixed = value; } }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public BorderStyles BorderStyle { get; set; }
        int SideSize() { return horizontal ? split.Width : split.Height; }
        void ApplyPosition()
        {
            if (position < 0) return;
            int size = SideSize();
            int d = fixedPanel == SplitFixedPanel.Panel2 ? size - position - split.SplitterWidth : position;
            if (d > split.Panel1MinSize && d < size - split.Panel2MinSize - split.SplitterWidth) try { split.SplitterDistance = d; } catch (Exception) { }
        }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); ApplyPosition(); }
        public void BeginInit() { }
        public void EndInit() { ApplyPosition(); }
        protected override Size DefaultSize { get { return new Size(400, 200); } }
    }

    public class XtraForm : Form
    {
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public class XtraUserControl : UserControl
    {
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public class XtraScrollableControl : ScrollableControl
    {
        public XtraScrollableControl() { AutoScroll = true; }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    /// <summary>
    /// Every overload shows the plain WinForms MessageBox, owned by Form.ActiveForm when no owner
    /// is passed, so there is none when the application has no active form. DevExpress
    /// XtraMessageBox shows its own skinned dialog form instead.
    /// </summary>
    public static class XtraMessageBox
    {
        static IWin32Window Owner() { return Form.ActiveForm; }
        public static DialogResult Show(string text) { return MessageBox.Show(Owner(), text); }
        public static DialogResult Show(string text, string caption) { return MessageBox.Show(Owner(), text, caption); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) { return MessageBox.Show(Owner(), text, caption, buttons); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return MessageBox.Show(Owner(), text, caption, buttons, icon); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) { return MessageBox.Show(Owner(), text, caption, buttons, icon, defaultButton); }
        public static DialogResult Show(IWin32Window owner, string text) { return MessageBox.Show(owner, text); }
        public static DialogResult Show(IWin32Window owner, string text, string caption) { return MessageBox.Show(owner, text, caption); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) { return MessageBox.Show(owner, text, caption, buttons); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return MessageBox.Show(owner, text, caption, buttons, icon); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) { return MessageBox.Show(owner, text, caption, buttons, icon, defaultButton); }
    }

    public class VScrollBar : System.Windows.Forms.VScrollBar
    {
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
    }
    public class HScrollBar : System.Windows.Forms.HScrollBar
    {
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
    }

    public class BaseListBoxControl : ListBox, ISupportInitialize
    {
        public int ItemCount { get { return Items.Count; } }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public new BorderStyles BorderStyle { get; set; }
        public object GetItemValue(int index) { return index >= 0 && index < Items.Count ? FilterItemOnProperty(Items[index], ValueMember) : null; }
        public void BeginInit() { }
        public void EndInit() { }
    }
    public class ListBoxControl : BaseListBoxControl { }

    /// <summary>Check list on a WinForms CheckedListBox; Items hold CheckedListBoxItem values.</summary>
    public class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        readonly CheckedListBoxItemCollection items = new CheckedListBoxItemCollection();
        bool filling;
        public CheckedListBoxControl()
        {
            CheckOnClick = true;
            items.CollectionChanged += (s, e) => Fill();
            base.ItemCheck += (s, e) =>
            {
                if (filling) return;
                if (e.Index < items.Count) items[e.Index].CheckState = e.NewValue;
                var h = ItemCheck; if (h != null) BeginInvokeIfCreated(() => h(this, new Controls.ItemCheckEventArgs(e.Index, e.NewValue)));
            };
        }
        void BeginInvokeIfCreated(Action a) { if (IsHandleCreated) BeginInvoke(a); else a(); }
        public new event Controls.ItemCheckEventHandler ItemCheck;
        public new CheckedListBoxItemCollection Items { get { return items; } }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public new BorderStyles BorderStyle { get; set; }
        void Fill()
        {
            filling = true;
            try
            {
                base.Items.Clear();
                foreach (CheckedListBoxItem i in items) base.Items.Add(i, i.CheckState);
            }
            finally { filling = false; }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
