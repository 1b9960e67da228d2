// Stand-in for DevExpress XtraScheduler: the scheduler control (a plain drawn day/week grid of time slots, one
// column per day and, when grouped, per resource), the date navigator, the appointment edit controller and the
// resources check list. Double-click opens or creates, dragging moves, Delete removes an appointment.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraScheduler
{
    public enum SchedulerViewType { Day, WorkWeek, Week, Month, Timeline, FullWeek }
    public enum SchedulerGroupType { None, Date, Resource }

    public class AppointmentFormEventArgs : EventArgs
    {
        public AppointmentFormEventArgs(Appointment apt) { Appointment = apt; }
        public Appointment Appointment { get; }
        public bool Handled { get; set; }
        public bool ReadOnly { get; set; }
        public DialogResult DialogResult { get; set; }
    }
    public delegate void AppointmentFormEventHandler(object sender, AppointmentFormEventArgs e);

    public class AppointmentEventArgs : EventArgs
    {
        public AppointmentEventArgs(Appointment apt) { Appointment = apt; }
        public Appointment Appointment { get; }
    }
    public delegate void AppointmentEventHandler(object sender, AppointmentEventArgs e);

    public class SchedulerViewBase
    {
        internal readonly SchedulerControl owner;
        internal SchedulerViewBase(SchedulerControl owner, SchedulerViewType type) { this.owner = owner; Type = type; }
        public SchedulerViewType Type { get; }
        public bool Enabled { get; set; } = true;
        public string DisplayName { get; set; } = "";
        public SchedulerGroupType GroupType { get => owner.GroupType; set => owner.GroupType = value; }
    }

    public class DayView : SchedulerViewBase
    {
        internal DayView(SchedulerControl o, SchedulerViewType t = SchedulerViewType.Day) : base(o, t) { }
        public int DayCount { get; set; } = 1;
        public TimeSpan TimeScale { get; set; } = TimeSpan.FromMinutes(30);
        public TimeOfDayInterval WorkTime { get; } = new TimeOfDayInterval(TimeSpan.FromHours(8), TimeSpan.FromHours(21));
    }
    public class WorkWeekView : DayView { internal WorkWeekView(SchedulerControl o) : base(o, SchedulerViewType.WorkWeek) { DayCount = 5; } }
    public class WeekView : DayView { internal WeekView(SchedulerControl o) : base(o, SchedulerViewType.Week) { DayCount = 7; } }

    public class TimeOfDayInterval
    {
        public TimeOfDayInterval(TimeSpan start, TimeSpan end) { Start = start; End = end; }
        public TimeSpan Start { get; set; }
        public TimeSpan End { get; set; }
    }

    public class AppointmentBaseCollection : List<Appointment> { }

    public class SchedulerControl : Control, ISupportInitialize
    {
        SchedulerStorage storage;
        DateTime start = DateTime.Today;
        SchedulerViewType viewType = SchedulerViewType.Day;
        SchedulerGroupType groupType;
        readonly VScrollBar scroll = new VScrollBar { Dock = DockStyle.Right };
        const int HeaderHeight = 36, TimeWidth = 52;
        Appointment dragApt; Point dragFrom, lastDown; DateTime dragStart; object dragResource; bool dragged;

        public SchedulerControl()
        {
            DoubleBuffered = true; BackColor = Color.White;
            DayView = new DayView(this); WorkWeekView = new WorkWeekView(this); WeekView = new WeekView(this);
            scroll.Minimum = 0; scroll.Maximum = 47; scroll.LargeChange = 10; scroll.Value = 16;
            scroll.ValueChanged += (s, e) => Invalidate();
            Controls.Add(scroll);
        }

        public SchedulerStorage Storage
        {
            get => storage;
            set { if (storage != null) storage.StorageChanged -= StorageChanged; storage = value; if (storage != null) storage.StorageChanged += StorageChanged; Invalidate(); }
        }
        void StorageChanged(object s, EventArgs e) => Invalidate();

        public DayView DayView { get; }
        public WorkWeekView WorkWeekView { get; }
        public WeekView WeekView { get; }
        /// <summary>
        /// Month and FullWeek fall back to WeekView, and Timeline to DayView, in this stub, unlike
        /// DevExpress, which gives each of these view types its own view object.
        /// </summary>
        public SchedulerViewBase ActiveView => viewType == SchedulerViewType.WorkWeek ? WorkWeekView : viewType == SchedulerViewType.Week || viewType == SchedulerViewType.FullWeek || viewType == SchedulerViewType.Month ? (SchedulerViewBase)WeekView : DayView;
        public SchedulerViewType ActiveViewType { get => viewType; set { viewType = value; OnVisibleIntervalChanged(); } }
        public SchedulerGroupType GroupType { get => groupType; set { groupType = value; Invalidate(); } }
        public DateTime Start { get => start; set { start = value.Date; OnVisibleIntervalChanged(); } }
        public AppointmentBaseCollection SelectedAppointments { get; } = new AppointmentBaseCollection();
        public TimeInterval SelectedInterval { get; private set; } = new TimeInterval(DateTime.Today.AddHours(9), TimeSpan.FromMinutes(30));
        public Resource SelectedResource { get; private set; }
        public DateNavigator DateNavigator { get; internal set; }

        public event AppointmentFormEventHandler EditAppointmentFormShowing;
        public event AppointmentEventHandler InitNewAppointment;
        public event EventHandler VisibleIntervalChanged, SelectionChanged, ActiveViewChanged;

        public void BeginInit() { }
        public void EndInit() { }
        public void BeginUpdate() => SuspendLayout();
        public void EndUpdate() { ResumeLayout(); Invalidate(); }
        public void RefreshData() { storage?.RefreshData(); Invalidate(); }

        // ---- what is shown ----
        DateTime FirstDay
        {
            get
            {
                if (viewType == SchedulerViewType.Day) return start;
                int offset = ((int)start.DayOfWeek + 6) % 7;
                return start.AddDays(-offset);
            }
        }
        /// <summary>
        /// Every view type is drawn here as the same grid of day columns and time slots, and Month
        /// and Timeline show seven of them, unlike DevExpress, which draws month cells and a
        /// timeline scale for those views.
        /// </summary>
        int DayCount => viewType == SchedulerViewType.Day ? Math.Max(1, DayView.DayCount) : viewType == SchedulerViewType.WorkWeek ? 5 : 7;
        public TimeInterval VisibleInterval => new TimeInterval(FirstDay, FirstDay.AddDays(DayCount));

        /// <summary>
        /// Only Resource grouping gives resource columns in this stub, with resources nested under
        /// each date, unlike DevExpress, where Resource grouping puts the dates under each resource
        /// and Date grouping also shows every resource, nested under each date.
        /// </summary>
        List<Resource> ShownResources => groupType == SchedulerGroupType.Resource && storage != null
            ? storage.Resources.Items.Where(r => r.Visible).ToList() : new List<Resource> { null };

        void OnVisibleIntervalChanged()
        {
            storage?.Fetch(VisibleInterval);
            VisibleIntervalChanged?.Invoke(this, EventArgs.Empty);
            Invalidate();
        }

        TimeSpan Scale => DayView.TimeScale.TotalMinutes < 5 ? TimeSpan.FromMinutes(30) : DayView.TimeScale;
        int SlotCount => (int)(1440 / Scale.TotalMinutes);
        int RowHeight => Math.Max(18, Font.Height + 6);
        int ColumnCount => DayCount * ShownResources.Count;
        float ColumnWidth => Math.Max(20f, (ClientSize.Width - scroll.Width - TimeWidth) / (float)Math.Max(1, ColumnCount));

        RectangleF ColumnRect(int day, int res) =>
            new RectangleF(TimeWidth + (day * ShownResources.Count + res) * ColumnWidth, HeaderHeight, ColumnWidth, ClientSize.Height - HeaderHeight);

        float YOf(DateTime t, DateTime day) => HeaderHeight + (float)((t - day).TotalMinutes / Scale.TotalMinutes - scroll.Value) * RowHeight;

        bool HitSlot(Point p, out DateTime slot, out Resource resource)
        {
            slot = DateTime.MinValue; resource = null;
            if (p.X < TimeWidth || p.Y < HeaderHeight) return false;
            int col = (int)((p.X - TimeWidth) / ColumnWidth);
            if (col >= ColumnCount) return false;
            var res = ShownResources;
            resource = res[col % res.Count];
            int row = (p.Y - HeaderHeight) / RowHeight + scroll.Value;
            slot = FirstDay.AddDays(col / res.Count).AddMinutes(row * Scale.TotalMinutes);
            return true;
        }

        IEnumerable<KeyValuePair<Appointment, RectangleF>> AppointmentRects()
        {
            if (storage == null) yield break;
            var res = ShownResources;
            for (int d = 0; d < DayCount; d++)
            {
                var day = FirstDay.AddDays(d);
                for (int r = 0; r < res.Count; r++)
                {
                    var col = ColumnRect(d, r);
                    var apts = storage.Appointments.Items.Where(a => a.Start < day.AddDays(1) && a.End > day && (res[r] == null || a.ResourceIds.Count == 0 || a.ResourceIds.Any(id => Equals(Convert.ToString(id), Convert.ToString(res[r].Id))))).OrderBy(a => a.Start).ToList();
                    var lanes = new List<DateTime>();
                    var lane = new Dictionary<Appointment, int>();
                    foreach (var a in apts)
                    {
                        int l = lanes.FindIndex(end => end <= a.Start);
                        if (l < 0) { lanes.Add(a.End); l = lanes.Count - 1; } else lanes[l] = a.End;
                        lane[a] = l;
                    }
                    float w = (col.Width - 6) / Math.Max(1, lanes.Count);
                    foreach (var a in apts)
                    {
                        var s = a.AllDay || a.Start < day ? day : a.Start;
                        var e = a.AllDay || a.End > day.AddDays(1) ? day.AddDays(1) : a.End;
                        float y1 = YOf(s, day), y2 = Math.Max(YOf(e, day), y1 + RowHeight);
                        yield return new KeyValuePair<Appointment, RectangleF>(a, new RectangleF(col.X + 3 + lane[a] * w, y1, w - 2, y2 - y1));
                    }
                }
            }
        }

        Appointment HitAppointment(Point p) => AppointmentRects().Where(kv => kv.Value.Contains(p)).Select(kv => kv.Key).LastOrDefault();

        protected override void OnPaint(PaintEventArgs pe)
        {
            var g = pe.Graphics; var res = ShownResources;
            g.Clear(BackColor);
            using (var grid = new Pen(Color.Gainsboro))
            using (var text = new SolidBrush(ForeColor))
            {
                var workStart = DayView.WorkTime.Start.TotalMinutes / Scale.TotalMinutes; var workEnd = DayView.WorkTime.End.TotalMinutes / Scale.TotalMinutes;
                for (int row = scroll.Value; row < SlotCount; row++)
                {
                    float y = HeaderHeight + (row - scroll.Value) * RowHeight;
                    if (y > ClientSize.Height) break;
                    if (row < workStart || row >= workEnd) using (var off = new SolidBrush(Color.FromArgb(245, 245, 235))) g.FillRectangle(off, TimeWidth, y, ClientSize.Width - TimeWidth, RowHeight);
                    g.DrawLine(grid, 0, y, ClientSize.Width, y);
                    g.DrawString(TimeSpan.FromMinutes(row * Scale.TotalMinutes).ToString(@"hh\:mm"), Font, text, 4, y + 2);
                }
                for (int d = 0; d < DayCount; d++)
                    for (int r = 0; r < res.Count; r++)
                    {
                        var c = ColumnRect(d, r);
                        g.DrawLine(Pens.Silver, c.X, 0, c.X, ClientSize.Height);
                        var head = FirstDay.AddDays(d).ToString("ddd d MMM") + (res[r] != null ? "\n" + res[r].Caption : "");
                        using (var sf = new StringFormat { Alignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter })
                            g.DrawString(head, Font, text, new RectangleF(c.X, 2, c.Width, HeaderHeight - 2), sf);
                    }
                g.DrawLine(Pens.Gray, 0, HeaderHeight - 1, ClientSize.Width, HeaderHeight - 1);
                if (SelectedAppointments.Count == 0 && SelectedInterval != null)
                    foreach (var d in Enumerable.Range(0, DayCount))
                    {
                        var day = FirstDay.AddDays(d);
                        if (SelectedInterval.Start.Date != day) continue;
                        int r = Math.Max(0, res.IndexOf(SelectedResource));
                        var c = ColumnRect(d, r);
                        using (var sel = new SolidBrush(Color.FromArgb(80, SystemColors.Highlight)))
                            g.FillRectangle(sel, c.X, YOf(SelectedInterval.Start, day), c.Width, YOf(SelectedInterval.End, day) - YOf(SelectedInterval.Start, day));
                    }
                foreach (var kv in AppointmentRects())
                {
                    var a = kv.Key; var r = kv.Value;
                    if (r.Bottom < HeaderHeight) continue;
                    var label = storage.Appointments.Labels.GetById(a.LabelId);
                    using (var b = new SolidBrush(label != null && !label.Color.IsEmpty ? label.Color : Color.White)) g.FillRectangle(b, r);
                    var status = storage.Appointments.Statuses.GetById(a.StatusId);
                    using (var sb = new SolidBrush(status?.Color ?? Color.Blue)) g.FillRectangle(sb, r.X, r.Y, 5, r.Height);
                    g.DrawRectangle(SelectedAppointments.Contains(a) ? Pens.Black : Pens.Gray, r.X, r.Y, r.Width, r.Height);
                    var txt = a.Start.ToString("HH:mm") + " " + a.Subject + (string.IsNullOrEmpty(a.Description) ? "" : "\n" + a.Description);
                    g.DrawString(txt, Font, Brushes.Black, new RectangleF(r.X + 7, r.Y + 1, r.Width - 8, r.Height - 2));
                }
            }
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); Invalidate(); }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); storage?.Fetch(VisibleInterval); }
        protected override void OnMouseWheel(MouseEventArgs e)
        {
            scroll.Value = Math.Max(scroll.Minimum, Math.Min(scroll.Maximum - scroll.LargeChange + 1, scroll.Value - Math.Sign(e.Delta) * 2));
            base.OnMouseWheel(e);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            Focus();
            lastDown = e.Location;
            base.OnMouseDown(e);
            var apt = HitAppointment(e.Location);
            SelectedAppointments.Clear();
            if (apt != null)
            {
                SelectedAppointments.Add(apt);
                if (e.Button == MouseButtons.Left) { dragApt = apt; dragFrom = e.Location; dragStart = apt.Start; dragged = false; dragResource = apt.ResourceId; }
            }
            else if (HitSlot(e.Location, out var slot, out var res)) { SelectedInterval = new TimeInterval(slot, Scale); SelectedResource = res; }
            SelectionChanged?.Invoke(this, EventArgs.Empty);
            Invalidate();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (dragApt == null || e.Button != MouseButtons.Left) return;
            if (!dragged && Math.Abs(e.Y - dragFrom.Y) < RowHeight / 2 && Math.Abs(e.X - dragFrom.X) < ColumnWidth / 2) return;
            dragged = true;
            Cursor = Cursors.SizeAll;
        }

        /// <summary>
        /// A drop only moves the appointment to another start or resource here, unlike DevExpress,
        /// which also lets a drag on an appointment's edge change its start or end.
        /// </summary>
        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            Cursor = Cursors.Default;
            var apt = dragApt; dragApt = null;
            if (apt == null || !dragged) return;
            if (!HitSlot(e.Location, out var slot, out var res) || !HitSlot(dragFrom, out var fromSlot, out var fromRes)) return;
            var newStart = dragStart + (slot - fromSlot);
            apt.BeginUpdate();
            apt.Start = newStart;
            if (res != null && fromRes != null && !Equals(res.Id, fromRes.Id)) apt.ResourceId = res.Id;
            apt.EndUpdate();
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            var p = lastDown;
            var apt = HitAppointment(p);
            if (apt != null) { ShowEditAppointmentForm(apt); return; }
            if (!HitSlot(p, out var slot, out var res) || storage == null) return;
            var n = storage.Appointments.CreateAppointment(AppointmentType.Normal);
            n.Start = slot; n.End = slot + Scale;
            if (res != null) n.ResourceId = res.Id;
            InitNewAppointment?.Invoke(this, new AppointmentEventArgs(n));
            ShowEditAppointmentForm(n);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Delete && SelectedAppointments.Count > 0 && storage != null)
            {
                foreach (var a in SelectedAppointments.ToList()) storage.Appointments.Remove(a);
                SelectedAppointments.Clear();
                Invalidate();
            }
        }

        /// <summary>Opens an appointment: the program's EditAppointmentFormShowing handler first, the plain built-in form otherwise.</summary>
        public void ShowEditAppointmentForm(Appointment apt)
        {
            var e = new AppointmentFormEventArgs(apt);
            EditAppointmentFormShowing?.Invoke(this, e);
            if (e.Handled) { Invalidate(); return; }
            using (var f = new UI.PlainAppointmentForm(new UI.AppointmentFormController(this, apt))) f.ShowDialog(FindForm());
            Invalidate();
        }
    }

    /// <summary>A month calendar that shows the dates of its SchedulerControl and moves it to the date picked.</summary>
    public class DateNavigator : Control, ISupportInitialize
    {
        readonly MonthCalendar calendar = new MonthCalendar { MaxSelectionCount = 1, Font = new Font(FontFamily.GenericSansSerif, 8f) };
        SchedulerControl scheduler;

        public DateNavigator()
        {
            Controls.Add(calendar);
            Size = calendar.Size;
            calendar.DateSelected += (s, e) => { if (scheduler != null) scheduler.Start = e.Start; OnDateTimeChanged(); };
            calendar.DateChanged += (s, e) => { OnDateTimeChanged(); };
        }

        public SchedulerControl SchedulerControl
        {
            get => scheduler;
            set
            {
                if (scheduler != null) scheduler.VisibleIntervalChanged -= SchedulerMoved;
                scheduler = value;
                if (scheduler != null) { scheduler.DateNavigator = this; scheduler.VisibleIntervalChanged += SchedulerMoved; }
            }
        }
        void SchedulerMoved(object s, EventArgs e) { if (scheduler.Start < calendar.MinDate || scheduler.Start > calendar.MaxDate) return; calendar.SelectionStart = scheduler.Start; }

        /// <summary>The first and last dates the calendar shows.</summary>
        public DateTime StartDate => calendar.GetDisplayRange(false).Start;
        public DateTime EndDate => calendar.GetDisplayRange(false).End;
        public DateTime DateTime { get => calendar.SelectionStart; set => calendar.SelectionStart = value; }
        public DateTime SelectionStart => calendar.SelectionStart;
        public event EventHandler DateTimeChanged, EditDateModified;
        protected virtual void OnDateTimeChanged() { DateTimeChanged?.Invoke(this, EventArgs.Empty); EditDateModified?.Invoke(this, EventArgs.Empty); }
        public void RefreshData() => Invalidate();
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraScheduler.UI
{
    /// <summary>Works on a copy of an appointment; ApplyChanges writes it back (or adds a new one to the storage).</summary>
    public class AppointmentFormController
    {
        public AppointmentFormController(SchedulerControl control, Appointment apt)
        {
            Control = control; SourceAppointment = apt; EditedAppointmentCopy = apt.Copy();
        }
        public SchedulerControl Control { get; }
        public Appointment SourceAppointment { get; }
        public Appointment EditedAppointmentCopy { get; }
        public SchedulerStorage Storage => Control?.Storage;
        public bool IsNewAppointment => Storage == null || !Storage.Appointments.Items.Contains(SourceAppointment);

        public string Subject { get => EditedAppointmentCopy.Subject; set => EditedAppointmentCopy.Subject = value; }
        public string Description { get => EditedAppointmentCopy.Description; set => EditedAppointmentCopy.Description = value; }
        public string Location { get => EditedAppointmentCopy.Location; set => EditedAppointmentCopy.Location = value; }
        public bool AllDay { get => EditedAppointmentCopy.AllDay; set => EditedAppointmentCopy.AllDay = value; }
        public int LabelId { get => EditedAppointmentCopy.LabelId; set => EditedAppointmentCopy.LabelId = value; }
        public int StatusId { get => EditedAppointmentCopy.StatusId; set => EditedAppointmentCopy.StatusId = value; }
        public object ResourceId { get => EditedAppointmentCopy.ResourceId; set => EditedAppointmentCopy.ResourceId = value; }
        public ResourceIdCollection ResourceIds => EditedAppointmentCopy.ResourceIds;
        public DateTime Start { get => EditedAppointmentCopy.Start; set => EditedAppointmentCopy.Start = value; }
        public DateTime End { get => EditedAppointmentCopy.End; set => EditedAppointmentCopy.End = value; }
        public bool CanDeleteAppointment => !IsNewAppointment;

        public virtual bool IsAppointmentChanged() => !EditedAppointmentCopy.SameAs(SourceAppointment);

        /// <summary>Copies the custom fields of the edited copy to the source; the program overrides it.</summary>
        protected virtual void ApplyCustomFieldsValues() { SourceAppointment.CustomFields.CopyFrom(EditedAppointmentCopy.CustomFields); }

        public virtual void ApplyChanges()
        {
            var src = SourceAppointment;
            src.BeginUpdate();
            var custom = new CustomFieldCollection(); custom.CopyFrom(src.CustomFields);
            src.Assign(EditedAppointmentCopy);
            src.CustomFields.CopyFrom(custom);
            ApplyCustomFieldsValues();
            if (IsNewAppointment) { src.CancelUpdate(); Storage?.Appointments.Add(src); }
            else src.EndUpdate();
        }

        public void DeleteAppointment() { if (!IsNewAppointment) Storage.Appointments.Remove(SourceAppointment); }
    }

    /// <summary>The plain edit form used when the program does not show its own.</summary>
    internal class PlainAppointmentForm : Form
    {
        public PlainAppointmentForm(AppointmentFormController c)
        {
            Text = c.Subject; Width = 420; Height = 300; StartPosition = FormStartPosition.CenterParent;
            var subject = new TextBox { Text = c.Subject, Left = 90, Top = 10, Width = 300 };
            var start = new DateTimePicker { Format = DateTimePickerFormat.Custom, CustomFormat = "dd/MM/yyyy HH:mm", Value = c.Start, Left = 90, Top = 40, Width = 160 };
            var end = new DateTimePicker { Format = DateTimePickerFormat.Custom, CustomFormat = "dd/MM/yyyy HH:mm", Value = c.End, Left = 90, Top = 70, Width = 160 };
            var desc = new TextBox { Text = c.Description, Multiline = true, Left = 90, Top = 100, Width = 300, Height = 100 };
            var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Left = 230, Top = 215 };
            var del = new Button { Text = "Delete", Left = 90, Top = 215, Enabled = c.CanDeleteAppointment };
            var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Left = 315, Top = 215 };
            foreach (var (t, y) in new[] { ("Subject", 13), ("Start", 43), ("End", 73), ("Notes", 103) }) Controls.Add(new Label { Text = t, Left = 10, Top = y, Width = 75 });
            Controls.AddRange(new Control[] { subject, start, end, desc, ok, del, cancel });
            AcceptButton = ok; CancelButton = cancel;
            ok.Click += (s, e) => { c.Subject = subject.Text; c.Start = start.Value; c.End = end.Value < start.Value ? start.Value : end.Value; c.Description = desc.Text; c.ApplyChanges(); };
            del.Click += (s, e) => { c.DeleteAppointment(); Close(); };
        }
    }

    /// <summary>Check list of the storage's resources: ticking shows or hides a resource in the scheduler.</summary>
    public class ResourcesCheckedListBoxControl : UserControl, ISupportInitialize
    {
        readonly CheckedListBox list = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true, IntegralHeight = false };
        SchedulerControl scheduler;
        bool filling;

        public ResourcesCheckedListBoxControl()
        {
            Controls.Add(list);
            Controls.Add(new VScrollBar { Visible = false });
            list.ItemCheck += (s, e) =>
            {
                if (filling || scheduler?.Storage == null) return;
                var items = scheduler.Storage.Resources.Items;
                if (e.Index < items.Count) items[e.Index].Visible = e.NewValue == CheckState.Checked;
                ItemCheck?.Invoke(this, new DevExpress.XtraEditors.Controls.ItemCheckEventArgs(e.Index, e.NewValue));
                scheduler.Invalidate();
            };
            list.SelectedIndexChanged += (s, e) => SelectedIndexChanged?.Invoke(this, e);
            list.MouseMove += (s, e) => OnMouseMove(e);
            list.MouseLeave += (s, e) => OnMouseLeave(e);
        }

        public SchedulerControl SchedulerControl
        {
            get => scheduler;
            set { scheduler = value; if (scheduler?.Storage != null) scheduler.Storage.StorageChanged += (s, e) => Fill(); Fill(); }
        }

        void Fill()
        {
            if (filling) return;
            filling = true;
            try
            {
                var sel = list.SelectedIndex;
                list.BeginUpdate();
                list.Items.Clear();
                if (scheduler?.Storage != null) foreach (var r in scheduler.Storage.Resources.Items) list.Items.Add(r.Caption, r.Visible);
                list.EndUpdate();
                if (sel < list.Items.Count) list.SelectedIndex = sel;
            }
            finally { filling = false; }
        }

        public event DevExpress.XtraEditors.Controls.ItemCheckEventHandler ItemCheck;
        public event EventHandler SelectedIndexChanged;
        public int SelectedIndex { get => list.SelectedIndex; set { if (value < list.Items.Count) list.SelectedIndex = value; } }
        public int ItemCount => list.Items.Count;
        public void BeginInit() { }
        public void EndInit() { }
        public void BeginUpdate() => list.BeginUpdate();
        public void EndUpdate() { list.EndUpdate(); Fill(); }
    }
}

namespace DevExpress.XtraScheduler.Localization
{
    public enum SchedulerStringId { None = 0 }

    /// <summary>Gives the scheduler's captions; the program overrides GetLocalizedString for its language.</summary>
    public class SchedulerResLocalizer : DevExpress.Utils.Localization.XtraLocalizer<SchedulerStringId>
    {
        public override string GetLocalizedString(SchedulerStringId id) => base.GetLocalizedString(id);
    }
}
