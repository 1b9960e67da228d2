// Stand-in for Infragistics.Win embeddable editors: an editor turns its owner's value into text and back.
// The stand-in editors never enter an in-place edit mode; the controls host plain WinForms input controls instead.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace Infragistics.Win
{
    public interface IProvidesEmbeddableEditor
    {
        EmbeddableEditorBase Editor { get; }
    }

    public interface IEmbeddableTextBoxListener
    {
        void OnKeyDown(KeyEventArgs e);
        void OnKeyPress(KeyPressEventArgs e);
    }

    public class BeforeExitEditModeEventArgs : CancelEventArgs
    {
        public BeforeExitEditModeEventArgs(bool forceExit, bool applyChanges) { ForceExit = forceExit; ApplyChanges = applyChanges; }
        public bool ForceExit { get; private set; }
        public bool ApplyChanges { get; set; }
    }
    public delegate void BeforeExitEditModeEventHandler(object sender, BeforeExitEditModeEventArgs e);

    public class EmbeddableMouseEventArgs : EventArgs
    {
        public EmbeddableMouseEventArgs(EmbeddableUIElementBase element, MouseEventArgs mouseArgs) { Element = element; MouseArgs = mouseArgs; }
        public EmbeddableUIElementBase Element { get; private set; }
        public MouseEventArgs MouseArgs { get; private set; }
    }
    public class EmbeddableMouseDownEventArgs : EmbeddableMouseEventArgs
    {
        public EmbeddableMouseDownEventArgs(EmbeddableUIElementBase element, MouseEventArgs mouseArgs) : base(element, mouseArgs) { }
        public bool EatMessage { get; set; }
    }
    public delegate void EmbeddableMouseDownEventHandler(object sender, EmbeddableMouseDownEventArgs e);
    public delegate void EmbeddableMouseEventHandler(object sender, EmbeddableMouseEventArgs e);

    /// <summary>Answers an editor's questions about the value it shows (type, format, range, looks).</summary>
    public abstract class EmbeddableEditorOwnerBase
    {
        public abstract Control GetControl(object ownerContext);
        public abstract object GetValue(object ownerContext);
        public abstract Type GetDataType(object ownerContext);
        public abstract bool IsEnabled(object ownerContext);
        public abstract bool ResolveAppearance(object ownerContext, ref AppearanceData appearance, ref AppearancePropFlags requestedProps, EmbeddableEditorArea area, bool hotTracking, string customArea);
        public virtual bool IsNullable(object ownerContext) { return true; }
        public virtual bool ShouldDrawFocus(object ownerContext) { return false; }
        public virtual bool IsReadOnly(object ownerContext) { return false; }
        public virtual bool IsMultiLine(object ownerContext) { return false; }
        public virtual bool WrapText(object ownerContext) { return false; }
        public virtual bool DesignMode { get { return false; } }
        public virtual void GetFormatInfo(object ownerContext, out string format, out IFormatProvider provider) { format = null; provider = null; }
        public virtual object GetMaxValue(object ownerContext) { return null; }
        public virtual object GetMinValue(object ownerContext) { return null; }
        public virtual bool GetNullText(object ownerContext, out string nullText) { nullText = null; return false; }
        public virtual bool GetMaxLength(object ownerContext, out int maxLength) { maxLength = 0; return false; }
        public virtual bool GetPasswordChar(object ownerContext, out char passwordChar) { passwordChar = (char)0; return false; }
        public virtual bool GetPromptChar(object ownerContext, out char promptChar) { promptChar = '_'; return false; }
        public virtual CharacterCasing GetCharacterCasing(object ownerContext) { return CharacterCasing.Normal; }
        public virtual bool GetBorderStyle(object ownerContext, out UIElementBorderStyle borderStyle) { borderStyle = UIElementBorderStyle.Default; return false; }
        public virtual bool GetButtonStyle(object ownerContext, out UIElementButtonStyle buttonStyle) { buttonStyle = UIElementButtonStyle.Default; return false; }
        public virtual EmbeddableElementDisplayStyle GetDisplayStyle(object ownerContext) { return EmbeddableElementDisplayStyle.Default; }
        public virtual DefaultableBoolean DrawAsActive(object ownerContext) { return DefaultableBoolean.Default; }
        public virtual ImageList GetImageList(object ownerContext) { return null; }
        public virtual Color GetImageTransparentColor(object ownerContext) { return Color.Empty; }
        public virtual ContextMenu GetContextMenu(object ownerContext) { return null; }
        public virtual EmbeddableEditorBase GetEditor(object ownerContext) { return null; }
        public virtual object GetEditorContext(object ownerContext) { return null; }
        public virtual void SetEditorContext(object ownerContext, object editorContext) { }
        public virtual IValueList GetValueList(object ownerContext) { return null; }
        public virtual bool MustSelectFromList(object ownerContext) { return false; }
        public virtual bool GetAutoEdit(object ownerContext) { return false; }
        public virtual bool IsKeyMapped(Keys keyData, EmbeddableUIElementBase element) { return false; }
        public virtual bool ShowHotkeyPrefix(object ownerContext) { return false; }
        public virtual ScrollBars GetTextBoxScrollBars(object ownerContext) { return ScrollBars.None; }
        public virtual Size GetDropDownListOffset(object ownerContext) { return Size.Empty; }
        public virtual bool GetMaskInfo(object ownerContext, out string mask, out UltraWinMaskedEdit.MaskMode dataMode, out UltraWinMaskedEdit.MaskMode displayMode, out UltraWinMaskedEdit.MaskMode clipMode)
        { mask = null; dataMode = displayMode = clipMode = UltraWinMaskedEdit.MaskMode.Raw; return false; }
        public virtual void OnEnterEditor(EmbeddableEditorBase editor) { }
        public virtual void OnLeaveEditor(EmbeddableEditorBase editor) { }
        public void RaiseKeyDown(KeyEventArgs e) { }
        public void RaiseKeyPress(KeyPressEventArgs e) { }
        public void RaiseKeyUp(KeyEventArgs e) { }
    }

    /// <summary>Base of the editors: converts values to display text, using the owner's format and provider.</summary>
    public abstract class EmbeddableEditorBase : IDisposable
    {
        private EmbeddableEditorOwnerBase defaultOwner;
        private object value;
        protected EmbeddableEditorBase() { }
        protected EmbeddableEditorBase(EmbeddableEditorOwnerBase defaultOwner) { this.defaultOwner = defaultOwner; }

        public EmbeddableEditorOwnerBase DefaultOwner { get { return defaultOwner; } }
        /// <summary>The stand-in editors never enter an in-place edit mode of their own.</summary>
        public virtual bool IsInEditMode { get { return false; } }
        public bool IsEnteringEditMode { get { return false; } }
        public virtual bool IsValid { get { return true; } }
        public virtual bool CanFocus { get { return false; } }
        public EmbeddableUIElementBase ElementBeingEdited { get { return null; } }
        public bool Disposed { get; private set; }

        public virtual object Value
        {
            get { return value; }
            set { if (!object.Equals(this.value, value)) { this.value = value; OnValueChanged(EventArgs.Empty); } }
        }

        public event EventHandler ValueChanged;
        public event KeyEventHandler KeyDown;
        public event KeyPressEventHandler KeyPress;
        public event KeyEventHandler KeyUp;
        public event EventHandler AfterEnterEditMode;
        public event BeforeExitEditModeEventHandler BeforeExitEditMode;
        public event EventHandler AfterExitEditMode;
        public event EmbeddableMouseDownEventHandler MouseDown;
        public event EventHandler Enter;
        public event EventHandler Leave;

        protected virtual void OnValueChanged(EventArgs e) { var h = ValueChanged; if (h != null) h(this, e); }

        /// <summary>The stand-in edits through the control's own input control, so in-place edit mode is never entered.</summary>
        public virtual bool EnterEditMode(EmbeddableUIElementBase element) { return false; }
        /// <summary>
        /// Returns true without raising BeforeExitEditMode or AfterExitEditMode; this stub declares
        /// those events, and AfterEnterEditMode, but never fires them, unlike Infragistics, which
        /// raises them around in-place editing.
        /// </summary>
        public virtual bool ExitEditMode(bool forceExit, bool applyChanges) { return true; }
        public virtual bool Focus() { return false; }
        public virtual bool IsInputKey(Keys keyData) { return false; }

        /// <summary>The text a value shows: empty for null, formatted with the owner's format string and provider.</summary>
        public virtual string DataValueToText(object valueToConvert, EmbeddableEditorOwnerBase owner, object ownerContext)
        {
            if (valueToConvert == null || valueToConvert is DBNull) return string.Empty;
            string format = null; IFormatProvider provider = null;
            if (owner != null) owner.GetFormatInfo(ownerContext, out format, out provider);
            IFormattable f = valueToConvert as IFormattable;
            if (f != null) return f.ToString(string.IsNullOrEmpty(format) ? null : format, provider ?? CultureInfo.CurrentCulture);
            return valueToConvert.ToString();
        }

        public abstract EmbeddableUIElementBase GetEmbeddableElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext, EmbeddableUIElementBase previousElement);
        public virtual EmbeddableUIElementBase GetEmbeddableElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext, bool includeEditElements, bool reserveSpaceForEditElements, bool drawOuterBorders, EmbeddableUIElementBase previousElement)
        { return GetEmbeddableElement(parent, owner, ownerContext, previousElement); }
        public virtual void Dispose() { Disposed = true; }
    }

    /// <summary>The element through which an editor appears inside a control.</summary>
    public abstract class EmbeddableUIElementBase : UIElement
    {
        protected EmbeddableUIElementBase(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext) : base(parent)
        { Owner = owner; Editor = editor; OwnerContext = ownerContext; }
        public EmbeddableEditorOwnerBase Owner { get; internal set; }
        public EmbeddableEditorBase Editor { get; internal set; }
        public object OwnerContext { get; internal set; }
        public bool IsHotTracking { get; internal set; }
        public event EmbeddableMouseDownEventHandler MouseDown;
        protected bool RaiseMouseDown(MouseEventArgs e)
        {
            var h = MouseDown; if (h == null) return false;
            EmbeddableMouseDownEventArgs args = new EmbeddableMouseDownEventArgs(this, e);
            h(this, args); return args.EatMessage;
        }
    }

    public class EditorWithTextUIElement : EmbeddableUIElementBase
    {
        public EditorWithTextUIElement(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext) : base(parent, owner, editor, ownerContext) { }
    }
    public class EditorWithComboUIElement : EditorWithTextUIElement
    {
        public EditorWithComboUIElement(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext) : base(parent, owner, editor, ownerContext) { }
    }

    /// <summary>A text editor.</summary>
    public class EditorWithText : EmbeddableEditorBase, IEmbeddableTextBoxListener
    {
        public EditorWithText() { }
        public EditorWithText(EmbeddableEditorOwnerBase owner) : base(owner) { }
        public string CurrentEditText { get { return Convert.ToString(Value); } }
        public int SelectionStart { get; set; }
        public int SelectionLength { get; set; }
        public string SelectedText { get; set; }
        public TextBox TextBox { get { return null; } }
        public bool IsDroppedDown { get; protected set; }
        public bool AcceptsReturn { get; set; }
        public bool AcceptsTab { get; set; }
        public ScrollBars ScrollBars { get; set; }
        protected virtual EditorWithTextUIElement CreateElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext)
        { return new EditorWithTextUIElement(parent, owner, this, ownerContext); }
        public override EmbeddableUIElementBase GetEmbeddableElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext, EmbeddableUIElementBase previousElement)
        {
            EditorWithTextUIElement e = previousElement as EditorWithTextUIElement;
            if (e == null || e.Editor != this) e = CreateElement(parent, owner, ownerContext);
            e.Parent = parent; e.Owner = owner; e.OwnerContext = ownerContext;
            return e;
        }
        void IEmbeddableTextBoxListener.OnKeyDown(KeyEventArgs e) { }
        void IEmbeddableTextBoxListener.OnKeyPress(KeyPressEventArgs e) { }
    }

    /// <summary>A text editor with a drop-down list of value-list items.</summary>
    public class EditorWithCombo : EditorWithText, IMRUListProvider
    {
        public EditorWithCombo() { }
        public EditorWithCombo(EmbeddableEditorOwnerBase owner) : base(owner) { }
        public int SelectedIndex { get; set; }
        public ButtonAlignment ButtonAlignment { get; set; }
        public ButtonDisplayStyle ButtonDisplayStyle { get; set; }
        public bool HasMRUList { get; set; }
        public int MaxMRUItems { get; set; }
        public object[] MRUList { get; set; }
        public event EventHandler SelectionChanged;
        public event EventHandler SelectionChangeCommitted;
        public event CancelEventHandler BeforeDropDown;
        public event EventHandler AfterDropDown;
        public event EventHandler AfterCloseUp;
        private ValueList valueList;
        /// <summary>The list the editor offers: the owner's, else its own.</summary>
        public IValueList ValueList { get { IValueList v = DefaultOwner == null ? null : DefaultOwner.GetValueList(null); return v ?? InternalValueList; } }
        public ValueList InternalValueList { get { if (valueList == null) valueList = new ValueList(); return valueList; } }
        /// <summary>
        /// Returns false and opens nothing, and CloseUp below does nothing either, whereas
        /// Infragistics' DropDown shows the editor's list; this stub never raises BeforeDropDown,
        /// AfterDropDown or AfterCloseUp.
        /// </summary>
        public bool DropDown() { return false; }
        public void CloseUp() { }
        protected override EditorWithTextUIElement CreateElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext)
        { return new EditorWithComboUIElement(parent, owner, this, ownerContext); }
    }

    /// <summary>A check box editor: a check state with optional third (indeterminate) state.</summary>
    public class CheckEditor : EmbeddableEditorBase
    {
        public delegate void BeforeCheckStateChangedHandler(object sender, CancelEventArgs e);
        public delegate void AfterCheckStateChangedHandler(object sender, EventArgs e);
        private CheckState checkState;
        private readonly AppearanceHolder checkedAppearance = new AppearanceHolder(), hotTrackingAppearance = new AppearanceHolder(), indeterminateAppearance = new AppearanceHolder();
        public CheckEditor() { CheckAlign = ContentAlignment.MiddleLeft; }
        public CheckEditor(EmbeddableEditorOwnerBase owner) : base(owner) { CheckAlign = ContentAlignment.MiddleLeft; }
        public event BeforeCheckStateChangedHandler BeforeCheckStateChanged;
        public event AfterCheckStateChangedHandler AfterCheckStateChanged;
        public CheckState CheckState
        {
            get { return checkState; }
            set
            {
                if (value == checkState) return;
                CancelEventArgs e = new CancelEventArgs();
                var before = BeforeCheckStateChanged; if (before != null) before(this, e);
                if (e.Cancel) return;
                checkState = value;
                base.Value = value == CheckState.Indeterminate ? (object)null : value == CheckState.Checked;
                var after = AfterCheckStateChanged; if (after != null) after(this, EventArgs.Empty);
            }
        }
        public bool Checked { get { return checkState != CheckState.Unchecked; } set { CheckState = value ? CheckState.Checked : CheckState.Unchecked; } }
        public bool ThreeState { get; set; }
        public ContentAlignment CheckAlign { get; set; }
        public EditCheckStyle Style { get; set; }
        public string Text { get; set; }
        public Color ImageTransparentColor { get; set; }
        public AppearanceBase CheckedAppearance { get { return checkedAppearance.Appearance; } set { checkedAppearance.Appearance = value; } }
        public AppearanceBase HotTrackingAppearance { get { return hotTrackingAppearance.Appearance; } set { hotTrackingAppearance.Appearance = value; } }
        public AppearanceBase IndeterminateAppearance { get { return indeterminateAppearance.Appearance; } set { indeterminateAppearance.Appearance = value; } }
        public bool HasCheckedAppearance { get { return checkedAppearance.HasAppearance; } }
        public bool HasHotTrackingAppearance { get { return hotTrackingAppearance.HasAppearance; } }
        public bool HasIndeterminateAppearance { get { return indeterminateAppearance.HasAppearance; } }
        public void ResetCheckedAppearance() { checkedAppearance.Reset(); }
        public void ResetHotTrackingAppearance() { hotTrackingAppearance.Reset(); }
        public void ResetIndeterminateAppearance() { indeterminateAppearance.Reset(); }
        public bool ShouldSerializeCheckedAppearance() { return checkedAppearance.ShouldSerialize(); }
        public bool ShouldSerializeHotTrackingAppearance() { return hotTrackingAppearance.ShouldSerialize(); }
        public bool ShouldSerializeIndeterminateAppearance() { return indeterminateAppearance.ShouldSerialize(); }
        public override EmbeddableUIElementBase GetEmbeddableElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext, EmbeddableUIElementBase previousElement)
        {
            CheckEditorUIElement e = previousElement as CheckEditorUIElement ?? new CheckEditorUIElement(parent, owner, this, ownerContext);
            e.Parent = parent; e.Owner = owner; e.OwnerContext = ownerContext;
            return e;
        }
    }
    public class CheckEditorUIElement : EmbeddableUIElementBase
    {
        public CheckEditorUIElement(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext) : base(parent, owner, editor, ownerContext) { }
    }

    /// <summary>A date editor: formats a DateTime with the owner's format and reads it back.</summary>
    public class DateTimeEditor : EditorWithText
    {
        public DateTimeEditor() { }
        public DateTimeEditor(EmbeddableEditorOwnerBase owner) : base(owner) { }
        protected override EditorWithTextUIElement CreateElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext)
        { return new DateTimeEditorUIElement(parent, owner, this, ownerContext); }
    }
    public class DateTimeEditorUIElement : EditorWithTextUIElement
    {
        public DateTimeEditorUIElement(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext) : base(parent, owner, editor, ownerContext) { }
    }

    public struct UIElementBorderWidths { public int Left, Top, Right, Bottom; }

    public static class DrawUtility
    {
        /// <summary>The widths of a border style on the given sides (one pixel for flat styles, two for 3-D ones).</summary>
        public static UIElementBorderWidths CalculateBorderWidths(UIElementBorderStyle borderStyle, Border3DSide sides, UIElement element)
        {
            int w = borderStyle == UIElementBorderStyle.None ? 0 : (borderStyle == UIElementBorderStyle.Inset || borderStyle == UIElementBorderStyle.Raised || borderStyle == UIElementBorderStyle.Etched ? 2 : 1);
            UIElementBorderWidths r;
            r.Left = (sides & Border3DSide.Left) != 0 ? w : 0; r.Top = (sides & Border3DSide.Top) != 0 ? w : 0;
            r.Right = (sides & Border3DSide.Right) != 0 ? w : 0; r.Bottom = (sides & Border3DSide.Bottom) != 0 ? w : 0;
            return r;
        }
    }

    /// <summary>An editor choosing one item of a value list (option buttons).</summary>
    public class OptionSetEditor : EmbeddableEditorBase
    {
        public OptionSetEditor() { }
        public OptionSetEditor(EmbeddableEditorOwnerBase owner) : base(owner) { }
        public override EmbeddableUIElementBase GetEmbeddableElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext, EmbeddableUIElementBase previousElement)
        {
            OptionSetEmbeddableUIElement e = previousElement as OptionSetEmbeddableUIElement ?? new OptionSetEmbeddableUIElement(parent, owner, this, ownerContext);
            e.Parent = parent; e.Owner = owner; e.OwnerContext = ownerContext;
            return e;
        }
    }
    public class OptionSetEmbeddableUIElement : EmbeddableUIElementBase
    {
        public OptionSetEmbeddableUIElement(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext) : base(parent, owner, editor, ownerContext) { }
    }

    /// <summary>A colour chosen by the user, kept under a name.</summary>
    public class CustomColor
    {
        public CustomColor() { }
        public CustomColor(Color color) { Color = color; }
        public Color Color { get; set; }
    }

    /// <summary>A text editor of a Color value; the text is the colour's name or its R, G, B parts.</summary>
    public class ColorPickerEditor : EditorWithText
    {
        private CustomColor[] customColors = new CustomColor[0];
        public ColorPickerEditor() { DefaultColor = Color.Black; }
        public ColorPickerEditor(EmbeddableEditorOwnerBase owner) : base(owner) { DefaultColor = Color.Black; }
        public Color Color { get { return Value is Color ? (Color)Value : DefaultColor; } set { Value = value; } }
        public Color DefaultColor { get; set; }
        public bool AllowEmpty { get; set; }
        public CustomColor[] CustomColors { get { return customColors; } set { customColors = value ?? new CustomColor[0]; } }
        public void ResetColor() { Value = DefaultColor; }
        public void ResetDefaultColor() { DefaultColor = Color.Black; }
        public bool ShouldSerializeColor() { return Color != DefaultColor; }
        public bool ShouldSerializeDefaultColor() { return DefaultColor != Color.Black; }

        /// <summary>Reads a colour name or "R, G, B"; empty or unreadable text gives Empty (when allowed) or the default.</summary>
        public static Color ColorFromString(string text, Color defaultColor, bool allowEmpty)
        {
            Color fallback = allowEmpty ? Color.Empty : defaultColor;
            if (string.IsNullOrEmpty(text) || text.Trim().Length == 0) return fallback;
            string[] parts = text.Split(',');
            int r, g, b;
            if (parts.Length == 3 && int.TryParse(parts[0].Trim(), out r) && int.TryParse(parts[1].Trim(), out g) && int.TryParse(parts[2].Trim(), out b)
                && r >= 0 && r < 256 && g >= 0 && g < 256 && b >= 0 && b < 256)
                return Color.FromArgb(r, g, b);
            Color named = Color.FromName(text.Trim());
            return named.IsKnownColor ? named : fallback;
        }
    }

    public class EmbeddableColorPickerUIElement : EditorWithTextUIElement
    {
        public EmbeddableColorPickerUIElement(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext) : base(parent, owner, editor, ownerContext) { }
        /// <summary>The colour's name when it has one, else its R, G, B parts.</summary>
        public static string GetColorName(Color color)
        {
            if (color.IsEmpty) return string.Empty;
            if (color.IsNamedColor) return color.Name;
            return color.R + ", " + color.G + ", " + color.B;
        }
    }

    /// <summary>A combo editor listing the installed font families.</summary>
    public class FontNameEditor : EditorWithCombo
    {
        public FontNameEditor() { }
        public FontNameEditor(EmbeddableEditorOwnerBase owner) : base(owner) { }
        public bool ShowFontNamesInFont { get; set; }
        public bool ShowFontTypeIndicator { get; set; }
        public void RefreshList()
        {
            InternalValueList.ValueListItems.Clear();
            foreach (FontFamily f in FontFamily.Families) InternalValueList.ValueListItems.Add(f.Name, f.Name);
        }
        public bool IsSymbolFont(string fontName)
        {
            try { using (Font f = new Font(fontName, 10f)) return f.GdiCharSet == 2; } catch { return false; }
        }
    }

    public static class Utilities
    {
        public static bool IsControlOnActiveForm(Control control)
        {
            Form f = control == null ? null : control.FindForm();
            return f != null && (f == Form.ActiveForm || (f.IsMdiChild && f.MdiParent != null && f.MdiParent.ActiveMdiChild == f));
        }
    }
}
