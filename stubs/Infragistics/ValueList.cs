// Stand-in for Infragistics.Win value lists: the items (data value and display text) a combo editor offers.
using System;
using System.Collections;
using System.ComponentModel;
using Infragistics.Shared;

namespace Infragistics.Win
{
    public interface IMRUListProvider { object[] MRUList { get; set; } }

    /// <summary>Maps between data values, display texts and item positions.</summary>
    public interface IValueList
    {
        string GetText(object dataValue, ref int index);
        string GetText(int index);
        object GetValue(string text, ref int index);
        void Activate(EmbeddableEditorBase editor);
    }

    public enum ValueListChangeType { ItemAdded, ItemRemoved, Cleared, ItemChanged }
    public class ValueListChangedEventArgs : EventArgs
    {
        public ValueListChangedEventArgs(ValueListChangeType changeType) { ChangeType = changeType; }
        public ValueListChangeType ChangeType { get; private set; }
    }
    public delegate void ValueListChangedEventHandler(object sender, ValueListChangedEventArgs e);

    public class ValueListItem
    {
        private object dataValue;
        private string displayText;
        private Appearance appearance;
        public ValueListItem() { }
        public ValueListItem(object dataValue) { this.dataValue = dataValue; }
        public ValueListItem(object dataValue, string displayText) { this.dataValue = dataValue; this.displayText = displayText; }
        internal ValueListItemsCollection Collection;
        public object DataValue { get { return dataValue; } set { dataValue = value; Changed(); } }
        public string DisplayText { get { return displayText; } set { displayText = value; Changed(); } }
        public object Tag { get; set; }
        public Appearance Appearance { get { if (appearance == null) appearance = new Appearance(); return appearance; } set { appearance = value; } }
        public bool HasAppearance { get { return appearance != null; } }
        /// <summary>The shown text: the display text, else the data value's text.</summary>
        public override string ToString() { return string.IsNullOrEmpty(displayText) ? Infragistics.Shared.Serialization.Utils.ConvertToString(dataValue, true) : displayText; }
        private void Changed() { if (Collection != null) Collection.Owner.OnListChanged(ValueListChangeType.ItemChanged); }
    }

    public class ValueListItemsCollection : CollectionBase
    {
        internal readonly ValueList Owner;
        internal ValueListItemsCollection(ValueList owner) { Owner = owner; }
        public ValueListItem this[int index] { get { return (ValueListItem)List[index]; } }
        public ValueListItem Add(object dataValue) { ValueListItem item = dataValue as ValueListItem ?? new ValueListItem(dataValue); Add(item); return item; }
        public ValueListItem Add(object dataValue, string displayText) { ValueListItem item = new ValueListItem(dataValue, displayText); Add(item); return item; }
        /// <summary>Adds the item; returns its index.</summary>
        public int Add(ValueListItem item) { return List.Add(item); }
        public void AddRange(ValueListItem[] items) { foreach (ValueListItem i in items) Add(i); }
        public void Insert(int index, ValueListItem item) { List.Insert(index, item); }
        public void Remove(ValueListItem item) { List.Remove(item); }
        public int IndexOf(ValueListItem item) { return List.IndexOf(item); }
        public int IndexOf(object dataValue) { return dataValue is ValueListItem ? List.IndexOf(dataValue) : Owner.IndexOfValue(dataValue); }
        public bool Contains(ValueListItem item) { return List.Contains(item); }
        protected override void OnInsertComplete(int index, object value) { ((ValueListItem)value).Collection = this; Owner.OnListChanged(ValueListChangeType.ItemAdded); }
        protected override void OnRemoveComplete(int index, object value) { ((ValueListItem)value).Collection = null; Owner.OnListChanged(ValueListChangeType.ItemRemoved); }
        protected override void OnClearComplete() { Owner.OnListChanged(ValueListChangeType.Cleared); }
    }

    public class ValueList : IValueList, IDisposable
    {
        private readonly ValueListItemsCollection items;
        private AppearanceBase appearance;
        public ValueList() { items = new ValueListItemsCollection(this); MaxDropDownItems = 8; }
        public ValueList(object ownerContext) : this() { }
        public ValueListItemsCollection ValueListItems { get { return items; } }
        public string Key { get; set; }
        public ValueListSortStyle SortStyle { get; set; }
        public int DropDownListWidth { get; set; }
        public DropDownListAlignment DropDownListAlignment { get; set; }
        public int MaxDropDownItems { get; set; }
        public int SelectedIndex { get; set; }
        public IMRUListProvider MRUListProvider { get; set; }
        public AppearanceBase Appearance { get { if (appearance == null) appearance = new Appearance(); return appearance; } set { appearance = value; } }
        public bool HasAppearance { get { return appearance != null; } }
        public bool Disposed { get; private set; }
        public event ValueListChangedEventHandler ListChanged;
        public event PropChangeEventHandler SubObjectPropChanged;
        internal void OnListChanged(ValueListChangeType type) { var h = ListChanged; if (h != null) h(this, new ValueListChangedEventArgs(type)); }

        internal int IndexOfValue(object dataValue)
        {
            for (int i = 0; i < items.Count; i++)
                if (SameValue(items[i].DataValue, dataValue)) return i;
            return -1;
        }
        private static bool SameValue(object a, object b)
        {
            if (a is DBNull) a = null; if (b is DBNull) b = null;
            if (object.Equals(a, b)) return true;
            if (a == null || b == null) return false;
            try { if (a is IConvertible && b is IConvertible && !(a is string) && !(b is string)) return Convert.ToDecimal(a) == Convert.ToDecimal(b); } catch { }
            return false;
        }

        public string GetText(object dataValue, ref int index)
        {
            index = IndexOfValue(dataValue);
            return index < 0 ? null : items[index].ToString();
        }
        public string GetText(int index) { return index < 0 || index >= items.Count ? null : items[index].ToString(); }
        public object GetValue(string text, ref int index)
        {
            index = FindStringExact(text ?? string.Empty, -1);
            return index < 0 ? null : items[index].DataValue;
        }
        public void Activate(EmbeddableEditorBase editor) { }

        public int FindString(string s) { return FindString(s, -1); }
        public int FindString(string s, int startIndex) { return Find(s, startIndex, false); }
        public int FindStringExact(string s) { return FindStringExact(s, -1); }
        public int FindStringExact(string s, int startIndex) { return Find(s, startIndex, true); }
        private int Find(string s, int startIndex, bool exact)
        {
            if (s == null) return -1;
            for (int n = 0; n < items.Count; n++)
            {
                int i = (startIndex + 1 + n) % items.Count;
                string t = items[i].ToString();
                if (exact ? string.Equals(t, s, StringComparison.CurrentCultureIgnoreCase) : t.StartsWith(s, StringComparison.CurrentCultureIgnoreCase)) return i;
            }
            return -1;
        }
        public int GetItemHeight(int index) { return System.Windows.Forms.Control.DefaultFont.Height + 2; }
        public string GetItemText(object item) { ValueListItem v = item as ValueListItem; return v != null ? v.ToString() : Infragistics.Shared.Serialization.Utils.ConvertToString(item, true); }
        public void Dispose() { Disposed = true; }
    }
}
