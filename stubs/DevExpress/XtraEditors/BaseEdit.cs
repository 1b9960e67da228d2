// Stand-in for DevExpress XtraEditors base editors: BaseControl, BaseEdit, TextEdit, ButtonEdit and the drop-down base, built on a WinForms TextBox.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, TopCenter, TopLeft, TopRight, MiddleCenter, MiddleLeft, MiddleRight, BottomCenter, BottomLeft, BottomRight }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }

    public class BaseControl : Control, ISupportInitialize
    {
        /// <summary>
        /// The look-and-feel object is held but never applied, so editors keep WinForms styling
        /// rather than a DevExpress skin.
        /// </summary>
        readonly LookAndFeel.UserLookAndFeel lookAndFeel = new LookAndFeel.UserLookAndFeel();
        string toolTip;
        static readonly ToolTip sharedTip = new ToolTip();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get { return lookAndFeel; } }
        /// <summary>
        /// Only the plain text reaches a shared WinForms ToolTip. ToolTipTitle, ToolTipIconType,
        /// SuperTip, ToolTipController and AllowHtmlTextInToolTip are stored but never read, while
        /// DevExpress shows the title, icon and super tip.
        /// </summary>
        public string ToolTip { get { return toolTip; } set { toolTip = value; sharedTip.SetToolTip(this, value); } }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public ToolTipController ToolTipController { get; set; }
        public DefaultBoolean AllowHtmlTextInToolTip { get; set; }
        /// <summary>
        /// StyleController is stored but never read. In DevExpress it supplies appearance and
        /// border settings to the editors that use it.
        /// </summary>
        public object StyleController { get; set; }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        protected virtual void OnInnerKeyDown(KeyEventArgs e) { OnKeyDown(e); }

        MouseEventArgs Translate(Control inner, MouseEventArgs e)
        {
            var p = PointToClient(inner.PointToScreen(e.Location));
            return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta);
        }
        /// <summary>Lets the parts that make up an editor report their input events as the editor's own.</summary>
        protected internal void Hook(Control inner)
        {
            inner.KeyDown += (s, e) => OnInnerKeyDown(e);
            inner.KeyUp += (s, e) => OnKeyUp(e);
            inner.KeyPress += (s, e) => OnKeyPress(e);
            inner.Click += (s, e) => OnClick(e);
            inner.DoubleClick += (s, e) => OnDoubleClick(e);
            inner.MouseDown += (s, e) => OnMouseDown(Translate(inner, e));
            inner.MouseUp += (s, e) => OnMouseUp(Translate(inner, e));
            inner.MouseClick += (s, e) => OnMouseClick(Translate(inner, e));
            inner.MouseMove += (s, e) => OnMouseMove(e);
            inner.MouseEnter += (s, e) => OnMouseEnter(e);
            inner.MouseLeave += (s, e) => OnMouseLeave(e);
            inner.GotFocus += (s, e) => OnGotFocus(e);
            inner.LostFocus += (s, e) => OnLostFocus(e);
        }
    }

    public class BaseEdit : BaseControl
    {
        RepositoryItem properties;
        object editValue, oldEditValue;
        string errorText;
        static ErrorProvider errors;
        public BaseEdit()
        {
            properties = Registrator.EditorRegistrationInfo.Default.CreateRepositoryItem(EditorTypeName) ?? CreateRepositoryItem();
            properties.OwnerEdit = this;
            properties.PropertiesChanged += (s, e) => OnPropertiesChanged();
            SetStyle(ControlStyles.ContainerControl | ControlStyles.SupportsTransparentBackColor, true);
            BackColor = SystemColors.Window;
        }
        protected virtual RepositoryItem CreateRepositoryItem() { return new RepositoryItem(); }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public RepositoryItem Properties { get { return properties; } }
        internal void AssignProperties(RepositoryItem item) { properties.Assign(item); OnPropertiesChanged(); }

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event EventHandler Modified;
        public event InvalidValueExceptionEventHandler InvalidValue;

        [Bindable(true)]
        public virtual object EditValue { get { return editValue; } set { SetEditValue(value, false); } }
        public bool IsModified { get; set; }
        /// <summary>
        /// MenuManager is never read in this stub. DevExpress uses it to show the editor's context
        /// menu.
        /// </summary>
        public object MenuManager { get; set; }
        public bool EnterMoveNextControl { get; set; }
        public bool IsEditorActive { get { return ContainsFocus; } }
        public virtual string EditorTypeName { get { return GetType().Name; } }
        public bool IsLoading { get; private set; }
        public override void BeginInit() { IsLoading = true; properties.BeginInit(); }
        public override void EndInit() { IsLoading = false; properties.EndInit(); }
        /// <summary>
        /// Errors show through one shared WinForms ErrorProvider placed beside the control, and
        /// ErrorIconAlignment is never read. DevExpress draws the error icon inside the editor at
        /// that alignment.
        /// </summary>
        public string ErrorText
        {
            get { return errorText; }
            set { errorText = value; if (errors == null) errors = new ErrorProvider(); errors.SetError(this, value ?? ""); }
        }
        public ErrorIconAlignment ErrorIconAlignment { get; set; }

        /// <summary>Sets the value; fromUser marks input typed or picked in the editor (the shown text is then left as is).</summary>
        /// <summary>Set while the value follows typed text, which then stays as typed.</summary>
        protected bool FollowingText;
        protected internal bool SetEditValue(object value, bool fromUser)
        {
            if (SameValue(editValue, value)) { if (!fromUser) UpdateDisplay(); return true; }
            var args = new ChangingEventArgs(editValue, value);
            properties.RaiseEditValueChanging(this, args);
            var h = EditValueChanging; if (h != null) h(this, args);
            if (args.Cancel) { UpdateDisplay(); return false; }
            oldEditValue = editValue; editValue = args.NewValue;
            if (fromUser) { IsModified = true; properties.RaiseModified(this, EventArgs.Empty); var m = Modified; if (m != null) m(this, EventArgs.Empty); }
            if (!FollowingText || !ReferenceEquals(args.NewValue, value)) UpdateDisplay();
            OnEditValueChanged();
            return true;
        }
        static bool SameValue(object a, object b)
        {
            if (a == null || a is DBNull) return b == null || b is DBNull;
            return a.Equals(b) && (b == null || a.GetType() == b.GetType());
        }
        protected virtual void OnEditValueChanged()
        {
            properties.RaiseEditValueChanged(this, EventArgs.Empty);
            var h = EditValueChanged; if (h != null) h(this, EventArgs.Empty);
        }
        /// <summary>Shows the current value in the editor's parts.</summary>
        protected internal virtual void UpdateDisplay() { Invalidate(); }
        /// <summary>Applies the settings of Properties to the editor's parts.</summary>
        protected internal virtual void OnPropertiesChanged()
        {
            var a = properties.Appearance;
            if (!a.BackColor.IsEmpty) BackColor = Color.FromArgb(255, a.BackColor);
            if (!a.ForeColor.IsEmpty) ForeColor = a.ForeColor;
            if (a.Font != null) Font = a.Font;
            UpdateDisplay();
        }
        public virtual string GetDisplayText() { return properties.GetDisplayText(editValue); }
        public virtual ViewInfo.BaseEditViewInfo GetViewInfo() { return new ViewInfo.BaseEditViewInfo(properties); }
        protected override void OnValidating(CancelEventArgs e) { base.OnValidating(e); properties.RaiseValidating(this, e); }
        protected internal void RaiseInvalidValue(InvalidValueExceptionEventArgs e) { var h = InvalidValue; if (h != null) h(this, e); }
        public virtual void Reset() { EditValue = null; }
        public virtual void SelectAll() { }
        public void CancelUpdate() { }
        protected override void OnInnerKeyDown(KeyEventArgs e) { OnEditorKeyDown(e); }
        protected virtual void OnEditorKeyDown(KeyEventArgs e) { OnKeyDown(e); }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e); properties.RaiseKeyDown(this, e);
            if (!e.Handled && EnterMoveNextControl && e.KeyCode == Keys.Enter && !(this is MemoEdit)) { Parent?.SelectNextControl(this, !e.Shift, true, true, true); e.Handled = true; }
        }
        protected override void OnKeyUp(KeyEventArgs e) { base.OnKeyUp(e); properties.RaiseKeyUp(this, e); }
        protected override void OnKeyPress(KeyPressEventArgs e) { base.OnKeyPress(e); properties.RaiseKeyPress(this, e); }
        protected override void OnClick(EventArgs e) { base.OnClick(e); properties.RaiseClick(this, e); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); properties.RaiseDoubleClick(this, e); }
        protected override void OnEnter(EventArgs e) { base.OnEnter(e); properties.RaiseEnter(this, e); }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); properties.RaiseLeave(this, e); }
        protected override void OnMouseDown(MouseEventArgs e) { base.OnMouseDown(e); properties.RaiseMouseDown(this, e); }
        protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); properties.RaiseMouseUp(this, e); }
        protected override Size DefaultSize { get { return new Size(100, 20); } }
    }

    /// <summary>
    /// The mask box is a plain TextBox, so Properties.Mask neither restricts keystrokes nor shows
    /// placeholders. Text is only checked when it is parsed in TryParseText, whereas the DevExpress
    /// mask box enforces the mask as each key is typed.
    /// </summary>
    public class TextBoxMaskBox : TextBox
    {
        public TextBoxMaskBox(TextEdit ownerEdit) { OwnerEdit = ownerEdit; }
        public TextEdit OwnerEdit { get; private set; }
        public object EditValue { get { return OwnerEdit.EditValue; } set { OwnerEdit.EditValue = value; } }
        public string MaskBoxText { get { return Text; } set { Text = value; } }
    }

    public class TextEdit : BaseEdit
    {
        readonly TextBoxMaskBox box;
        bool updating, dirtyText;
        string nullPrompt;
        public TextEdit()
        {
            box = CreateMaskBoxInstance();
            box.Dock = DockStyle.Fill;
            Controls.Add(box);
            Hook(box);
            box.TextChanged += (s, e) => OnBoxTextChanged();
            box.Leave += (s, e) => CommitText();
        }
        protected virtual TextBoxMaskBox CreateMaskBoxInstance() { return new TextBoxMaskBox(this); }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemTextEdit(); }
        public new RepositoryItemTextEdit Properties { get { return (RepositoryItemTextEdit)base.Properties; } }
        public TextBoxMaskBox MaskBox { get { return box; } }
        internal TextBox Box { get { return box; } }

        public override string Text { get { return box.Text; } set { box.Text = value ?? ""; CommitText(); } }
        public int SelectionStart { get { return box.SelectionStart; } set { box.SelectionStart = value; } }
        public int SelectionLength { get { return box.SelectionLength; } set { box.SelectionLength = value; } }
        public string SelectedText { get { return box.SelectedText; } set { box.SelectedText = value; } }
        public void Select(int start, int length) { box.Select(start, length); }
        public override void SelectAll() { box.SelectAll(); }
        public void DeselectAll() { box.DeselectAll(); }
        public void ScrollToCaret() { box.ScrollToCaret(); }
        public void Paste() { box.Paste(); }
        public void Copy() { box.Copy(); }
        public void Cut() { box.Cut(); }
        public void Undo() { box.Undo(); }
        public bool CanUndo { get { return box.CanUndo; } }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (!box.Focused && box.CanFocus) box.Focus(); }

        void OnBoxTextChanged()
        {
            if (updating) return;
            dirtyText = true;
            if (ParsesWhileTyping) { FollowingText = true; try { SetEditValue(ParseText(box.Text), true); } finally { FollowingText = false; } }
            OnTextChanged(EventArgs.Empty);
        }
        /// <summary>Plain text editors change their value on every key; typed editors on leaving.</summary>
        protected virtual bool ParsesWhileTyping { get { return true; } }
        protected internal void CommitText()
        {
            if (!dirtyText) return;
            dirtyText = false;
            ParseEditorValue();
            UpdateDisplay();
        }
        /// <summary>Takes the typed text into EditValue.</summary>
        protected virtual void ParseEditorValue()
        {
            if (!ParsesWhileTyping)
            {
                object v;
                if (!TryParseText(box.Text, out v))
                {
                    var a = new InvalidValueExceptionEventArgs("Invalid value", null, box.Text) { ExceptionMode = ExceptionMode.NoAction };
                    RaiseInvalidValue(a);
                    UpdateDisplay();
                    return;
                }
                SetEditValue(v, true);
            }
        }
        protected override void OnValidating(CancelEventArgs e) { CommitText(); base.OnValidating(e); }

        /// <summary>Turns the typed text into the value, following the mask type.</summary>
        protected virtual bool TryParseText(string text, out object value)
        {
            value = Properties.RaiseParse(text);
            if (!ReferenceEquals(value, text)) return true;
            if (text.Length == 0 && Properties.Mask.MaskType != MaskType.None && Properties.Mask.MaskType != MaskType.RegEx && Properties.Mask.MaskType != MaskType.Simple && Properties.Mask.MaskType != MaskType.Regular) { value = null; return true; }
            switch (Properties.Mask.MaskType)
            {
                case MaskType.Numeric:
                    decimal d;
                    // A numeric mask accepts any text that parses as a decimal once characters
                    // other than digits, signs and separators are dropped. For example, "12a3"
                    // becomes "123" and the value 123, where DevExpress would have refused the
                    // letter while typing.
                    if (decimal.TryParse(StripNumber(text), NumberStyles.Any, CultureInfo.CurrentCulture, out d)) { value = d; return true; }
                    return false;
                case MaskType.DateTime:
                case MaskType.DateTimeAdvancingCaret:
                    DateTime t;
                    // Dates are parsed by the current culture's general rules, not by the mask's
                    // edit pattern, which DevExpress follows.
                    if (DateTime.TryParse(text, out t)) { value = t; return true; }
                    return false;
            }
            return true;
        }
        static string StripNumber(string s)
        {
            var sb = new System.Text.StringBuilder();
            foreach (var c in s) if (char.IsDigit(c) || c == '-' || c == '+' || CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator.IndexOf(c) >= 0 || CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator.IndexOf(c) >= 0) sb.Append(c);
            return sb.ToString();
        }
        protected object ParseText(string text) { object v; return TryParseText(text, out v) ? v : text; }

        protected internal override void UpdateDisplay()
        {
            if (box == null) return;
            string s = FormatForBox(EditValue);
            if (box.Text != s)
            {
                updating = true;
                try { box.Text = s; } finally { updating = false; }
                OnTextChanged(EventArgs.Empty);
            }
            dirtyText = false;
        }
        /// <summary>The text the box shows for a value.</summary>
        protected virtual string FormatForBox(object value)
        {
            var p = Properties;
            return p.GetDisplayText(p.DisplayFormat.FormatType != FormatType.None ? p.DisplayFormat : p.EditFormat, value);
        }
        protected internal override void OnPropertiesChanged()
        {
            if (box == null) return;
            var p = Properties;
            box.ReadOnly = p.ReadOnly;
            // A MaxLength of 0 caps the box at 32767 characters here. In DevExpress, 0 means the
            // text length is not limited.
            box.MaxLength = p.MaxLength > 0 ? p.MaxLength : 32767;
            box.CharacterCasing = p.CharacterCasing;
            box.UseSystemPasswordChar = p.UseSystemPasswordChar;
            if (p.PasswordChar != '\0') box.PasswordChar = p.PasswordChar;
            var h = p.Appearance.TextOptions.HAlignment;
            box.TextAlign = h == HorzAlignment.Center ? HorizontalAlignment.Center : h == HorzAlignment.Far ? HorizontalAlignment.Right : HorizontalAlignment.Left;
            if (p.BorderStyle == BorderStyles.NoBorder) box.BorderStyle = System.Windows.Forms.BorderStyle.None;
            base.OnPropertiesChanged();
            if (!p.Appearance.BackColor.IsEmpty) box.BackColor = Color.FromArgb(255, p.Appearance.BackColor);
            if (!p.Appearance.ForeColor.IsEmpty) box.ForeColor = p.Appearance.ForeColor;
            if (p.Appearance.Font != null) box.Font = p.Appearance.Font;
        }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); if (box != null) box.Font = Font; }
    }

    public class ButtonEdit : TextEdit
    {
        readonly FlowLayoutPanel buttonsPanel = new FlowLayoutPanel { Dock = DockStyle.Right, AutoSize = true, WrapContents = false, Padding = Padding.Empty, Margin = Padding.Empty };
        readonly FlowLayoutPanel leftPanel = new FlowLayoutPanel { Dock = DockStyle.Left, AutoSize = true, WrapContents = false, Padding = Padding.Empty, Margin = Padding.Empty };
        public ButtonEdit()
        {
            Controls.Add(buttonsPanel); Controls.Add(leftPanel);
            Properties.Buttons.CollectionChanged += (s, e) => BuildButtons();
            BuildButtons();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemButtonEdit(); }
        public new RepositoryItemButtonEdit Properties { get { return (RepositoryItemButtonEdit)base.Properties; } }
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;

        /// <summary>Makes a WinForms button for each visible editor button (the spin editors make their up/down pair instead).</summary>
        protected virtual void BuildButtons()
        {
            if (buttonsPanel == null) return;
            buttonsPanel.Controls.Clear(); leftPanel.Controls.Clear();
            foreach (EditorButton b in Properties.Buttons)
            {
                if (!b.Visible) continue;
                AddButton(b);
            }
        }
        protected void ClearButtons() { buttonsPanel.Controls.Clear(); leftPanel.Controls.Clear(); }
        protected void AddButton(EditorButton b)
        {
            {
                var btn = new EditorButtonControl { Text = b.Image == null ? b.DisplayCaption() : "", Image = b.Image, Enabled = b.Enabled, Margin = Padding.Empty, TabStop = false, Tag = b };
                btn.Size = new Size(b.Width > 0 ? b.Width : Math.Max(20, TextRenderer.MeasureText(btn.Text, Font).Width + 8), 20);
                btn.MouseDown += (s, e) => { if (e.Button == MouseButtons.Left) RaiseButtonPressed(b); };
                btn.Click += (s, e) => PerformClick(b);
                Hook(btn);
                (b.IsLeft ? leftPanel : buttonsPanel).Controls.Add(btn);
            }
        }
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Box == null) return;
            var st = Properties.TextEditStyle;
            // Without a text editor the value's text is still shown, read-only.
            if (st != TextEditStyles.Standard) Box.ReadOnly = true;
            BuildButtons();
        }
        public override ViewInfo.BaseEditViewInfo GetViewInfo() { return new ViewInfo.ButtonEditViewInfo(Properties) { Owner = this }; }
        internal EditorButton ButtonAt(Point pt)
        {
            foreach (var panel in new[] { buttonsPanel, leftPanel })
                foreach (Control c in panel.Controls)
                    if (c.Visible && RectangleToClient(c.RectangleToScreen(c.ClientRectangle)).Contains(pt)) return c.Tag as EditorButton;
            return null;
        }
        public void PerformClick(EditorButton button)
        {
            if (button == null || !Enabled) return;
            var a = new ButtonPressedEventArgs(button);
            OnClickButton(a);
        }
        void RaiseButtonPressed(EditorButton b)
        {
            var a = new ButtonPressedEventArgs(b);
            Properties.RaiseButtonPressed(this, a);
            var h = ButtonPressed; if (h != null) h(this, a);
        }
        protected virtual void OnClickButton(ButtonPressedEventArgs e)
        {
            Properties.RaiseButtonClick(this, e);
            var h = ButtonClick; if (h != null) h(this, e);
        }
        protected override void OnEditorKeyDown(KeyEventArgs e)
        {
            base.OnEditorKeyDown(e);
            if (e.Handled) return;
            foreach (EditorButton b in Properties.Buttons)
                if (b.Shortcut != null && b.Shortcut.Key != Keys.None && b.Shortcut.Key == e.KeyData) { PerformClick(b); e.Handled = true; return; }
        }
    }

    /// <summary>The button of an EditorButton; arrow kinds are drawn as triangles.</summary>
    class EditorButtonControl : Button
    {
        protected override void OnPaint(PaintEventArgs e)
        {
            var b = Tag as EditorButton;
            var k = b != null ? b.Kind : ButtonPredefines.Glyph;
            bool down = k == ButtonPredefines.Combo || k == ButtonPredefines.DropDown || k == ButtonPredefines.Down || k == ButtonPredefines.SpinDown;
            bool up = k == ButtonPredefines.Up || k == ButtonPredefines.SpinUp;
            if ((!down && !up) || Image != null) { base.OnPaint(e); return; }
            base.OnPaint(e);
            int cx = Width / 2, cy = Height / 2;
            var pts = down ? new[] { new Point(cx - 4, cy - 2), new Point(cx + 4, cy - 2), new Point(cx, cy + 2) } : new[] { new Point(cx - 4, cy + 2), new Point(cx + 4, cy + 2), new Point(cx, cy - 2) };
            e.Graphics.FillPolygon(Enabled ? SystemBrushes.ControlText : SystemBrushes.GrayText, pts);
        }
    }

    /// <summary>Base of editors with a drop-down: the drop-down is a borderless PopupBaseForm holding the editor's popup control.</summary>
    public class PopupBaseEdit : ButtonEdit
    {
        Popup.PopupBaseForm popupForm;
        Control popupContent;
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemPopupBase(); }
        public new RepositoryItemPopupBase Properties { get { return (RepositoryItemPopupBase)base.Properties; } }
        public event CancelEventHandler QueryPopUp;
        public event EventHandler Popup;
        public event CloseUpEventHandler CloseUp;
        public event ClosedEventHandler Closed;
        public bool IsPopupOpen { get { return popupForm != null; } }

        protected virtual Popup.PopupBaseForm CreatePopupForm() { return new Popup.PopupBaseForm(this); }
        /// <summary>The control shown in the drop-down; null means no drop-down.</summary>
        protected virtual Control CreatePopupControl() { return null; }
        /// <summary>The value picked in the popup control.</summary>
        protected virtual object GetPopupValue(Control popup) { return EditValue; }
        protected virtual void OnPopupClosed(Control popup) { if (!(popup is PopupContainerControl)) popup.Dispose(); }

        public virtual void ShowPopup()
        {
            if (IsPopupOpen || Properties.ReadOnly || !Enabled) return;
            var qa = new CancelEventArgs();
            var q = QueryPopUp; if (q != null) q(this, qa);
            if (qa.Cancel || !Properties.RaiseQueryPopUp(this)) return;
            CommitText();
            var content = CreatePopupControl();
            if (content == null) return;
            var size = !Properties.PopupFormSize.IsEmpty ? Properties.PopupFormSize : new Size(Math.Max(Width, content.Width), content.Height);
            var form = CreatePopupForm();
            content.Dock = DockStyle.Fill;
            form.Controls.Add(content);
            form.ClientSize = size;
            var pt = PointToScreen(new Point(0, Height));
            var screen = Screen.FromControl(this).WorkingArea;
            if (pt.Y + form.Height > screen.Bottom) pt.Y = Math.Max(screen.Top, PointToScreen(Point.Empty).Y - form.Height);
            if (pt.X + form.Width > screen.Right) pt.X = Math.Max(screen.Left, screen.Right - form.Width);
            form.Location = pt;
            popupForm = form; popupContent = content;
            Properties.RaisePopup(this);
            var p = Popup; if (p != null) p(this, EventArgs.Empty);
            form.Show(FindForm());
            if (!form.KeepsEditorFocus) content.Focus(); else Box.Focus();
        }
        /// <summary>Closes the drop-down taking its value.</summary>
        public void ClosePopup() { ClosePopupCore(true); }
        public void CancelPopup() { ClosePopupCore(false); }
        internal void ClosePopupCore(bool accept)
        {
            var form = popupForm; var content = popupContent;
            if (form == null) return;
            popupForm = null; popupContent = null;
            form.Hide();
            var args = new CloseUpEventArgs(accept ? GetPopupValue(content) : EditValue, accept);
            Properties.RaiseCloseUp(this, args);
            var cu = CloseUp; if (cu != null) cu(this, args);
            if (accept && CanFocus) Focus();
            if (args.AcceptValue) SetEditValue(args.Value, true);
            form.Controls.Remove(content);
            OnPopupClosed(content);
            var ca = new ClosedEventArgs(accept ? PopupCloseMode.Normal : PopupCloseMode.Cancel);
            Properties.RaiseClosed(this, ca);
            var cl = Closed; if (cl != null) cl(this, ca);
            form.Dispose();
        }
        protected override void OnClickButton(ButtonPressedEventArgs e)
        {
            var k = e.Button.Kind;
            if ((k == ButtonPredefines.Combo || k == ButtonPredefines.DropDown) && e.Button.Index == Properties.ActionButtonIndex) { if (IsPopupOpen) CancelPopup(); else ShowPopup(); }
            base.OnClickButton(e);
        }
        protected override void OnEditorKeyDown(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F4 || (e.Alt && e.KeyCode == Keys.Down)) { ShowPopup(); e.Handled = true; return; }
            if (e.KeyCode == Keys.Escape && IsPopupOpen) { CancelPopup(); e.Handled = true; return; }
            base.OnEditorKeyDown(e);
        }
        protected override void OnClick(EventArgs e) { base.OnClick(e); if (Properties.TextEditStyle != TextEditStyles.Standard) ShowPopup(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); }
        protected override void Dispose(bool disposing) { if (disposing) CancelPopup(); base.Dispose(disposing); }
    }
}

