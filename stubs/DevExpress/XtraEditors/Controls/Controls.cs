// Stand-in for DevExpress XtraEditors.Controls: editor buttons, items of combo/radio/lookup editors, event arguments, enums.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraEditors.Controls
{
    /// <summary>
    /// Imitates the DevExpress editor-controls namespace: editor buttons and their collection, item
    /// types and item collections for radio, combo, image-combo, checked-list and lookup editors,
    /// event-argument classes, and a byte-array image converter. Setting a button's Kind, Caption,
    /// Enabled, Visible or Image raises its Changed handler, which the owning
    /// EditorButtonCollection turns into its own CollectionChanged event. ItemList collections
    /// raise a Refresh change on each edit unless they are inside BeginUpdate/EndUpdate, in which
    /// case one Refresh is raised when the outermost EndUpdate runs.
    /// </summary>
    public enum ButtonPredefines { Glyph, Close, Right, Left, Up, Down, Ellipsis, Plus, Minus, Redo, Undo, OK, Delete, Combo, DropDown, SpinUp, SpinDown, SpinRight, SpinLeft, Search, Clear }
    public enum BorderStyles { Default, NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }
    public enum ExceptionMode { DisplayError, ThrowException, NoAction, Ignore }
    public enum PictureSizeMode { Clip, Stretch, Zoom, Squeeze, StretchHorizontal, StretchVertical }
    public enum PictureStoreMode { Default, Image, ByteArray }
    public enum CheckStyles { Standard, Style1, Style2, Style3, Style4, Style5, Style6, Style7, Style8, Style9, Style10, Style11, Style12, Style13, Style14, Style15, Style16, Radio, UserDefined }
    public enum BestFitMode { None, BestFit, BestFitResizePopup }
    public enum SearchMode { OnlyInPopup, AutoComplete, AutoFilter, AutoSearch }

    public class EditorButton
    {
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; Enabled = true; Visible = true; Width = -1; Caption = ""; Appearance = new AppearanceObject(); }
        public EditorButton(ButtonPredefines kind, string caption) : this(kind) { Caption = caption ?? ""; }
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft, ImageLocation imageLocation, Image image, KeyShortcut shortcut, AppearanceObject appearance, string toolTip, object tag, SuperToolTip superTip, bool enableImageTransparency)
            : this(kind)
        {
            Caption = caption ?? ""; Width = width; Enabled = enabled; Visible = visible; IsLeft = isLeft; ImageLocation = imageLocation; Image = image;
            Shortcut = shortcut; if (appearance != null) Appearance = appearance; ToolTip = toolTip; Tag = tag; SuperTip = superTip;
        }
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft, ImageLocation imageLocation, Image image, KeyShortcut shortcut, AppearanceObject appearance, string toolTip, object tag, SuperToolTip superTip)
            : this(kind, caption, width, enabled, visible, isLeft, imageLocation, image, shortcut, appearance, toolTip, tag, superTip, false) { }
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft, ImageLocation imageLocation, Image image, KeyShortcut shortcut, AppearanceObject appearance, string toolTip, object tag)
            : this(kind, caption, width, enabled, visible, isLeft, imageLocation, image, shortcut, appearance, toolTip, tag, null, false) { }
        internal EventHandler Changed;
        ButtonPredefines kind; string caption; bool enabled, visible; Image image;
        public ButtonPredefines Kind { get { return kind; } set { kind = value; Fire(); } }
        public string Caption { get { return caption; } set { caption = value; Fire(); } }
        public int Width { get; set; }
        public bool Enabled { get { return enabled; } set { enabled = value; Fire(); } }
        public bool Visible { get { return visible; } set { visible = value; Fire(); } }
        public bool IsLeft { get; set; }
        public ImageLocation ImageLocation { get; set; }
        public Image Image { get { return image; } set { image = value; Fire(); } }
        public KeyShortcut Shortcut { get; set; }
        public AppearanceObject Appearance { get; set; }
        public string ToolTip { get; set; }
        public object Tag { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public int Index { get { return Collection == null ? -1 : Collection.IndexOf(this); } }
        internal EditorButtonCollection Collection;
        void Fire() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }

        internal string DisplayCaption()
        {
            if (!string.IsNullOrEmpty(caption) && kind == ButtonPredefines.Glyph) return caption;
            switch (kind)
            {
                case ButtonPredefines.Close: case ButtonPredefines.Delete: return "\u00D7";
                case ButtonPredefines.Combo: case ButtonPredefines.DropDown: case ButtonPredefines.Down: case ButtonPredefines.SpinDown:
                case ButtonPredefines.Up: case ButtonPredefines.SpinUp: return "";
                case ButtonPredefines.Plus: return "+";
                case ButtonPredefines.Minus: return "-";
                case ButtonPredefines.Redo: return "\u21B7";
                case ButtonPredefines.Undo: return "\u21B6";
                case ButtonPredefines.OK: return "OK";
                case ButtonPredefines.Left: case ButtonPredefines.SpinLeft: return "<";
                case ButtonPredefines.Right: case ButtonPredefines.SpinRight: return ">";
                case ButtonPredefines.Search: return "?";
                case ButtonPredefines.Glyph: return "";
                default: return string.IsNullOrEmpty(caption) ? "..." : caption;
            }
        }
    }

    public class EditorButtonCollection : IEnumerable
    {
        readonly List<EditorButton> list = new List<EditorButton>();
        public event CollectionChangeEventHandler CollectionChanged;
        public int Count { get { return list.Count; } }
        public EditorButton this[int index] { get { return list[index]; } }
        /// <summary>Set while the list holds only the editor's own default button, which designer-added buttons replace.</summary>
        internal bool HoldsDefault;
        public int Add(EditorButton b) { if (HoldsDefault) { HoldsDefault = false; list.Clear(); } b.Collection = this; b.Changed = (s, e) => Fire(); list.Add(b); Fire(); return list.Count - 1; }
        public void AddRange(EditorButton[] buttons) { foreach (var b in buttons) Add(b); }
        public void Insert(int index, EditorButton b) { b.Collection = this; b.Changed = (s, e) => Fire(); list.Insert(index, b); Fire(); }
        public void Remove(EditorButton b) { list.Remove(b); Fire(); }
        public void RemoveAt(int index) { list.RemoveAt(index); Fire(); }
        public void Clear() { list.Clear(); Fire(); }
        public int IndexOf(EditorButton b) { return list.IndexOf(b); }
        public bool Contains(EditorButton b) { return list.Contains(b); }
        public void Assign(EditorButtonCollection source) { list.Clear(); foreach (var b in source.list) Add(new EditorButton(b.Kind, b.Caption, b.Width, b.Enabled, b.Visible, b.IsLeft, b.ImageLocation, b.Image, b.Shortcut, b.Appearance, b.ToolTip, b.Tag, b.SuperTip)); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
        void Fire() { var h = CollectionChanged; if (h != null) h(this, new CollectionChangeEventArgs(CollectionChangeAction.Refresh, null)); }
    }

    public class ButtonPressedEventArgs : EventArgs
    {
        public ButtonPressedEventArgs(EditorButton button) { Button = button; }
        public EditorButton Button { get; private set; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    public class ChangingEventArgs : CancelEventArgs
    {
        public ChangingEventArgs(object oldValue, object newValue) { OldValue = oldValue; NewValue = newValue; }
        public object OldValue { get; private set; }
        public object NewValue { get; set; }
    }
    public delegate void ChangingEventHandler(object sender, ChangingEventArgs e);

    public class ExceptionEventArgs : EventArgs
    {
        public ExceptionEventArgs(string errorText, Exception exception) { ErrorText = errorText; Exception = exception; ExceptionMode = ExceptionMode.DisplayError; }
        public string ErrorText { get; set; }
        public Exception Exception { get; private set; }
        public ExceptionMode ExceptionMode { get; set; }
        public string WindowCaption { get; set; }
    }
    public class InvalidValueExceptionEventArgs : ExceptionEventArgs
    {
        public InvalidValueExceptionEventArgs(string errorText, Exception exception, object value) : base(errorText, exception) { Value = value; }
        public object Value { get; private set; }
    }
    public delegate void InvalidValueExceptionEventHandler(object sender, InvalidValueExceptionEventArgs e);

    public class ItemCheckEventArgs : EventArgs
    {
        public ItemCheckEventArgs(int index, CheckState state) { Index = index; State = state; }
        public int Index { get; private set; }
        public CheckState State { get; private set; }
    }
    public delegate void ItemCheckEventHandler(object sender, ItemCheckEventArgs e);

    public class OpenLinkEventArgs : EventArgs
    {
        public OpenLinkEventArgs(object editValue) { EditValue = editValue; }
        public object EditValue { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void OpenLinkEventHandler(object sender, OpenLinkEventArgs e);

    public class ProcessNewValueEventArgs : EventArgs
    {
        public ProcessNewValueEventArgs(object displayValue) { DisplayValue = displayValue; }
        public object DisplayValue { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void ProcessNewValueEventHandler(object sender, ProcessNewValueEventArgs e);

    public class CloseUpEventArgs : EventArgs
    {
        public CloseUpEventArgs(object value, bool accept) { Value = value; AcceptValue = accept; }
        public object Value { get; set; }
        public bool AcceptValue { get; set; }
    }
    public delegate void CloseUpEventHandler(object sender, CloseUpEventArgs e);

    public class ClosedEventArgs : EventArgs
    {
        public ClosedEventArgs(PopupCloseMode mode) { CloseMode = mode; }
        public PopupCloseMode CloseMode { get; private set; }
    }
    public enum PopupCloseMode { Normal, Cancel, Immediate, CloseUpKey, ButtonClick }
    public delegate void ClosedEventHandler(object sender, ClosedEventArgs e);

    public class ConvertEditValueEventArgs : EventArgs
    {
        public ConvertEditValueEventArgs(object value) { Value = value; }
        public object Value { get; set; }
        public bool Handled { get; set; }
    }

    public class RadioGroupItem
    {
        public RadioGroupItem() { Enabled = true; }
        public RadioGroupItem(object value, string description) : this() { Value = value; Description = description; }
        public RadioGroupItem(object value, string description, bool enabled) : this(value, description) { Enabled = enabled; }
        public object Value { get; set; }
        public string Description { get; set; }
        public bool Enabled { get; set; }
        public object Tag { get; set; }
        public override string ToString() { return Description; }
    }

    /// <summary>A plain item list with the change notification the editors listen to.</summary>
    public class ItemList<T> : IList
    {
        protected readonly List<T> list = new List<T>();
        int lockCount;
        public event CollectionChangeEventHandler CollectionChanged;
        public int Count { get { return list.Count; } }
        public T this[int index] { get { return list[index]; } set { list[index] = value; Fire(); } }
        object IList.this[int index] { get { return list[index]; } set { this[index] = (T)value; } }
        public virtual int Add(T item) { list.Add(item); Fire(); return list.Count - 1; }
        int IList.Add(object value) { return Add(Convert(value)); }
        protected virtual T Convert(object value) { return (T)value; }
        public void AddRange(T[] items) { BeginUpdate(); foreach (var i in items) Add(i); EndUpdate(); }
        public void AddRange(ICollection items) { BeginUpdate(); foreach (var i in items) Add(Convert(i)); EndUpdate(); }
        public void Insert(int index, T item) { list.Insert(index, item); Fire(); }
        void IList.Insert(int index, object value) { Insert(index, Convert(value)); }
        public void Remove(T item) { list.Remove(item); Fire(); }
        void IList.Remove(object value) { if (value is T) Remove((T)value); }
        public void RemoveAt(int index) { list.RemoveAt(index); Fire(); }
        public void Clear() { list.Clear(); Fire(); }
        public int IndexOf(T item) { return list.IndexOf(item); }
        int IList.IndexOf(object value) { return value is T ? list.IndexOf((T)value) : -1; }
        public bool Contains(T item) { return list.Contains(item); }
        bool IList.Contains(object value) { return value is T && list.Contains((T)value); }
        public void BeginUpdate() { lockCount++; }
        public void EndUpdate() { if (--lockCount <= 0) { lockCount = 0; Fire(); } }
        public bool IsReadOnly { get { return false; } }
        public bool IsFixedSize { get { return false; } }
        public object SyncRoot { get { return this; } }
        public bool IsSynchronized { get { return false; } }
        public void CopyTo(Array array, int index) { ((ICollection)list).CopyTo(array, index); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
        protected void Fire() { if (lockCount > 0) return; var h = CollectionChanged; if (h != null) h(this, new CollectionChangeEventArgs(CollectionChangeAction.Refresh, null)); }
    }

    public class RadioGroupItemCollection : ItemList<RadioGroupItem>
    {
        public int GetItemIndexByValue(object value) { for (int i = 0; i < list.Count; i++) if (Equals(list[i].Value, value) || (list[i].Value != null && value != null && list[i].Value.ToString() == value.ToString())) return i; return -1; }
    }

    public class ComboBoxItemCollection : ItemList<object> { }

    public class ImageComboBoxItem
    {
        public ImageComboBoxItem() { ImageIndex = -1; }
        public ImageComboBoxItem(string description, object value, int imageIndex) { Description = description; Value = value; ImageIndex = imageIndex; }
        public ImageComboBoxItem(string description, object value) : this(description, value, -1) { }
        public ImageComboBoxItem(object value, int imageIndex) : this(Convert.ToString(value), value, imageIndex) { }
        public ImageComboBoxItem(object value) : this(Convert.ToString(value), value, -1) { }
        public string Description { get; set; }
        public object Value { get; set; }
        public int ImageIndex { get; set; }
        public override string ToString() { return Description; }
    }
    public class ImageComboBoxItemCollection : ItemList<ImageComboBoxItem>
    {
        protected override ImageComboBoxItem Convert(object value) { return value as ImageComboBoxItem ?? new ImageComboBoxItem(value); }
        public ImageComboBoxItem GetItem(object value) { foreach (var i in list) if (Equals(i.Value, value)) return i; return null; }
    }

    public class CheckedListBoxItem
    {
        public CheckedListBoxItem() { Enabled = true; }
        public CheckedListBoxItem(object value) : this() { Value = value; }
        public CheckedListBoxItem(object value, bool isChecked) : this(value) { CheckState = isChecked ? CheckState.Checked : CheckState.Unchecked; }
        public CheckedListBoxItem(object value, string description) : this(value) { Description = description; }
        public CheckedListBoxItem(object value, string description, CheckState state) : this(value, description) { CheckState = state; }
        public CheckedListBoxItem(object value, CheckState state) : this(value) { CheckState = state; }
        public object Value { get; set; }
        public string Description { get; set; }
        public CheckState CheckState { get; set; }
        public bool Enabled { get; set; }
        public override string ToString() { return Description ?? System.Convert.ToString(Value); }
    }
    public class CheckedListBoxItemCollection : ItemList<CheckedListBoxItem>
    {
        protected override CheckedListBoxItem Convert(object value) { return value as CheckedListBoxItem ?? new CheckedListBoxItem(value); }
        public int Add(object value) { return Add(Convert(value)); }
        public int Add(object value, bool isChecked) { return Add(new CheckedListBoxItem(value, isChecked)); }
        public int Add(object value, string description) { return Add(new CheckedListBoxItem(value, description)); }
        public int Add(object value, string description, CheckState state, bool enabled) { return Add(new CheckedListBoxItem(value, description, state) { Enabled = enabled }); }
    }

    public class LookUpColumnInfo
    {
        public LookUpColumnInfo() { Visible = true; Width = 20; }
        public LookUpColumnInfo(string fieldName) : this() { FieldName = fieldName; Caption = fieldName; }
        public LookUpColumnInfo(string fieldName, string caption) : this(fieldName) { Caption = caption; }
        public LookUpColumnInfo(string fieldName, int width) : this(fieldName) { Width = width; }
        public LookUpColumnInfo(string fieldName, string caption, int width) : this(fieldName, caption) { Width = width; }
        public LookUpColumnInfo(string fieldName, string caption, int width, FormatType formatType, string formatString, bool visible, HorzAlignment alignment)
            : this(fieldName, caption, width) { FormatType = formatType; FormatString = formatString; Visible = visible; Alignment = alignment; }
        public LookUpColumnInfo(string fieldName, string caption, int width, FormatType formatType, string formatString, bool visible, HorzAlignment alignment, Data.ColumnSortOrder sortOrder)
            : this(fieldName, caption, width, formatType, formatString, visible, alignment) { SortOrder = sortOrder; }
        public string FieldName { get; set; }
        public string Caption { get; set; }
        public int Width { get; set; }
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; }
        public bool Visible { get; set; }
        public HorzAlignment Alignment { get; set; }
        public Data.ColumnSortOrder SortOrder { get; set; }
    }
    public class LookUpColumnInfoCollection : ItemList<LookUpColumnInfo>
    {
        public LookUpColumnInfo this[string fieldName] { get { foreach (var c in list) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c; return null; } }
        public LookUpColumnInfo CreateColumn() { return new LookUpColumnInfo(); }
        public void Add(string fieldName) { Add(new LookUpColumnInfo(fieldName)); }
    }

    public static class ByteImageConverter
    {
        public static byte[] ToByteArray(Image image, System.Drawing.Imaging.ImageFormat format)
        {
            if (image == null) return null;
            using (var ms = new System.IO.MemoryStream()) { image.Save(ms, format); return ms.ToArray(); }
        }
        public static Image FromByteArray(byte[] data)
        {
            if (data == null || data.Length == 0) return null;
            using (var ms = new System.IO.MemoryStream(data)) return new Bitmap(Image.FromStream(ms));
        }
    }
}
