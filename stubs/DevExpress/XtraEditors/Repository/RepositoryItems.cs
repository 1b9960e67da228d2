// Stand-in for DevExpress XtraEditors.Repository: editor settings ("repository items") that editors, grids and bar edit items share.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : Component, ISupportInitialize
    {
        bool readOnly, enabled = true;
        int updateCount;
        public RepositoryItem()
        {
            Appearance = new AppearanceObject(); AppearanceDisabled = new AppearanceObject(); AppearanceFocused = new AppearanceObject(); AppearanceReadOnly = new AppearanceObject();
            DisplayFormat = new FormatInfo(); EditFormat = new FormatInfo(); LookAndFeel = new LookAndFeel.UserLookAndFeel(this); AutoHeight = true; NullText = "";
            Appearance.Changed += (s, e) => OnPropertiesChanged();
        }
        /// <summary>Raised when a setting changes so that the owning editor refreshes.</summary>
        public event EventHandler PropertiesChanged;
        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event KeyEventHandler KeyDown;
        public event KeyEventHandler KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event EventHandler Enter;
        public event EventHandler Leave;
        public event CancelEventHandler Validating;
        public event EventHandler Modified;
        public event MouseEventHandler MouseDown;
        public event MouseEventHandler MouseUp;
        public event ConvertEditValueEventHandler FormatEditValue;
        public event ConvertEditValueEventHandler ParseEditValue;

        public AppearanceObject Appearance { get; private set; }
        public AppearanceObject AppearanceDisabled { get; private set; }
        public AppearanceObject AppearanceFocused { get; private set; }
        public AppearanceObject AppearanceReadOnly { get; private set; }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; private set; }
        public FormatInfo DisplayFormat { get; private set; }
        public FormatInfo EditFormat { get; private set; }
        public bool AutoHeight { get; set; }
        public bool ReadOnly { get { return readOnly; } set { readOnly = value; OnPropertiesChanged(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; OnPropertiesChanged(); } }
        public string AccessibleName { get; set; }
        public string AccessibleDescription { get; set; }
        public AccessibleRole AccessibleRole { get; set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public BorderStyles BorderStyle { get; set; }
        public string NullText { get; set; }
        public bool ExportMode { get; set; }
        public DefaultBoolean AllowHtmlDraw { get; set; }
        public static int EditValueChangedFiringDelay { get; set; }
        /// <summary>
        /// DevExpress returns the registered editor name, such as ComboBoxEdit for
        /// RepositoryItemComboBox. This stub strips RepositoryItem from the class name, which gives
        /// ComboBox there and ImageComboBox for RepositoryItemImageComboBox. CreateEditor looks up
        /// that stripped name in the registry.
        /// </summary>
        public virtual string EditorTypeName { get { return GetType().Name.Replace("RepositoryItem", ""); } }
        public BaseEdit OwnerEdit { get; internal set; }
        public bool IsLoading { get { return updateCount > 0; } }
        /// <summary>The item whose settings an in-place editor copied; its event handlers are the ones raised.</summary>
        internal RepositoryItem Source;
        protected T Src<T>() where T : RepositoryItem { return (Source as T) ?? (T)this; }

        public void BeginInit() { updateCount++; }
        public void EndInit() { if (updateCount > 0) updateCount--; OnPropertiesChanged(); }
        public void BeginUpdate() { updateCount++; }
        public void EndUpdate() { if (updateCount > 0) updateCount--; OnPropertiesChanged(); }
        public void CancelUpdate() { if (updateCount > 0) updateCount--; }
        protected internal void OnPropertiesChanged() { if (updateCount > 0) return; var h = PropertiesChanged; if (h != null) h(this, EventArgs.Empty); }

        /// <summary>Creates an editor of this kind that uses these settings.</summary>
        public virtual BaseEdit CreateEditor()
        {
            var reg = Registrator.EditorRegistrationInfo.Default.Editors[EditorTypeName];
            var e = reg != null && reg.EditorType != null ? (BaseEdit)Activator.CreateInstance(reg.EditorType) : NewEditor();
            e.AssignProperties(this); return e;
        }
        protected internal virtual BaseEdit NewEditor() { return new TextEdit(); }

        /// <summary>Text shown for a value outside an editor (grid cells, bar items).</summary>
        public virtual string GetDisplayText(object editValue) { return GetDisplayText(DisplayFormat, editValue); }
        public virtual string GetDisplayText(FormatInfo format, object editValue)
        {
            var args = new ConvertEditValueEventArgs(editValue);
            var h = Src<RepositoryItem>().FormatEditValue; if (h != null) { h(this, args); if (args.Handled) return Convert.ToString(args.Value); }
            if (editValue == null || editValue is DBNull) return "";
            if (format != null && format.FormatType != FormatType.None && !string.IsNullOrEmpty(format.FormatString)) return format.GetDisplayText(editValue);
            return Convert.ToString(editValue);
        }
        internal object RaiseParse(object value)
        {
            var h = Src<RepositoryItem>().ParseEditValue; if (h == null) return value;
            var a = new ConvertEditValueEventArgs(value); h(this, a); return a.Value;
        }

        /// <summary>
        /// DevExpress's Assign copies every setting and also the event handlers. This one copies
        /// only the settings listed in each override and sets Source instead, so the copy raises
        /// the handlers of the item it came from. Source of a copy of a copy still points to the
        /// first item.
        /// </summary>
        public virtual void Assign(RepositoryItem item)
        {
            if (item == null) return;
            Appearance.Assign(item.Appearance); DisplayFormat.FormatType = item.DisplayFormat.FormatType; DisplayFormat.FormatString = item.DisplayFormat.FormatString;
            EditFormat.FormatType = item.EditFormat.FormatType; EditFormat.FormatString = item.EditFormat.FormatString;
            readOnly = item.readOnly; enabled = item.enabled; NullText = item.NullText; BorderStyle = item.BorderStyle; AutoHeight = item.AutoHeight; Tag = item.Tag;
            Source = item.Source ?? item;
        }

        internal void RaiseEditValueChanged(object sender, EventArgs e) { var h = Src<RepositoryItem>().EditValueChanged; if (h != null) h(sender, e); }
        internal void RaiseEditValueChanging(object sender, ChangingEventArgs e) { var h = Src<RepositoryItem>().EditValueChanging; if (h != null) h(sender, e); }
        internal void RaiseClick(object sender, EventArgs e) { var h = Src<RepositoryItem>().Click; if (h != null) h(sender, e); }
        internal void RaiseDoubleClick(object sender, EventArgs e) { var h = Src<RepositoryItem>().DoubleClick; if (h != null) h(sender, e); }
        internal void RaiseKeyDown(object sender, KeyEventArgs e) { var h = Src<RepositoryItem>().KeyDown; if (h != null) h(sender, e); }
        internal void RaiseKeyUp(object sender, KeyEventArgs e) { var h = Src<RepositoryItem>().KeyUp; if (h != null) h(sender, e); }
        internal void RaiseKeyPress(object sender, KeyPressEventArgs e) { var h = Src<RepositoryItem>().KeyPress; if (h != null) h(sender, e); }
        internal void RaiseEnter(object sender, EventArgs e) { var h = Src<RepositoryItem>().Enter; if (h != null) h(sender, e); }
        internal void RaiseLeave(object sender, EventArgs e) { var h = Src<RepositoryItem>().Leave; if (h != null) h(sender, e); }
        internal void RaiseValidating(object sender, CancelEventArgs e) { var h = Src<RepositoryItem>().Validating; if (h != null) h(sender, e); }
        internal void RaiseModified(object sender, EventArgs e) { var h = Src<RepositoryItem>().Modified; if (h != null) h(sender, e); }
        internal void RaiseMouseDown(object sender, MouseEventArgs e) { var h = Src<RepositoryItem>().MouseDown; if (h != null) h(sender, e); }
        internal void RaiseMouseUp(object sender, MouseEventArgs e) { var h = Src<RepositoryItem>().MouseUp; if (h != null) h(sender, e); }
    }
    public delegate void ConvertEditValueEventHandler(object sender, ConvertEditValueEventArgs e);

    public class RepositoryItemTextEdit : RepositoryItem
    {
        char passwordChar;
        public RepositoryItemTextEdit() { Mask = new MaskProperties(); NullValuePrompt = ""; }
        public MaskProperties Mask { get; private set; }
        public int MaxLength { get; set; }
        public string NullValuePrompt { get; set; }
        public bool NullValuePromptShowForEmptyValue { get; set; }
        public CharacterCasing CharacterCasing { get; set; }
        public char PasswordChar { get { return passwordChar; } set { passwordChar = value; OnPropertiesChanged(); } }
        public bool UseSystemPasswordChar { get; set; }
        public bool AllowNullInput { get; set; }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var t = item as RepositoryItemTextEdit; if (t == null) return;
            Mask.Assign(t.Mask); MaxLength = t.MaxLength; NullValuePrompt = t.NullValuePrompt; CharacterCasing = t.CharacterCasing; passwordChar = t.passwordChar; UseSystemPasswordChar = t.UseSystemPasswordChar; AllowNullInput = t.AllowNullInput;
        }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            if (Mask.UseMaskAsDisplayFormat && !string.IsNullOrEmpty(Mask.EditMask) && editValue is IFormattable && (Mask.MaskType == MaskType.Numeric || Mask.MaskType == MaskType.DateTime || Mask.MaskType == MaskType.DateTimeAdvancingCaret))
            {
                try { return ((IFormattable)editValue).ToString(Mask.EditMask, null); } catch (FormatException) { }
            }
            return base.GetDisplayText(format, editValue);
        }
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        public RepositoryItemMemoEdit() { WordWrap = true; ScrollBars = ScrollBars.Vertical; AcceptsReturn = true; }
        public ScrollBars ScrollBars { get; set; }
        public bool WordWrap { get; set; }
        public bool AcceptsReturn { get; set; }
        public bool AcceptsTab { get; set; }
        protected internal override BaseEdit NewEditor() { return new MemoEdit(); }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        public RepositoryItemButtonEdit()
        {
            Buttons = new EditorButtonCollection(); Buttons.CollectionChanged += (s, e) => OnPropertiesChanged();
            if (AddsDefaultButton) { Buttons.Add(new EditorButton(DefaultButtonKind)); Buttons.HoldsDefault = true; }
        }
        protected virtual bool AddsDefaultButton { get { return true; } }
        protected virtual ButtonPredefines DefaultButtonKind { get { return ButtonPredefines.Ellipsis; } }
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        public EditorButtonCollection Buttons { get; private set; }
        TextEditStyles textEditStyle;
        public TextEditStyles TextEditStyle { get { return textEditStyle; } set { textEditStyle = value; OnPropertiesChanged(); } }
        public int ActionButtonIndex { get; set; }
        protected internal override BaseEdit NewEditor() { return new ButtonEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var b = item as RepositoryItemButtonEdit; if (b == null) return;
            Buttons.Assign(b.Buttons); textEditStyle = b.textEditStyle; ActionButtonIndex = b.ActionButtonIndex;
        }
        internal void RaiseButtonClick(object sender, ButtonPressedEventArgs e) { var h = Src<RepositoryItemButtonEdit>().ButtonClick; if (h != null) h(sender, e); }
        internal void RaiseButtonPressed(object sender, ButtonPressedEventArgs e) { var h = Src<RepositoryItemButtonEdit>().ButtonPressed; if (h != null) h(sender, e); }
    }

    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        protected override ButtonPredefines DefaultButtonKind { get { return ButtonPredefines.Combo; } }
        public event CancelEventHandler QueryPopUp;
        public event EventHandler Popup;
        public event CloseUpEventHandler CloseUp;
        public event ClosedEventHandler Closed;
        public Size PopupFormSize { get; set; }
        public bool ShowDropDown { get; set; }
        public PopupSizeable PopupSizeable { get; set; }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var p = item as RepositoryItemPopupBase; if (p == null) return;
            PopupFormSize = p.PopupFormSize;
        }
        internal bool RaiseQueryPopUp(object sender) { var a = new CancelEventArgs(); var h = Src<RepositoryItemPopupBase>().QueryPopUp; if (h != null) h(sender, a); return !a.Cancel; }
        internal void RaisePopup(object sender) { var h = Src<RepositoryItemPopupBase>().Popup; if (h != null) h(sender, EventArgs.Empty); }
        internal void RaiseCloseUp(object sender, CloseUpEventArgs e) { var h = Src<RepositoryItemPopupBase>().CloseUp; if (h != null) h(sender, e); }
        internal void RaiseClosed(object sender, ClosedEventArgs e) { var h = Src<RepositoryItemPopupBase>().Closed; if (h != null) h(sender, e); }
    }
    public enum PopupSizeable { Default, True, False }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        public RepositoryItemComboBox() { Items = new ComboBoxItemCollection(); Items.CollectionChanged += (s, e) => OnPropertiesChanged(); DropDownRows = 7; }
        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;
        public ComboBoxItemCollection Items { get; private set; }
        public int DropDownRows { get; set; }
        public bool CaseSensitiveSearch { get; set; }
        public bool AutoComplete { get; set; }
        public bool Sorted { get; set; }
        protected internal override BaseEdit NewEditor() { return new ComboBoxEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var c = item as RepositoryItemComboBox; if (c == null) return;
            Items.BeginUpdate(); Items.Clear(); foreach (var i in c.Items) Items.Add(i); Items.EndUpdate();
            DropDownRows = c.DropDownRows; CaseSensitiveSearch = c.CaseSensitiveSearch;
        }
        internal void RaiseSelectedIndexChanged(object sender) { var h = Src<RepositoryItemComboBox>().SelectedIndexChanged; if (h != null) h(sender, EventArgs.Empty); var h2 = Src<RepositoryItemComboBox>().SelectedValueChanged; if (h2 != null) h2(sender, EventArgs.Empty); }
    }

    public class RepositoryItemImageComboBox : RepositoryItemComboBox
    {
        public RepositoryItemImageComboBox() { Items = new ImageComboBoxItemCollection(); Items.CollectionChanged += (s, e) => OnPropertiesChanged(); }
        public new ImageComboBoxItemCollection Items { get; private set; }
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        protected internal override BaseEdit NewEditor() { return new ImageComboBoxEdit(); }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            var i = Items.GetItem(editValue); return i != null ? i.Description : base.GetDisplayText(format, editValue);
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var c = item as RepositoryItemImageComboBox; if (c == null) return;
            Items.BeginUpdate(); Items.Clear(); foreach (ImageComboBoxItem i in c.Items) Items.Add(i); Items.EndUpdate(); SmallImages = c.SmallImages;
        }
    }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemDateEdit()
        {
            VistaTimeProperties = new RepositoryItemTimeEdit(); MinValue = DateTime.MinValue; MaxValue = DateTime.MinValue; ShowToday = true; ShowClear = true;
            DisplayFormat.FormatType = FormatType.DateTime; DisplayFormat.FormatString = "d"; EditFormat.FormatType = FormatType.DateTime; EditFormat.FormatString = "d";
        }
        public RepositoryItemTimeEdit VistaTimeProperties { get; private set; }
        public DateTime MinValue { get; set; }
        public DateTime MaxValue { get; set; }
        public bool ShowToday { get; set; }
        public bool ShowClear { get; set; }
        public bool ShowWeekNumbers { get; set; }
        protected internal override BaseEdit NewEditor() { return new DateEdit(); }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            if (editValue is DateTime && ((DateTime)editValue) == DateTime.MinValue) return "";
            if (editValue is DateTime && (format == null || string.IsNullOrEmpty(format.FormatString)))
                return ((DateTime)editValue).ToString(string.IsNullOrEmpty(Mask.EditMask) ? "d" : Mask.EditMask);
            return base.GetDisplayText(format, editValue);
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var d = item as RepositoryItemDateEdit; if (d == null) return; MinValue = d.MinValue; MaxValue = d.MaxValue;
        }
    }

    public class RepositoryItemBaseSpinEdit : RepositoryItemButtonEdit
    {
        protected override ButtonPredefines DefaultButtonKind { get { return ButtonPredefines.SpinUp; } }
    }

    public class RepositoryItemSpinEdit : RepositoryItemBaseSpinEdit
    {
        public RepositoryItemSpinEdit() { Increment = 1; }
        public decimal MinValue { get; set; }
        public decimal MaxValue { get; set; }
        public decimal Increment { get; set; }
        public bool IsFloatValue { get; set; }
        protected internal override BaseEdit NewEditor() { return new SpinEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var s = item as RepositoryItemSpinEdit; if (s == null) return; MinValue = s.MinValue; MaxValue = s.MaxValue; Increment = s.Increment; IsFloatValue = s.IsFloatValue;
        }
        internal decimal Clamp(decimal v) { if (MinValue == 0 && MaxValue == 0) return v; return Math.Max(MinValue, Math.Min(MaxValue, v)); }
    }

    public class RepositoryItemTimeEdit : RepositoryItemBaseSpinEdit
    {
        public RepositoryItemTimeEdit() { DisplayFormat.FormatType = FormatType.DateTime; DisplayFormat.FormatString = "t"; EditFormat.FormatType = FormatType.DateTime; EditFormat.FormatString = "t"; }
        public string EditMask { get { return Mask.EditMask; } set { Mask.EditMask = value; } }
        public bool ShowCloseButton { get; set; }
        protected internal override BaseEdit NewEditor() { return new TimeEdit(); }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            if (editValue is DateTime) return ((DateTime)editValue).ToString(!string.IsNullOrEmpty(Mask.EditMask) ? Mask.EditMask : !string.IsNullOrEmpty(format?.FormatString) ? format.FormatString : "t");
            if (editValue is TimeSpan) return DateTime.Today.Add((TimeSpan)editValue).ToString("t");
            return base.GetDisplayText(format, editValue);
        }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        CheckStyles checkStyle;
        public RepositoryItemCheckEdit() { ValueChecked = true; ValueUnchecked = false; }
        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;
        public string Caption { get { return caption; } set { caption = value; OnPropertiesChanged(); } }
        public CheckStyles CheckStyle { get { return checkStyle; } set { checkStyle = value; OnPropertiesChanged(); } }
        public string DisplayValueChecked { get; set; }
        public string DisplayValueUnchecked { get; set; }
        public string DisplayValueGrayed { get; set; }
        public object ValueChecked { get; set; }
        public object ValueUnchecked { get; set; }
        public object ValueGrayed { get; set; }
        public int RadioGroupIndex { get; set; }
        public bool AllowGrayed { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        public bool AutoWidth { get; set; }
        protected internal override BaseEdit NewEditor() { return new CheckEdit(); }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            var s = ToCheckState(editValue);
            if (s == CheckState.Checked && DisplayValueChecked != null) return DisplayValueChecked;
            if (s == CheckState.Unchecked && DisplayValueUnchecked != null) return DisplayValueUnchecked;
            if (s == CheckState.Indeterminate && DisplayValueGrayed != null) return DisplayValueGrayed;
            return s == CheckState.Checked ? "\u2611" : "\u2610";
        }
        public CheckState ToCheckState(object value)
        {
            if (value == null || value is DBNull) return ValueGrayed == null && AllowGrayed ? CheckState.Indeterminate : Same(value, ValueChecked) ? CheckState.Checked : CheckState.Unchecked;
            if (Same(value, ValueChecked)) return CheckState.Checked;
            if (Same(value, ValueUnchecked)) return CheckState.Unchecked;
            if (Same(value, ValueGrayed)) return CheckState.Indeterminate;
            if (value is bool) return (bool)value ? CheckState.Checked : CheckState.Unchecked;
            try { return Convert.ToBoolean(value) ? CheckState.Checked : CheckState.Unchecked; } catch { return CheckState.Unchecked; }
        }
        public object FromCheckState(CheckState s) { return s == CheckState.Checked ? ValueChecked : s == CheckState.Unchecked ? ValueUnchecked : ValueGrayed; }
        static bool Same(object a, object b)
        {
            if (Equals(a, b)) return true;
            if (a == null || b == null || a is DBNull || b is DBNull) return false;
            try { return Convert.ToDecimal(a) == Convert.ToDecimal(b); } catch { return string.Equals(a.ToString(), b.ToString(), StringComparison.OrdinalIgnoreCase); }
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var c = item as RepositoryItemCheckEdit; if (c == null) return;
            caption = c.caption; checkStyle = c.checkStyle; ValueChecked = c.ValueChecked; ValueUnchecked = c.ValueUnchecked; ValueGrayed = c.ValueGrayed; AllowGrayed = c.AllowGrayed;
            DisplayValueChecked = c.DisplayValueChecked; DisplayValueUnchecked = c.DisplayValueUnchecked; DisplayValueGrayed = c.DisplayValueGrayed; RadioGroupIndex = c.RadioGroupIndex;
        }
        internal void RaiseCheckedChanged(object sender) { var h = Src<RepositoryItemCheckEdit>().CheckedChanged; if (h != null) h(sender, EventArgs.Empty); var h2 = Src<RepositoryItemCheckEdit>().CheckStateChanged; if (h2 != null) h2(sender, EventArgs.Empty); }
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        public RepositoryItemRadioGroup() { Items = new RadioGroupItemCollection(); Items.CollectionChanged += (s, e) => OnPropertiesChanged(); }
        public event EventHandler SelectedIndexChanged;
        public RadioGroupItemCollection Items { get; private set; }
        public int Columns { get; set; }
        protected internal override BaseEdit NewEditor() { return new RadioGroup(); }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            int i = Items.GetItemIndexByValue(editValue); return i >= 0 ? Items[i].Description : base.GetDisplayText(format, editValue);
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var r = item as RepositoryItemRadioGroup; if (r == null) return;
            Items.BeginUpdate(); Items.Clear(); foreach (RadioGroupItem i in r.Items) Items.Add(i); Items.EndUpdate(); Columns = r.Columns;
        }
        internal void RaiseSelectedIndexChanged(object sender) { var h = Src<RepositoryItemRadioGroup>().SelectedIndexChanged; if (h != null) h(sender, EventArgs.Empty); }
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get { return sizeMode; } set { sizeMode = value; OnPropertiesChanged(); } }
        public PictureStoreMode PictureStoreMode { get; set; }
        protected internal override BaseEdit NewEditor() { return new PictureEdit(); }
        public override string GetDisplayText(FormatInfo format, object editValue) { return ""; }
    }

    public class RepositoryItemColorEdit : RepositoryItemPopupBase
    {
        public bool StoreColorAsInteger { get; set; }
        public override void Assign(RepositoryItem item) { base.Assign(item); var c = item as RepositoryItemColorEdit; if (c != null) StoreColorAsInteger = c.StoreColorAsInteger; }
        protected internal override BaseEdit NewEditor() { return new ColorEdit(); }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            if (editValue is int) editValue = Color.FromArgb((int)editValue);
            return editValue is Color ? ((Color)editValue).Name : base.GetDisplayText(format, editValue);
        }
    }

    public class RepositoryItemHyperLinkEdit : RepositoryItemButtonEdit
    {
        protected override bool AddsDefaultButton { get { return false; } }
        public event OpenLinkEventHandler OpenLink;
        public string Caption { get; set; }
        public bool SingleClick { get; set; }
        public Image Image { get; set; }
        public string Prefix { get; set; }
        public bool UseParentBackground { get; set; }
        protected internal override BaseEdit NewEditor() { return new HyperLinkEdit(); }
        internal void RaiseOpenLink(object sender, OpenLinkEventArgs e) { var h = Src<RepositoryItemHyperLinkEdit>().OpenLink; if (h != null) h(sender, e); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var h = item as RepositoryItemHyperLinkEdit; if (h == null) return; Caption = h.Caption; SingleClick = h.SingleClick;
        }
    }

    public class RepositoryItemPopupContainerEdit : RepositoryItemPopupBase
    {
        public PopupContainerControl PopupControl { get { return popupControl; } set { popupControl = value; if (value != null) value.OwnerItem = this; } }
        public event QueryResultValueEventHandler QueryResultValue;
        public event QueryDisplayTextEventHandler QueryDisplayText;
        protected internal override BaseEdit NewEditor() { return new PopupContainerEdit(); }
        internal object RaiseQueryResultValue(object sender, object value) { var h = Src<RepositoryItemPopupContainerEdit>().QueryResultValue; if (h == null) return value; var a = new QueryResultValueEventArgs(value); h(sender, a); return a.Value; }
        internal string RaiseQueryDisplayText(object sender, object value, string text) { var h = Src<RepositoryItemPopupContainerEdit>().QueryDisplayText; if (h == null) return text; var a = new QueryDisplayTextEventArgs(value, text); h(sender, a); return a.DisplayText; }
        public override string GetDisplayText(FormatInfo format, object editValue) { return RaiseQueryDisplayText(this, editValue, base.GetDisplayText(format, editValue)); }
        PopupContainerControl popupControl;
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var p = item as RepositoryItemPopupContainerEdit; if (p == null) return; PopupControl = p.PopupControl;
        }
    }
    public class QueryResultValueEventArgs : EventArgs { public QueryResultValueEventArgs(object value) { Value = value; } public object Value { get; set; } }
    public delegate void QueryResultValueEventHandler(object sender, QueryResultValueEventArgs e);
    public class QueryDisplayTextEventArgs : EventArgs { public QueryDisplayTextEventArgs(object value, string text) { EditValue = value; DisplayText = text; } public object EditValue { get; private set; } public string DisplayText { get; set; } }
    public delegate void QueryDisplayTextEventHandler(object sender, QueryDisplayTextEventArgs e);

    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        object dataSource;
        string displayMember = "", valueMember = "";
        /// <summary>
        /// NullText keeps the empty default from RepositoryItem, whereas a DevExpress lookup editor
        /// defaults it to [EditValue is null].
        /// </summary>
        public RepositoryItemLookUpEditBase() { DropDownRows = 7; }
        public object DataSource { get { return dataSource; } set { dataSource = value; OnPropertiesChanged(); } }
        public string DisplayMember { get { return displayMember; } set { displayMember = value ?? ""; OnPropertiesChanged(); } }
        public string ValueMember { get { return valueMember; } set { valueMember = value ?? ""; OnPropertiesChanged(); } }
        public int DropDownRows { get; set; }
        public int PopupWidth { get; set; }
        public bool CaseSensitiveSearch { get; set; }
        public event ProcessNewValueEventHandler ProcessNewValue;
        internal void RaiseProcessNewValue(object sender, ProcessNewValueEventArgs e) { var h = Src<RepositoryItemLookUpEditBase>().ProcessNewValue; if (h != null) h(sender, e); }
        /// <summary>Rows of the data source.</summary>
        public IList GetRows() { return DataSourceRows.Get(dataSource); }
        public object GetKey(object row) { return DataSourceRows.Value(row, valueMember); }
        public object GetDataSourceRowByKeyValue(object keyValue) { int i = GetDataSourceRowIndexByKeyValue(keyValue); return i >= 0 ? GetRows()[i] : null; }
        public int GetDataSourceRowIndexByKeyValue(object keyValue)
        {
            if (keyValue == null || keyValue is DBNull) return -1;
            var rows = GetRows();
            for (int i = 0; i < rows.Count; i++) if (DataSourceRows.Same(GetKey(rows[i]), keyValue)) return i;
            return -1;
        }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            if (editValue == null || editValue is DBNull) return NullText ?? "";
            var r = GetDataSourceRowByKeyValue(editValue);
            if (r == null) return dataSource == null ? base.GetDisplayText(format, editValue) : NullText ?? "";
            return base.GetDisplayText(format, DataSourceRows.Value(r, displayMember));
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var l = item as RepositoryItemLookUpEditBase; if (l == null) return;
            dataSource = l.dataSource; displayMember = l.displayMember; valueMember = l.valueMember; DropDownRows = l.DropDownRows; PopupWidth = l.PopupWidth;
        }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        public RepositoryItemLookUpEdit() { Columns = new LookUpColumnInfoCollection(); ShowHeader = true; ShowFooter = true; AppearanceDropDownHeader = new AppearanceObject(); AppearanceDropDown = new AppearanceObject(); }
        public LookUpColumnInfoCollection Columns { get; private set; }
        public bool ShowHeader { get; set; }
        public bool ShowFooter { get; set; }
        public BestFitMode BestFitMode { get; set; }
        public SearchMode SearchMode { get; set; }
        public AppearanceObject AppearanceDropDownHeader { get; private set; }
        public AppearanceObject AppearanceDropDown { get; private set; }
        public void PopulateColumns() { Columns.Clear(); var rows = GetRows(); foreach (PropertyDescriptor pd in ListBindingHelper.GetListItemProperties(rows)) Columns.Add(new LookUpColumnInfo(pd.Name)); }
        /// <summary>
        /// This does nothing in the stub. In DevExpress it sizes the drop-down columns to fit their
        /// content.
        /// </summary>
        public void BestFit() { }
        protected internal override BaseEdit NewEditor() { return new LookUpEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            var l = item as RepositoryItemLookUpEdit; if (l == null) return;
            Columns.BeginUpdate(); Columns.Clear(); foreach (LookUpColumnInfo c in l.Columns) Columns.Add(c); Columns.EndUpdate(); ShowHeader = l.ShowHeader;
        }
    }

    /// <summary>Reads rows and fields of any bindable data source (DataTable, DataView, BindingSource, lists).</summary>
    public static class DataSourceRows
    {
        public static IList Get(object dataSource)
        {
            if (dataSource == null) return new object[0];
            return ListBindingHelper.GetList(dataSource, "") as IList ?? new object[0];
        }
        public static object Value(object row, string field)
        {
            if (row == null) return null;
            if (string.IsNullOrEmpty(field)) return row;
            var drv = row as System.Data.DataRowView; if (drv != null) return drv.Row.Table.Columns.Contains(field) ? drv[field] : null;
            var dr = row as System.Data.DataRow; if (dr != null) return dr.Table.Columns.Contains(field) ? dr[field] : null;
            var pd = TypeDescriptor.GetProperties(row).Find(field, true);
            return pd != null ? pd.GetValue(row) : null;
        }
        public static bool Same(object a, object b)
        {
            if (a == null || a is DBNull) return b == null || b is DBNull;
            if (b == null || b is DBNull) return false;
            if (a.Equals(b)) return true;
            if (a is IConvertible && b is IConvertible && !(a is string) && !(b is string))
                try { return Convert.ToDecimal(a) == Convert.ToDecimal(b); } catch { }
            return string.Equals(a.ToString(), b.ToString());
        }
    }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        public RepositoryItemProgressBar() { Maximum = 100; Step = 10; }
        public int Minimum { get; set; }
        public int Maximum { get; set; }
        public int Step { get; set; }
        public bool PercentView { get; set; }
        public bool ShowTitle { get; set; }
        public ProgressViewStyle ProgressViewStyle { get; set; }
        protected internal override BaseEdit NewEditor() { return new ProgressBarControl(); }
    }
    public enum ProgressViewStyle { Broken, Solid }
    public class RepositoryItemMarqueeProgressBar : RepositoryItem
    {
        public RepositoryItemMarqueeProgressBar() { MarqueeAnimationSpeed = 100; }
        public int MarqueeAnimationSpeed { get; set; }
        public bool ShowTitle { get; set; }
        public bool Stopped { get; set; }
        protected internal override BaseEdit NewEditor() { return new MarqueeProgressBarControl(); }
    }

    public class RepositoryItemCollection : IEnumerable
    {
        readonly List<RepositoryItem> list = new List<RepositoryItem>();
        public int Count { get { return list.Count; } }
        public RepositoryItem this[int index] { get { return list[index]; } }
        public RepositoryItem this[string name] { get { foreach (var r in list) if (r.Name == name) return r; return null; } }
        public int Add(RepositoryItem item) { if (!list.Contains(item)) list.Add(item); return list.IndexOf(item); }
        public RepositoryItem Add(string editorName)
        {
            var t = Type.GetType("DevExpress.XtraEditors.Repository.RepositoryItem" + editorName.Replace("Edit", "") + "Edit") ?? Type.GetType("DevExpress.XtraEditors.Repository.RepositoryItem" + editorName);
            var r = t != null ? (RepositoryItem)Activator.CreateInstance(t) : new RepositoryItemTextEdit(); Add(r); return r;
        }
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(RepositoryItem item) { list.Remove(item); }
        public void Clear() { list.Clear(); }
        public bool Contains(RepositoryItem item) { return list.Contains(item); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class PersistentRepository : Component
    {
        public PersistentRepository() { Items = new RepositoryItemCollection(); }
        public PersistentRepository(IContainer container) : this() { if (container != null) container.Add(this); }
        public RepositoryItemCollection Items { get; private set; }
    }
}