namespace DevExpress.XtraEditors.Popup
{
    /// <summary>The borderless window a drop-down editor shows; it closes (cancelling) when it loses activation.</summary>
    public class PopupBaseForm : Form
    {
        public PopupBaseForm(PopupBaseEdit ownerEdit)
        {
            OwnerEdit = ownerEdit; FormBorderStyle = FormBorderStyle.None; ShowInTaskbar = false; StartPosition = FormStartPosition.Manual; KeyPreview = true;
            ControlBox = false; MinimizeBox = false; MaximizeBox = false; Padding = new Padding(1); BackColor = SystemColors.ControlDark;
        }
        public PopupBaseEdit OwnerEdit { get; private set; }
        /// <summary>True where the typing stays in the editor while the drop-down shows.</summary>
        public virtual bool KeepsEditorFocus { get { return ShowWithoutActivation; } }
        protected override void OnDeactivate(EventArgs e) { base.OnDeactivate(e); if (Visible && !KeepsEditorFocus) OwnerEdit.CancelPopup(); }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Escape) { OwnerEdit.CancelPopup(); e.Handled = true; }
        }
    }
    public class PopupContainerForm : PopupBaseForm
    {
        public PopupContainerForm(PopupContainerEdit ownerEdit) : base(ownerEdit) { }
        public new PopupContainerEdit OwnerEdit { get { return (PopupContainerEdit)base.OwnerEdit; } }
    }
}
