// Stand-in for DevExpress XtraEditors editors (combo, lookup, date, time, spin, memo, check, radio, picture, color, hyperlink, popup container, progress), on WinForms controls.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public class MemoEdit : TextEdit
    {
        public MemoEdit() { Box.Multiline = true; Box.AcceptsReturn = true; Box.ScrollBars = ScrollBars.Vertical; Box.WordWrap = true; }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemMemoEdit(); }
        public new RepositoryItemMemoEdit Properties { get { return (RepositoryItemMemoEdit)base.Properties; } }
        public string[] Lines { get { return Box.Lines; } set { Box.Lines = value; } }
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Box == null) return;
            Box.ScrollBars = Properties.ScrollBars; Box.WordWrap = Properties.WordWrap; Box.AcceptsReturn = Properties.AcceptsReturn; Box.AcceptsTab = Properties.AcceptsTab;
        }
        protected override Size DefaultSize { get { return new Size(100, 96); } }
    }

    /// <summary>Drop-down list of ComboBoxEdit: a ListBox; a click or Enter picks the item.</summary>
    class PopupListBox : ListBox
    {
        readonly PopupBaseEdit owner;
        public PopupListBox(PopupBaseEdit owner) { this.owner = owner; IntegralHeight = false; BorderStyle = System.Windows.Forms.BorderStyle.None; }
        protected override void OnMouseClick(MouseEventArgs e) { base.OnMouseClick(e); if (IndexFromPoint(e.Location) >= 0) owner.ClosePopup(); }
        protected override void OnKeyDown(KeyEventArgs e) { base.OnKeyDown(e); if (e.KeyCode == Keys.Enter) owner.ClosePopup(); }
    }

    public class ComboBoxEdit : PopupBaseEdit
    {
        int lastIndex = -1;
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemComboBox(); }
        public new RepositoryItemComboBox Properties { get { return (RepositoryItemComboBox)base.Properties; } }
        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;
        protected virtual IList ItemList { get { return Properties.Items; } }
        public int SelectedIndex
        {
            get { return IndexOfValue(EditValue); }
            set { EditValue = value >= 0 && value < ItemList.Count ? ValueOf(ItemList[value]) : null; }
        }
        public object SelectedItem
        {
            get { int i = SelectedIndex; return i >= 0 ? ItemList[i] : null; }
            set { EditValue = ValueOf(value); }
        }
        protected virtual object ValueOf(object item) { return item; }
        protected virtual int IndexOfValue(object value)
        {
            var items = ItemList;
            for (int i = 0; i < items.Count; i++) if (Equals(ValueOf(items[i]), value)) return i;
            if (value != null) for (int i = 0; i < items.Count; i++) if (string.Equals(Convert.ToString(ValueOf(items[i])), Convert.ToString(value), Properties.CaseSensitiveSearch ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase)) return i;
            return -1;
        }
        protected override bool TryParseText(string text, out object value)
        {
            foreach (var item in ItemList) if (string.Equals(Convert.ToString(item), text, StringComparison.OrdinalIgnoreCase)) { value = ValueOf(item); return true; }
            return base.TryParseText(text, out value);
        }
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            int i = SelectedIndex;
            if (i != lastIndex) { lastIndex = i; Properties.RaiseSelectedIndexChanged(this); OnSelectedIndexChanged(); }
        }
        protected virtual void OnSelectedIndexChanged()
        {
            var h = SelectedIndexChanged; if (h != null) h(this, EventArgs.Empty);
            var h2 = SelectedValueChanged; if (h2 != null) h2(this, EventArgs.Empty);
        }
        protected override Control CreatePopupControl()
        {
            var lb = new PopupListBox(this) { Font = Font };
            foreach (var i in ItemList) lb.Items.Add(i);
            lb.SelectedIndex = SelectedIndex;
            lb.Height = Math.Max(1, Math.Min(ItemList.Count, Properties.DropDownRows > 0 ? Properties.DropDownRows : 7)) * lb.ItemHeight + 4;
            return lb;
        }
        protected override object GetPopupValue(Control popup)
        {
            var lb = (ListBox)popup; return lb.SelectedIndex >= 0 ? ValueOf(ItemList[lb.SelectedIndex]) : EditValue;
        }
        protected override void OnEditorKeyDown(KeyEventArgs e)
        {
            if (!IsPopupOpen && !e.Alt && (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down) && ItemList.Count > 0 && !Properties.ReadOnly)
            {
                int i = SelectedIndex + (e.KeyCode == Keys.Down ? 1 : -1);
                if (i >= 0 && i < ItemList.Count) SetEditValue(ValueOf(ItemList[i]), true);
                e.Handled = true;
            }
            base.OnEditorKeyDown(e);
        }
    }

    public class ImageComboBoxEdit : ComboBoxEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemImageComboBox(); }
        public new RepositoryItemImageComboBox Properties { get { return (RepositoryItemImageComboBox)base.Properties; } }
        protected override IList ItemList { get { return Properties.Items; } }
        protected override object ValueOf(object item) { var i = item as ImageComboBoxItem; return i != null ? i.Value : item; }
        public new ImageComboBoxItem SelectedItem { get { return (ImageComboBoxItem)base.SelectedItem; } set { base.SelectedItem = value; } }
    }

    public class LookUpEditBase : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemLookUpEdit(); }
    }

    public class LookUpEdit : LookUpEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemLookUpEdit(); }
        public new RepositoryItemLookUpEdit Properties { get { return (RepositoryItemLookUpEdit)base.Properties; } }
        public event ProcessNewValueEventHandler ProcessNewValue;
        public int ItemIndex
        {
            get { return Properties.GetDataSourceRowIndexByKeyValue(EditValue); }
            set { var list = Properties.GetRows(); EditValue = value >= 0 && value < list.Count ? Properties.GetKey(list[value]) : null; }
        }
        protected override bool ParsesWhileTyping { get { return false; } }
        protected override bool TryParseText(string text, out object value)
        {
            value = EditValue;
            if (string.IsNullOrEmpty(text)) { value = null; return true; }
            foreach (var row in Properties.GetRows())
                if (string.Equals(Convert.ToString(DataSourceRows.Value(row, Properties.DisplayMember)), text, StringComparison.CurrentCultureIgnoreCase)) { value = Properties.GetKey(row); return true; }
            var a = new ProcessNewValueEventArgs(text);
            Properties.RaiseProcessNewValue(this, a);
            var h = ProcessNewValue; if (h != null) h(this, a);
            if (a.Handled)
            {
                foreach (var row in Properties.GetRows())
                    if (string.Equals(Convert.ToString(DataSourceRows.Value(row, Properties.DisplayMember)), Convert.ToString(a.DisplayValue), StringComparison.CurrentCultureIgnoreCase)) { value = Properties.GetKey(row); return true; }
            }
            return true;
        }
        protected override Control CreatePopupControl()
        {
            var p = Properties;
            var rows = p.GetRows();
            var grid = new DataGridView
            {
                ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false, AllowUserToResizeRows = false, RowHeadersVisible = false,
                SelectionMode = DataGridViewSelectionMode.FullRowSelect, MultiSelect = false, AutoGenerateColumns = false, BorderStyle = System.Windows.Forms.BorderStyle.None,
                ColumnHeadersVisible = p.ShowHeader, BackgroundColor = SystemColors.Window, Font = Font
            };
            var cols = new System.Collections.Generic.List<LookUpColumnInfo>();
            foreach (LookUpColumnInfo c in p.Columns) if (c.Visible) cols.Add(c);
            if (cols.Count == 0) cols.Add(new LookUpColumnInfo(p.DisplayMember));
            foreach (var c in cols) grid.Columns.Add(new DataGridViewTextBoxColumn { HeaderText = c.Caption ?? c.FieldName, Width = Math.Max(c.Width, 40), AutoSizeMode = cols.Count == 1 ? DataGridViewAutoSizeColumnMode.Fill : DataGridViewAutoSizeColumnMode.NotSet });
            int sel = -1;
            for (int r = 0; r < rows.Count; r++)
            {
                var vals = new object[cols.Count];
                for (int c = 0; c < cols.Count; c++)
                {
                    var v = DataSourceRows.Value(rows[r], cols[c].FieldName);
                    var f = new FormatInfo { FormatType = cols[c].FormatType, FormatString = cols[c].FormatString };
                    vals[c] = f.FormatType != FormatType.None ? f.GetDisplayText(v) : Convert.ToString(v);
                }
                grid.Rows.Add(vals);
                grid.Rows[r].Tag = rows[r];
                if (DataSourceRows.Same(p.GetKey(rows[r]), EditValue)) sel = r;
            }
            EventHandler select = null;
            select = (s, e) => { if (!grid.Visible) return; grid.VisibleChanged -= select; grid.ClearSelection(); if (sel >= 0) { grid.CurrentCell = grid.Rows[sel].Cells[0]; grid.Rows[sel].Selected = true; } };
            grid.VisibleChanged += select;
            grid.CellClick += (s, e) => { if (e.RowIndex >= 0) ClosePopup(); };
            grid.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) { e.Handled = true; ClosePopup(); } };
            int w = 2; foreach (DataGridViewColumn c in grid.Columns) w += c.Width;
            int rowsShown = Math.Max(1, Math.Min(rows.Count, p.DropDownRows > 0 ? p.DropDownRows : 7));
            grid.Size = new Size(Math.Max(w, p.PopupWidth), rowsShown * grid.RowTemplate.Height + (p.ShowHeader ? grid.ColumnHeadersHeight : 0) + 4);
            return grid;
        }
        protected override object GetPopupValue(Control popup)
        {
            var grid = (DataGridView)popup;
            return grid.CurrentRow != null ? Properties.GetKey(grid.CurrentRow.Tag) : EditValue;
        }
    }

    public class DateEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemDateEdit(); }
        public new RepositoryItemDateEdit Properties { get { return (RepositoryItemDateEdit)base.Properties; } }
        public DateTime DateTime
        {
            get { return EditValue is DateTime ? (DateTime)EditValue : DateTime.MinValue; }
            set { EditValue = value; }
        }
        public event DateTimeChangedEventHandler DateTimeChanged;
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); var h = DateTimeChanged; if (h != null) h(this, EventArgs.Empty); }
        protected override bool ParsesWhileTyping { get { return false; } }
        protected override bool TryParseText(string text, out object value)
        {
            value = null;
            if (string.IsNullOrWhiteSpace(text)) return true;
            DateTime d;
            if (!DateTime.TryParse(text, out d)) return false;
            if (EditValue is DateTime && !text.Contains(":")) d = d.Date + ((DateTime)EditValue).TimeOfDay;
            value = d; return true;
        }
        protected override string FormatForBox(object value)
        {
            if (value is DateTime && (DateTime)value == DateTime.MinValue) return "";
            return base.FormatForBox(value);
        }
        /// <summary>
        /// The popup here is a WinForms MonthCalendar, and the Delete key clears the value.
        /// DevExpress DateEdit draws its own calendar with Today and Clear buttons.
        /// </summary>
        protected override Control CreatePopupControl()
        {
            var cal = new MonthCalendar { MaxSelectionCount = 1, ShowToday = Properties.ShowToday };
            if (EditValue is DateTime && DateTime > cal.MinDate && DateTime < cal.MaxDate) cal.SetDate(DateTime);
            if (Properties.MinValue > cal.MinDate) cal.MinDate = Properties.MinValue;
            if (Properties.MaxValue > Properties.MinValue && Properties.MaxValue < cal.MaxDate) cal.MaxDate = Properties.MaxValue;
            cal.DateSelected += (s, e) => ClosePopup();
            cal.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) ClosePopup(); else if (e.KeyCode == Keys.Delete) { CancelPopup(); EditValue = null; } };
            cal.Size = cal.SingleMonthSize;
            return cal;
        }
        protected override object GetPopupValue(Control popup)
        {
            var d = ((MonthCalendar)popup).SelectionStart.Date;
            return EditValue is DateTime ? d + ((DateTime)EditValue).TimeOfDay : d;
        }
    }
    public delegate void DateTimeChangedEventHandler(object sender, EventArgs e);

    public class BaseSpinEdit : ButtonEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemBaseSpinEdit(); }
        protected override bool ParsesWhileTyping { get { return false; } }
        protected virtual void Spin(bool up) { }
        protected override void BuildButtons()
        {
            base.BuildButtons();
            if (Properties == null || Properties.Buttons.Count == 0 || !Properties.Buttons[0].Visible) return;
            ClearButtons();
            AddButton(new EditorButton(ButtonPredefines.SpinDown) { Width = 16 });
            AddButton(new EditorButton(ButtonPredefines.SpinUp) { Width = 16 });
            for (int i = 1; i < Properties.Buttons.Count; i++) if (Properties.Buttons[i].Visible) AddButton(Properties.Buttons[i]);
        }
        protected override void OnClickButton(ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == ButtonPredefines.SpinUp || e.Button.Kind == ButtonPredefines.SpinDown) { if (!Properties.ReadOnly) { CommitText(); Spin(e.Button.Kind == ButtonPredefines.SpinUp); } }
            base.OnClickButton(e);
        }
        protected override void OnEditorKeyDown(KeyEventArgs e)
        {
            if ((e.KeyCode == Keys.Up || e.KeyCode == Keys.Down) && !Properties.ReadOnly) { CommitText(); Spin(e.KeyCode == Keys.Up); e.Handled = true; }
            base.OnEditorKeyDown(e);
        }
    }

    public class SpinEdit : BaseSpinEdit
    {
        public SpinEdit() { EditValue = 0m; }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemSpinEdit(); }
        public new RepositoryItemSpinEdit Properties { get { return (RepositoryItemSpinEdit)base.Properties; } }
        public event EventHandler ValueChanged;
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); var h = ValueChanged; if (h != null) h(this, EventArgs.Empty); }
        public decimal Value
        {
            get { try { return EditValue == null || EditValue is DBNull ? 0m : Convert.ToDecimal(EditValue); } catch { return 0m; } }
            set { EditValue = Properties.Clamp(value); }
        }
        protected override void Spin(bool up) { SetEditValue(Properties.Clamp(Value + (up ? Properties.Increment : -Properties.Increment)), true); UpdateDisplay(); }
        protected override bool TryParseText(string text, out object value)
        {
            value = null;
            if (string.IsNullOrWhiteSpace(text)) return Properties.AllowNullInput || true;
            decimal d;
            if (!decimal.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, out d)) return false;
            if (!Properties.IsFloatValue) d = Math.Round(d);
            value = Properties.Clamp(d); return true;
        }
    }

    public class TimeEdit : BaseSpinEdit
    {
        public TimeEdit() { EditValue = DateTime.Today; }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemTimeEdit(); }
        public new RepositoryItemTimeEdit Properties { get { return (RepositoryItemTimeEdit)base.Properties; } }
        public DateTime Time { get { return EditValue is DateTime ? (DateTime)EditValue : DateTime.MinValue; } set { EditValue = value; } }
        /// <summary>
        /// Steps by one minute when the caret is after the first colon and by one hour otherwise,
        /// so seconds are never spun. The DevExpress TimeEdit spins whichever part of the time the
        /// caret is in.
        /// </summary>
        protected override void Spin(bool up)
        {
            var t = Time; int colon = Text.IndexOf(':');
            var step = colon >= 0 && SelectionStart > colon ? TimeSpan.FromMinutes(1) : TimeSpan.FromHours(1);
            int caret = SelectionStart;
            SetEditValue(up ? t + step : t - step, true); UpdateDisplay(); SelectionStart = Math.Min(caret, Text.Length);
        }
        protected override bool TryParseText(string text, out object value)
        {
            value = null;
            if (string.IsNullOrWhiteSpace(text)) return true;
            DateTime d;
            if (!DateTime.TryParse(text, out d)) return false;
            value = (EditValue is DateTime ? ((DateTime)EditValue).Date : DateTime.Today) + d.TimeOfDay; return true;
        }
    }

    public class CheckEdit : BaseEdit
    {
        readonly CheckBox box = new CheckBox { Dock = DockStyle.Fill, AutoCheck = true };
        bool updating;
        public CheckEdit()
        {
            BackColor = Color.Transparent;
            Controls.Add(box); Hook(box);
            box.CheckStateChanged += (s, e) => { if (!updating) { SetEditValue(Properties.FromCheckState(box.CheckState), true); } };
            base.EditValue = false;
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemCheckEdit(); }
        public new RepositoryItemCheckEdit Properties { get { return (RepositoryItemCheckEdit)base.Properties; } }
        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;
        public bool Checked { get { return CheckState == CheckState.Checked; } set { CheckState = value ? CheckState.Checked : CheckState.Unchecked; } }
        public CheckState CheckState { get { return Properties.ToCheckState(EditValue); } set { EditValue = Properties.FromCheckState(value); } }
        public override string Text { get { return Properties.Caption; } set { Properties.Caption = value; } }
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            if (Checked && Properties.RadioGroupIndex > 0 && Parent != null)
                foreach (Control c in Parent.Controls) { var o = c as CheckEdit; if (o != null && o != this && o.Properties.RadioGroupIndex == Properties.RadioGroupIndex && o.Checked) o.Checked = false; }
            Properties.RaiseCheckedChanged(this);
            var h = CheckedChanged; if (h != null) h(this, EventArgs.Empty);
            var h2 = CheckStateChanged; if (h2 != null) h2(this, EventArgs.Empty);
        }
        protected internal override void UpdateDisplay()
        {
            updating = true;
            try { box.ThreeState = Properties.AllowGrayed; box.CheckState = CheckState; } finally { updating = false; }
        }
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            box.Text = Properties.Caption; box.AutoCheck = !Properties.ReadOnly;
            box.Appearance = System.Windows.Forms.Appearance.Normal;
            var h = Properties.GlyphAlignment;
            box.CheckAlign = h == HorzAlignment.Far ? ContentAlignment.MiddleRight : h == HorzAlignment.Center ? ContentAlignment.MiddleCenter : ContentAlignment.MiddleLeft;
        }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (!box.Focused) box.Focus(); }
        protected override Size DefaultSize { get { return new Size(75, 19); } }
        public bool AutoSizeInLayoutControl { get; set; }
    }

    public class RadioGroup : BaseEdit
    {
        readonly TableLayoutPanel panel = new TableLayoutPanel { Dock = DockStyle.Fill, Margin = Padding.Empty };
        bool updating;
        public RadioGroup()
        {
            BackColor = SystemColors.Control;
            Controls.Add(panel);
            Properties.Items.CollectionChanged += (s, e) => BuildItems();
            SizeChanged += (s, e) => BuildItems();
        }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemRadioGroup(); }
        public new RepositoryItemRadioGroup Properties { get { return (RepositoryItemRadioGroup)base.Properties; } }
        public event EventHandler SelectedIndexChanged;
        int lastIndex = -1;
        public int SelectedIndex
        {
            get { return Properties.Items.GetItemIndexByValue(EditValue); }
            set { EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value].Value : null; }
        }
        void BuildItems()
        {
            if (panel == null) return;
            panel.SuspendLayout();
            panel.Controls.Clear(); panel.ColumnStyles.Clear(); panel.RowStyles.Clear();
            int n = Properties.Items.Count;
            int cols = Properties.Columns > 0 ? Properties.Columns : (Width >= Height * 2 ? Math.Max(1, n) : 1);
            int rows = n == 0 ? 1 : (n + cols - 1) / cols;
            panel.ColumnCount = cols; panel.RowCount = rows;
            for (int c = 0; c < cols; c++) panel.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100f / cols));
            for (int r = 0; r < rows; r++) panel.RowStyles.Add(new RowStyle(SizeType.Percent, 100f / rows));
            int sel = SelectedIndex;
            for (int i = 0; i < n; i++)
            {
                var item = Properties.Items[i]; int idx = i;
                var rb = new RadioButton { Text = item.Description, Enabled = item.Enabled && !Properties.ReadOnly, Checked = i == sel, Dock = DockStyle.Fill, AutoCheck = false, Margin = new Padding(2, 0, 2, 0) };
                rb.Click += (s, e) => { if (!Properties.ReadOnly) SetEditValue(Properties.Items[idx].Value, true); };
                Hook(rb);
                panel.Controls.Add(rb, i % cols, i / cols);
            }
            panel.ResumeLayout();
        }
        protected internal override void UpdateDisplay()
        {
            if (panel == null || updating) return;
            int sel = SelectedIndex;
            for (int i = 0; i < panel.Controls.Count; i++) ((RadioButton)panel.Controls[i]).Checked = i == sel;
        }
        protected internal override void OnPropertiesChanged() { base.OnPropertiesChanged(); BuildItems(); }
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            int i = SelectedIndex;
            if (i != lastIndex) { lastIndex = i; Properties.RaiseSelectedIndexChanged(this); var h = SelectedIndexChanged; if (h != null) h(this, EventArgs.Empty); }
        }
        protected override Size DefaultSize { get { return new Size(100, 96); } }
    }

    public class PictureEdit : BaseEdit
    {
        readonly PictureBox box = new PictureBox { Dock = DockStyle.Fill, SizeMode = PictureBoxSizeMode.Zoom };
        public PictureEdit() { Controls.Add(box); Hook(box); }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemPictureEdit(); }
        public new RepositoryItemPictureEdit Properties { get { return (RepositoryItemPictureEdit)base.Properties; } }
        public Image Image
        {
            get { return EditValue as Image ?? (EditValue is byte[] ? ByteImageConverter.FromByteArray((byte[])EditValue) : null); }
            set { EditValue = value; }
        }
        protected internal override void UpdateDisplay() { if (box != null) box.Image = Image; }
        protected internal override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            var m = Properties.SizeMode;
            // In this stub, StretchHorizontal and StretchVertical both map to full stretching, and
            // Squeeze maps to Zoom, which also enlarges small images. In DevExpress, the two
            // directional modes stretch along one axis only, and Squeeze keeps an image that fits
            // at its actual size.
            box.SizeMode = m == PictureSizeMode.Clip ? PictureBoxSizeMode.Normal : m == PictureSizeMode.Stretch || m == PictureSizeMode.StretchHorizontal || m == PictureSizeMode.StretchVertical ? PictureBoxSizeMode.StretchImage : m == PictureSizeMode.Squeeze ? PictureBoxSizeMode.Zoom : PictureBoxSizeMode.Zoom;
        }
        protected override Size DefaultSize { get { return new Size(100, 96); } }
    }

    public class ColorEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemColorEdit(); }
        public new RepositoryItemColorEdit Properties { get { return (RepositoryItemColorEdit)base.Properties; } }
        public Color Color
        {
            get { return EditValue is Color ? (Color)EditValue : EditValue is int ? Color.FromArgb((int)EditValue) : Color.Empty; }
            set { EditValue = Properties.StoreColorAsInteger ? (object)value.ToArgb() : value; }
        }
        public event EventHandler ColorChanged;
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); var h = ColorChanged; if (h != null) h(this, EventArgs.Empty); }
        protected override bool ParsesWhileTyping { get { return false; } }
        protected override bool TryParseText(string text, out object value)
        {
            var c = Color.FromName(text.Trim()); value = c.IsKnownColor ? (object)c : EditValue; return true;
        }
        /// <summary>
        /// Tints the whole text box with the colour, forced to full opacity, or the window colour
        /// when the colour is empty. The DevExpress ColorEdit instead draws a small colour swatch
        /// beside the text.
        /// </summary>
        protected internal override void UpdateDisplay() { base.UpdateDisplay(); if (Box != null) { var c = Color; Box.BackColor = c.IsEmpty ? SystemColors.Window : Color.FromArgb(255, c); } }
        /// <summary>
        /// Opens the modal WinForms ColorDialog and applies its colour only when the dialog returns
        /// OK. The DevExpress ColorEdit does not do this: it drops down its own palette popup with
        /// Custom, Web and System tabs.
        /// </summary>
        public override void ShowPopup()
        {
            if (Properties.ReadOnly) return;
            using (var d = new ColorDialog { Color = Color, FullOpen = true })
                if (d.ShowDialog(this) == DialogResult.OK) { var v = Properties.StoreColorAsInteger ? (object)d.Color.ToArgb() : d.Color; SetEditValue(v, true); }
        }
    }

    public class HyperLinkEdit : ButtonEdit
    {
        public HyperLinkEdit() { Box.ForeColor = Color.Blue; Box.Cursor = Cursors.Hand; Box.Font = new Font(Font, FontStyle.Underline); Box.Click += (s, e) => { if (Properties.SingleClick || Box.ReadOnly) ShowBrowser(); }; Box.DoubleClick += (s, e) => ShowBrowser(); }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemHyperLinkEdit(); }
        public new RepositoryItemHyperLinkEdit Properties { get { return (RepositoryItemHyperLinkEdit)base.Properties; } }
        public event OpenLinkEventHandler OpenLink;
        public void ShowBrowser()
        {
            var a = new OpenLinkEventArgs(EditValue);
            Properties.RaiseOpenLink(this, a);
            var h = OpenLink; if (h != null) h(this, a);
            if (a.Handled || a.EditValue == null || a.EditValue is DBNull) return;
            var target = Convert.ToString(a.EditValue);
            if (target.Length == 0) return;
            try { System.Diagnostics.Process.Start((Properties.Prefix ?? "") + target); } catch (Exception) { }
        }
        protected override string FormatForBox(object value)
        {
            return !string.IsNullOrEmpty(Properties.Caption) ? Properties.Caption : base.FormatForBox(value);
        }
    }

    public class PopupContainerControl : PanelControl
    {
        public PopupContainerControl() { BorderStyle = BorderStyles.NoBorder; Visible = false; }
        public PopupContainerEdit OwnerEdit { get; internal set; }
        public RepositoryItemPopupContainerEdit OwnerItem { get; internal set; }
    }

    public class PopupContainerEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemPopupContainerEdit(); }
        public new RepositoryItemPopupContainerEdit Properties { get { return (RepositoryItemPopupContainerEdit)base.Properties; } }
        public event QueryResultValueEventHandler QueryResultValue;
        public event QueryDisplayTextEventHandler QueryDisplayText;
        protected override Popup.PopupBaseForm CreatePopupForm() { return new Popup.PopupContainerForm(this); }
        protected override Control CreatePopupControl()
        {
            var c = Properties.PopupControl;
            if (c == null) return null;
            c.OwnerEdit = this; c.OwnerItem = Properties;
            if (c.Parent != null) c.Parent.Controls.Remove(c);
            c.Visible = true;
            return c;
        }
        protected override void OnPopupClosed(Control popup) { popup.Visible = false; }
        protected override object GetPopupValue(Control popup)
        {
            var v = Properties.RaiseQueryResultValue(this, EditValue);
            var h = QueryResultValue; if (h == null) return v;
            var a = new QueryResultValueEventArgs(v); h(this, a); return a.Value;
        }
        protected override void ParseEditorValue() { }
        protected override string FormatForBox(object value)
        {
            var t = Properties.GetDisplayText(value);
            var h = QueryDisplayText; if (h == null) return t;
            var a = new QueryDisplayTextEventArgs(value, t); h(this, a); return a.DisplayText;
        }
    }

    public class ProgressBarControl : BaseEdit
    {
        readonly ProgressBar bar = new ProgressBar { Dock = DockStyle.Fill };
        public ProgressBarControl() { Controls.Add(bar); Hook(bar); base.EditValue = 0; }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemProgressBar(); }
        public new RepositoryItemProgressBar Properties { get { return (RepositoryItemProgressBar)base.Properties; } }
        public int Position { get { try { return Convert.ToInt32(EditValue); } catch { return 0; } } set { EditValue = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, value)); } }
        public void Increment(int value) { Position += value; }
        protected internal override void UpdateDisplay() { if (bar == null) return; bar.Minimum = Properties.Minimum; bar.Maximum = Math.Max(Properties.Minimum, Properties.Maximum); bar.Value = Math.Max(bar.Minimum, Math.Min(bar.Maximum, Position)); }
        protected override Size DefaultSize { get { return new Size(100, 18); } }
    }

    public class MarqueeProgressBarControl : BaseEdit
    {
        readonly ProgressBar bar = new ProgressBar { Dock = DockStyle.Fill, Style = ProgressBarStyle.Marquee, MarqueeAnimationSpeed = 100 };
        public MarqueeProgressBarControl() { Controls.Add(bar); Hook(bar); }
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemMarqueeProgressBar(); }
        public new RepositoryItemMarqueeProgressBar Properties { get { return (RepositoryItemMarqueeProgressBar)base.Properties; } }
        public override string Text { get { return Convert.ToString(EditValue); } set { EditValue = value; } }
        protected internal override void OnPropertiesChanged() { base.OnPropertiesChanged(); bar.MarqueeAnimationSpeed = Properties.Stopped ? 0 : Math.Max(1, Properties.MarqueeAnimationSpeed); }
        protected override Size DefaultSize { get { return new Size(100, 18); } }
    }
}
