// Stand-in for Infragistics.Win.UltraWinSchedule: a calendar info keeps appointments, days and selections;
// the day, week and month views are plain lists of the calendar info's appointments in their date range.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinSchedule
{
    public enum CalendarInfoEventIds { AppointmentAdded, AppointmentChanged, AppointmentPropertyChanged, AppointmentsRemoved, AppointmentRemoved, BeforeAppointmentRemoved, ActiveDayChanged, SelectedDateRangeChange, SelectedAppointmentsChange, CalendarInfoChanged }
    public enum TimeDisplayStyleEnum { Standard, MilitaryTime }
    public enum AppointmentPropIds { StartDateTime, EndDateTime, Subject, Description, Tag, BarColor, Appearance, AllDayEvent, Location }

    public class AfterActiveDayChangedEventArgs : EventArgs
    {
        public AfterActiveDayChangedEventArgs(Day day) { Day = day; }
        public Day Day { get; private set; }
    }
    public delegate void AfterActiveDayChangedEventHandler(object sender, AfterActiveDayChangedEventArgs e);
    public class CancelableAppointmentEventArgs : CancelEventArgs
    {
        public CancelableAppointmentEventArgs(Appointment appointment) { Appointment = appointment; }
        public Appointment Appointment { get; private set; }
    }
    public delegate void CancelableAppointmentEventHandler(object sender, CancelableAppointmentEventArgs e);
    public class BeforeAppointmentEditEventArgs : CancelableAppointmentEventArgs
    {
        public BeforeAppointmentEditEventArgs(Appointment appointment, bool isNew) : base(appointment) { IsNew = isNew; }
        public bool IsNew { get; private set; }
    }
    public delegate void BeforeAppointmentEditEventHandler(object sender, BeforeAppointmentEditEventArgs e);
    public class BeforeAppointmentsDeletedEventArgs : CancelEventArgs
    {
        public bool DisplayPromptMsg { get; set; }
    }
    public delegate void BeforeAppointmentsDeletedEventHandler(object sender, BeforeAppointmentsDeletedEventArgs e);
    public class BeforeActivitiesDeletedEventArgs : CancelEventArgs
    {
        public bool DisplayPromptMsg { get; set; }
    }
    public delegate void BeforeActivitiesDeletedEventHandler(object sender, BeforeActivitiesDeletedEventArgs e);
    public class BeforeAppointmentToolTipDisplayedEventArgs : CancelableAppointmentEventArgs
    {
        public BeforeAppointmentToolTipDisplayedEventArgs(Appointment appointment) : base(appointment) { }
    }
    public delegate void BeforeAppointmentToolTipDisplayedEventHandler(object sender, BeforeAppointmentToolTipDisplayedEventArgs e);
    public class BeforeSelectedDateRangeChangeEventArgs : CancelEventArgs
    {
        public bool DisplayMaxSelectedDaysErrorMsg { get; set; }
    }
    public delegate void BeforeSelectedDateRangeChangeEventHandler(object sender, BeforeSelectedDateRangeChangeEventArgs e);
    public class CalendarInfoChangedEventArgs : EventArgs
    {
        public CalendarInfoChangedEventArgs(PropChangeInfo info) { PropChangeInfo = info; }
        public PropChangeInfo PropChangeInfo { get; private set; }
    }
    public delegate void CalendarInfoChangedEventHandler(object sender, CalendarInfoChangedEventArgs e);
    public class AppointmentEventArgs : EventArgs
    {
        public AppointmentEventArgs(Appointment appointment) { Appointment = appointment; }
        public Appointment Appointment { get; private set; }
    }

    /// <summary>Switches the calendar info's events on and off.</summary>
    public class CalendarInfoEventManager
    {
        private readonly Hashtable disabled = new Hashtable();
        public bool IsEnabled(CalendarInfoEventIds id) { return !disabled.ContainsKey(id); }
        public void SetEnabled(CalendarInfoEventIds id, bool enabled) { if (enabled) disabled.Remove(id); else disabled[id] = true; }
    }

    public class Appointment
    {
        private DateTime start, end;
        private string subject, description;
        private Color barColor;
        internal UltraCalendarInfo CalendarInfo;
        public Appointment(DateTime startDateTime, DateTime endDateTime) { start = startDateTime; end = endDateTime; Appearance = new Appearance(); }
        public DateTime StartDateTime { get { return start; } set { start = value; Changed(AppointmentPropIds.StartDateTime); } }
        public DateTime EndDateTime { get { return end; } set { end = value; Changed(AppointmentPropIds.EndDateTime); } }
        public string Subject { get { return subject; } set { subject = value; Changed(AppointmentPropIds.Subject); } }
        public string Description { get { return description; } set { description = value; Changed(AppointmentPropIds.Description); } }
        public string Location { get; set; }
        public bool AllDayEvent { get; set; }
        public object Tag { get; set; }
        public Color BarColor { get { return barColor; } set { barColor = value; Changed(AppointmentPropIds.BarColor); } }
        public Appearance Appearance { get; set; }
        public bool Selected
        {
            get { return CalendarInfo != null && CalendarInfo.SelectedAppointments.Contains(this); }
            set
            {
                if (CalendarInfo == null || value == Selected) return;
                if (value) CalendarInfo.SelectedAppointments.Add(this); else CalendarInfo.SelectedAppointments.Remove(this);
            }
        }
        private void Changed(AppointmentPropIds id) { if (CalendarInfo != null) CalendarInfo.OnAppointmentChanged(this, id); }
    }

    public class AppointmentsCollection : IEnumerable
    {
        private readonly UltraCalendarInfo info;
        internal readonly ArrayList List = new ArrayList();
        internal AppointmentsCollection(UltraCalendarInfo info) { this.info = info; }
        public int Count { get { return List.Count; } }
        public Appointment this[int index] { get { return (Appointment)List[index]; } }
        public Appointment Add(Appointment appointment) { appointment.CalendarInfo = info; List.Add(appointment); info.OnAppointmentsChanged(appointment, CalendarInfoEventIds.AppointmentAdded); return appointment; }
        public Appointment Add(DateTime start, DateTime end, string subject) { Appointment a = new Appointment(start, end) { Subject = subject }; return Add(a); }
        public void Remove(Appointment appointment)
        {
            if (!List.Contains(appointment)) return;
            if (info.EventManager.IsEnabled(CalendarInfoEventIds.BeforeAppointmentRemoved) && !info.RaiseBeforeRemove(appointment)) return;
            List.Remove(appointment);
            info.SelectedAppointments.Remove(appointment);
            appointment.CalendarInfo = null;
            info.OnAppointmentsChanged(appointment, CalendarInfoEventIds.AppointmentRemoved);
        }
        public void Clear()
        {
            foreach (Appointment a in List) a.CalendarInfo = null;
            List.Clear();
            info.SelectedAppointments.Clear();
            info.OnAppointmentsChanged(null, CalendarInfoEventIds.AppointmentRemoved);
        }
        public bool Contains(Appointment appointment) { return List.Contains(appointment); }
        public IEnumerator GetEnumerator() { return ((ArrayList)List.Clone()).GetEnumerator(); }
    }

    public class SelectedAppointmentsCollection : IEnumerable
    {
        private readonly UltraCalendarInfo info;
        private readonly ArrayList list = new ArrayList();
        internal SelectedAppointmentsCollection(UltraCalendarInfo info) { this.info = info; }
        public int Count { get { return list.Count; } }
        public Appointment this[int index] { get { return (Appointment)list[index]; } }
        public void Add(Appointment a) { if (!list.Contains(a)) { list.Add(a); info.OnSelectedAppointmentsChanged(); } }
        public void Remove(Appointment a) { if (list.Contains(a)) { list.Remove(a); info.OnSelectedAppointmentsChanged(); } }
        public void Clear() { if (list.Count > 0) { list.Clear(); info.OnSelectedAppointmentsChanged(); } }
        public bool Contains(Appointment a) { return list.Contains(a); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class DateRange
    {
        public DateRange(DateTime start, DateTime end) { StartDate = start.Date; EndDate = end.Date; }
        public DateTime StartDate { get; private set; }
        public DateTime EndDate { get; private set; }
    }

    public class SelectedDateRanges : IEnumerable
    {
        private readonly UltraCalendarInfo info;
        private readonly ArrayList list = new ArrayList();
        internal SelectedDateRanges(UltraCalendarInfo info) { this.info = info; }
        public int Count { get { return list.Count; } }
        public DateRange this[int index] { get { return (DateRange)list[index]; } }
        public DateRange Add(DateTime date) { return Add(date, date); }
        public DateRange Add(DateTime start, DateTime end)
        {
            if (!info.RaiseBeforeSelectedDateRangeChange()) return null;
            DateRange r = new DateRange(start, end); list.Add(r); info.OnViewsChanged(); return r;
        }
        public void Clear() { if (list.Count > 0 && info.RaiseBeforeSelectedDateRangeChange()) { list.Clear(); info.OnViewsChanged(); } }
        internal bool Contains(DateTime date) { foreach (DateRange r in list) if (date.Date >= r.StartDate && date.Date <= r.EndDate) return true; return false; }
        internal void Remove(DateTime date)
        {
            foreach (DateRange r in list.ToArray()) if (date.Date >= r.StartDate && date.Date <= r.EndDate) list.Remove(r);
            info.OnViewsChanged();
        }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>Working settings of one day of the week.</summary>
    public class WorkDaySettings
    {
        internal WorkDaySettings(System.DayOfWeek day)
        {
            Day = day;
            IsWorkDay = day != System.DayOfWeek.Saturday && day != System.DayOfWeek.Sunday;
            WorkDayStartTime = DateTime.Today.AddHours(9);
            WorkDayEndTime = DateTime.Today.AddHours(17);
        }
        public System.DayOfWeek Day { get; private set; }
        public bool IsWorkDay { get; set; }
        public DateTime WorkDayStartTime { get; set; }
        public DateTime WorkDayEndTime { get; set; }
    }

    public class DaysOfWeekCollection
    {
        private readonly WorkDaySettings[] days = new WorkDaySettings[7];
        internal DaysOfWeekCollection() { for (int i = 0; i < 7; i++) days[i] = new WorkDaySettings((System.DayOfWeek)i); }
        public WorkDaySettings this[System.DayOfWeek day] { get { return days[(int)day]; } }
    }

    public class Week
    {
        internal Week(DateTime date, System.DayOfWeek firstDay)
        {
            int offset = ((int)date.DayOfWeek - (int)firstDay + 7) % 7;
            FirstDate = date.Date.AddDays(-offset);
        }
        public DateTime FirstDate { get; private set; }
        public DateTime LastDate { get { return FirstDate.AddDays(6); } }
    }

    public class Day
    {
        private readonly UltraCalendarInfo info;
        internal Day(UltraCalendarInfo info, DateTime date) { this.info = info; Date = date.Date; }
        public DateTime Date { get; private set; }
        public WorkDaySettings DayOfWeek { get { return info.DaysOfWeek[Date.DayOfWeek]; } }
        public Week Week { get { return new Week(Date, info.FirstDayOfWeek); } }
        public bool Selected
        {
            get { return info.SelectedDateRanges.Contains(Date); }
            set { if (value == Selected) return; if (value) info.SelectedDateRanges.Add(Date); else info.SelectedDateRanges.Remove(Date); }
        }
        public override bool Equals(object obj) { Day d = obj as Day; return d != null && d.Date == Date; }
        public override int GetHashCode() { return Date.GetHashCode(); }
    }

    /// <summary>The calendar: appointments, the active day, selected days and selected appointments.</summary>
    public class UltraCalendarInfo : Component
    {
        private Day activeDay;
        private readonly ArrayList views = new ArrayList();

        public event AfterActiveDayChangedEventHandler AfterActiveDayChanged;
        public event CancelableAppointmentEventHandler BeforeAppointmentRemoved;
        public event EventHandler AfterAppointmentRemoved;
        public event EventHandler AfterSelectedAppointmentsChange;
        public event BeforeSelectedDateRangeChangeEventHandler BeforeSelectedDateRangeChange;
        public event CalendarInfoChangedEventHandler CalendarInfoChanged;

        public UltraCalendarInfo()
        {
            Appointments = new AppointmentsCollection(this);
            SelectedAppointments = new SelectedAppointmentsCollection(this);
            SelectedDateRanges = new SelectedDateRanges(this);
            DaysOfWeek = new DaysOfWeekCollection();
            EventManager = new CalendarInfoEventManager();
            FirstDayOfWeek = System.DayOfWeek.Monday;
            MaxSelectedDays = 42;
        }
        public UltraCalendarInfo(IContainer container) : this() { if (container != null) container.Add(this); }

        public AppointmentsCollection Appointments { get; private set; }
        public SelectedAppointmentsCollection SelectedAppointments { get; private set; }
        public SelectedDateRanges SelectedDateRanges { get; private set; }
        public DaysOfWeekCollection DaysOfWeek { get; private set; }
        public CalendarInfoEventManager EventManager { get; private set; }
        public System.DayOfWeek FirstDayOfWeek { get; set; }
        /// <summary>
        /// Only stored in this stub: adding date ranges never checks it, whereas the real calendar
        /// info limits the selected days to this count.
        /// </summary>
        public int MaxSelectedDays { get; set; }
        public bool AllowAllDayEvents { get; set; }
        public DataBindingsForAppointments DataBindingsForAppointments { get; } = new DataBindingsForAppointments();

        public Day ActiveDay
        {
            get { if (activeDay == null) activeDay = new Day(this, DateTime.Today); return activeDay; }
            set
            {
                if (value == null || value.Equals(activeDay)) return;
                activeDay = value;
                var h = AfterActiveDayChanged;
                if (h != null && EventManager.IsEnabled(CalendarInfoEventIds.ActiveDayChanged)) h(this, new AfterActiveDayChangedEventArgs(value));
                OnViewsChanged();
            }
        }

        public Day GetDay(DateTime date, bool create) { return new Day(this, date); }

        /// <summary>The appointments overlapping the days from..to (inclusive), by start time.</summary>
        public ArrayList GetAppointmentsInRange(DateTime from, DateTime to)
        {
            ArrayList result = new ArrayList();
            foreach (Appointment a in Appointments.List)
                if (a.StartDateTime.Date <= to.Date && a.EndDateTime >= from.Date) result.Add(a);
            result.Sort(new ByStart());
            return result;
        }

        private sealed class ByStart : IComparer
        {
            public int Compare(object x, object y) { return ((Appointment)x).StartDateTime.CompareTo(((Appointment)y).StartDateTime); }
        }

        internal void AddView(ScheduleViewBase view) { if (!views.Contains(view)) views.Add(view); }
        internal void OnViewsChanged() { foreach (ScheduleViewBase v in views) v.RefreshList(); }

        internal bool RaiseBeforeRemove(Appointment a)
        {
            CancelableAppointmentEventArgs e = new CancelableAppointmentEventArgs(a);
            var h = BeforeAppointmentRemoved; if (h != null) h(this, e);
            return !e.Cancel;
        }

        internal bool RaiseBeforeSelectedDateRangeChange()
        {
            BeforeSelectedDateRangeChangeEventArgs e = new BeforeSelectedDateRangeChangeEventArgs { DisplayMaxSelectedDaysErrorMsg = true };
            var h = BeforeSelectedDateRangeChange;
            if (h != null && EventManager.IsEnabled(CalendarInfoEventIds.SelectedDateRangeChange)) h(this, e);
            return !e.Cancel;
        }

        internal void OnAppointmentsChanged(Appointment a, CalendarInfoEventIds id)
        {
            if (id == CalendarInfoEventIds.AppointmentRemoved && EventManager.IsEnabled(CalendarInfoEventIds.AppointmentsRemoved))
            { var h = AfterAppointmentRemoved; if (h != null) h(this, EventArgs.Empty); }
            if (a != null && EventManager.IsEnabled(id)) RaiseChanged(new PropChangeInfo(a, id, null));
            OnViewsChanged();
        }

        internal void OnAppointmentChanged(Appointment a, AppointmentPropIds id)
        {
            if (EventManager.IsEnabled(CalendarInfoEventIds.AppointmentPropertyChanged) && EventManager.IsEnabled(CalendarInfoEventIds.AppointmentChanged))
                RaiseChanged(new PropChangeInfo(a, id, null));
            OnViewsChanged();
        }

        internal void OnSelectedAppointmentsChanged()
        {
            var h = AfterSelectedAppointmentsChange;
            if (h != null && EventManager.IsEnabled(CalendarInfoEventIds.SelectedAppointmentsChange)) h(this, EventArgs.Empty);
            OnViewsChanged();
        }

        private void RaiseChanged(PropChangeInfo info)
        {
            var h = CalendarInfoChanged;
            if (h != null && EventManager.IsEnabled(CalendarInfoEventIds.CalendarInfoChanged)) h(this, new CalendarInfoChangedEventArgs(info));
        }
    }

    /// <summary>Names of the data fields appointments are bound to (kept as set).</summary>
    public class DataBindingsForAppointments
    {
        public object DataSource { get; set; }
        public string DataMember { get; set; }
    }

    /// <summary>Looks shared by the views (kept as set).</summary>
    public class UltraCalendarLook : Component
    {
        public UltraCalendarLook() { }
        public UltraCalendarLook(IContainer container) : this() { if (container != null) container.Add(this); }
        public AppearanceBase AppointmentAppearance { get; set; }
        public AppearanceBase DayAppearance { get; set; }
        public AppearanceBase TodayAppearance { get; set; }
        public AppearanceBase ActiveDayAppearance { get; set; }
        public AppearanceBase SelectedDayAppearance { get; set; }
        public ScheduleViewStyle ViewStyle { get; set; }
    }
    public enum ScheduleViewStyle { Standard, Office2003, Office2007 }

    public class TimeSlot
    {
        public TimeSlot(DateTime start, DateTime end) { StartTime = start; EndTime = end; }
        public DateTime StartTime { get; private set; }
        public DateTime EndTime { get; private set; }
    }

    public class TimeSlotRange
    {
        public TimeSlotRange(DateTime start, DateTime end) { StartDateTime = start; EndDateTime = end; }
        public DateTime StartDateTime { get; private set; }
        public DateTime EndDateTime { get; private set; }
    }

    public class VisibleDay
    {
        internal VisibleDay(Day day) { Day = day; }
        public Day Day { get; private set; }
        public DateTime Date { get { return Day.Date; } }
    }

    public class VisibleDaysCollection : IEnumerable
    {
        private readonly ArrayList list = new ArrayList();
        internal void Set(IEnumerable days) { list.Clear(); foreach (Day d in days) list.Add(new VisibleDay(d)); }
        public int Count { get { return list.Count; } }
        public VisibleDay this[int index] { get { return (VisibleDay)list[index]; } }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>Base of the views: a list of the appointments in the view's days (time, subject), selected by click.</summary>
    public abstract class ScheduleViewBase : Control
    {
        private UltraCalendarInfo calendarInfo;
        private readonly ListView list;
        private readonly ScheduleRootUIElement root;
        private int updateLevel;
        private bool filling;

        public event BeforeAppointmentEditEventHandler BeforeAppointmentEdit;
        public event BeforeActivitiesDeletedEventHandler BeforeActivitiesDeleted;

        protected ScheduleViewBase()
        {
            root = new ScheduleRootUIElement(this);
            list = new ListView { Dock = DockStyle.Fill, View = System.Windows.Forms.View.Details, FullRowSelect = true, HideSelection = false, MultiSelect = false };
            list.Columns.Add("", 150);
            list.Columns.Add("", 400);
            list.MouseDown += delegate(object s, MouseEventArgs e) { OnMouseDown(e); };
            list.MouseUp += delegate(object s, MouseEventArgs e) { OnMouseUp(e); };
            list.DoubleClick += delegate { OnDoubleClick(EventArgs.Empty); };
            list.Click += delegate { OnClick(EventArgs.Empty); };
            list.KeyDown += delegate(object s, KeyEventArgs e) { OnKeyDown(e); };
            list.SelectedIndexChanged += delegate
            {
                if (filling || calendarInfo == null) return;
                calendarInfo.SelectedAppointments.Clear();
                foreach (ListViewItem i in list.SelectedItems) calendarInfo.SelectedAppointments.Add((Appointment)i.Tag);
            };
            Controls.Add(list);
        }

        public UltraCalendarInfo CalendarInfo
        {
            get { return calendarInfo; }
            set { calendarInfo = value; if (value != null) value.AddView(this); RefreshList(); }
        }
        public UltraCalendarLook CalendarLook { get; set; }
        public bool AutoAppointmentDialog { get; set; }
        public bool AppointmentEndTimeVisible { get; set; }
        public TimeDisplayStyleEnum TimeDisplayStyle { get; set; }
        public IUIElementCreationFilter CreationFilter { get; set; }
        public UIElement UIElement { get { return root; } }

        public void BeginUpdate() { updateLevel++; }
        public void EndUpdate() { if (updateLevel > 0 && --updateLevel == 0) RefreshList(); }

        /// <summary>The days the view shows.</summary>
        protected abstract DateTime[] GetDates();

        internal void RefreshList()
        {
            if (updateLevel > 0 || calendarInfo == null) return;
            DateTime[] dates = GetDates();
            filling = true;
            try
            {
                list.BeginUpdate();
                list.Items.Clear();
                if (dates.Length == 0) return;
                string fmt = TimeDisplayStyle == TimeDisplayStyleEnum.MilitaryTime ? "ddd d/M HH:mm" : "ddd d/M h:mm tt";
                foreach (Appointment a in calendarInfo.GetAppointmentsInRange(dates[0], dates[dates.Length - 1]))
                {
                    ListViewItem item = new ListViewItem(a.StartDateTime.ToString(fmt) + " - " + a.EndDateTime.ToString(fmt.Substring(fmt.IndexOf(' ', 4) + 1)));
                    item.SubItems.Add((a.Subject ?? string.Empty).Replace(Environment.NewLine, " | "));
                    item.Tag = a;
                    if (!a.Appearance.BackColor.IsEmpty) item.BackColor = a.Appearance.BackColor;
                    item.Selected = a.Selected;
                    list.Items.Add(item);
                }
            }
            finally { list.EndUpdate(); filling = false; }
        }

        public Appointment GetAppointmentFromPoint(int x, int y) { return GetAppointmentFromPoint(new Point(x, y)); }
        public Appointment GetAppointmentFromPoint(Point point)
        {
            ListViewItem i = list.GetItemAt(point.X, point.Y);
            return i == null ? null : (Appointment)i.Tag;
        }
        public Day GetDayFromPoint(int x, int y)
        {
            if (calendarInfo == null) return null;
            Appointment a = GetAppointmentFromPoint(x, y);
            return calendarInfo.GetDay(a != null ? a.StartDateTime : calendarInfo.ActiveDay.Date, true);
        }
        public Day GetDayFromPoint(Point point) { return GetDayFromPoint(point.X, point.Y); }

        protected bool RaiseBeforeAppointmentEdit(Appointment a)
        {
            BeforeAppointmentEditEventArgs e = new BeforeAppointmentEditEventArgs(a, false);
            var h = BeforeAppointmentEdit; if (h != null) h(this, e);
            return !e.Cancel;
        }
        protected bool RaiseBeforeActivitiesDeleted()
        {
            BeforeActivitiesDeletedEventArgs e = new BeforeActivitiesDeletedEventArgs();
            var h = BeforeActivitiesDeleted; if (h != null) h(this, e);
            return !e.Cancel;
        }
    }

    internal class ScheduleRootUIElement : ControlUIElementBase
    {
        public ScheduleRootUIElement(Control control) : base(control, control) { }
    }

    /// <summary>The day view: the selected days (or the active day), with a selected time slot range.</summary>
    public class UltraDayView : ScheduleViewBase
    {
        private readonly VisibleDaysCollection visibleDays = new VisibleDaysCollection();
        public event CancelableAppointmentEventHandler BeforeAppointmentEdited;
        public event BeforeAppointmentsDeletedEventHandler BeforeAppointmentsDeleted;
        public event BeforeAppointmentToolTipDisplayedEventHandler BeforeAppointmentToolTipDisplayed;
        public event EventHandler AfterTimeSlotSelectionChanged;

        public UltraDayView() { MouseDown += OnViewMouseDown; }

        public AppearanceBase NonWorkingHourTimeSlotAppearance { get; set; }
        public AppearanceBase WorkingHourTimeSlotAppearance { get; set; }
        public int TimeSlotInterval { get; set; } = 30;
        public VisibleDaysCollection VisibleDays { get { GetDates(); return visibleDays; } }
        public TimeSlotRange SelectedTimeSlotRange { get; private set; }

        protected override DateTime[] GetDates()
        {
            ArrayList dates = new ArrayList();
            if (CalendarInfo != null)
            {
                foreach (DateRange r in CalendarInfo.SelectedDateRanges)
                    for (DateTime d = r.StartDate; d <= r.EndDate; d = d.AddDays(1)) if (!dates.Contains(d)) dates.Add(d);
                if (dates.Count == 0) dates.Add(CalendarInfo.ActiveDay.Date);
                dates.Sort();
                ArrayList days = new ArrayList();
                foreach (DateTime d in dates) days.Add(CalendarInfo.GetDay(d, true));
                visibleDays.Set(days);
            }
            return (DateTime[])dates.ToArray(typeof(DateTime));
        }

        public VisibleDay GetVisibleDayFromPoint(int x, int y)
        {
            Day d = GetDayFromPoint(x, y);
            return d == null ? null : new VisibleDay(d);
        }

        /// <summary>The slot under the point: the appointment's times, else the active day's working start.</summary>
        public TimeSlot GetTimeSlotFromPoint(Point point)
        {
            if (CalendarInfo == null) return null;
            Appointment a = GetAppointmentFromPoint(point);
            if (a != null) return new TimeSlot(a.StartDateTime, a.EndDateTime);
            DateTime day = CalendarInfo.ActiveDay.Date;
            DateTime start = day + CalendarInfo.DaysOfWeek[day.DayOfWeek].WorkDayStartTime.TimeOfDay;
            return new TimeSlot(start, start.AddMinutes(TimeSlotInterval));
        }

        private void OnViewMouseDown(object sender, MouseEventArgs e)
        {
            TimeSlot slot = GetTimeSlotFromPoint(new Point(e.X, e.Y));
            if (slot == null) return;
            SelectedTimeSlotRange = new TimeSlotRange(slot.StartTime, slot.EndTime);
            var h = AfterTimeSlotSelectionChanged; if (h != null) h(this, EventArgs.Empty);
        }
    }

    /// <summary>The week view: the active day's week.</summary>
    public class UltraWeekView : ScheduleViewBase
    {
        protected override DateTime[] GetDates()
        {
            if (CalendarInfo == null) return new DateTime[0];
            DateTime first = CalendarInfo.ActiveDay.Week.FirstDate;
            DateTime[] d = new DateTime[7];
            for (int i = 0; i < 7; i++) d[i] = first.AddDays(i);
            return d;
        }
    }

    /// <summary>The month view: the active day's month.</summary>
    public class UltraMonthViewSingle : ScheduleViewBase
    {
        protected override DateTime[] GetDates()
        {
            if (CalendarInfo == null) return new DateTime[0];
            DateTime first = new DateTime(CalendarInfo.ActiveDay.Date.Year, CalendarInfo.ActiveDay.Date.Month, 1);
            DateTime[] d = new DateTime[DateTime.DaysInMonth(first.Year, first.Month)];
            for (int i = 0; i < d.Length; i++) d[i] = first.AddDays(i);
            return d;
        }
    }

    /// <summary>The month calendar: a MonthCalendar whose chosen date becomes the active day.</summary>
    public class UltraMonthViewMulti : Control
    {
        private readonly MonthCalendar calendar;
        private UltraCalendarInfo calendarInfo;
        public UltraMonthViewMulti()
        {
            calendar = new MonthCalendar { Dock = DockStyle.Fill, MaxSelectionCount = 42 };
            calendar.DateSelected += delegate(object s, DateRangeEventArgs e)
            {
                if (calendarInfo == null) return;
                calendarInfo.ActiveDay = calendarInfo.GetDay(e.Start, true);
                calendarInfo.SelectedDateRanges.Clear();
                calendarInfo.SelectedDateRanges.Add(e.Start, e.End);
            };
            calendar.MouseUp += delegate(object s, MouseEventArgs e) { OnMouseUp(e); };
            Controls.Add(calendar);
        }
        public UltraCalendarInfo CalendarInfo { get { return calendarInfo; } set { calendarInfo = value; } }
        public UltraCalendarLook CalendarLook { get; set; }
        public Size MonthDimensions { get { return calendar.CalendarDimensions; } set { calendar.CalendarDimensions = value; } }
    }
}

namespace Infragistics.Win.UltraWinSchedule.DayView
{
    /// <summary>The all-day area cell of a day in the day view.</summary>
    public class AllDayEventAreaDayUIElement : UIElement
    {
        public AllDayEventAreaDayUIElement(UIElement parent) : base(parent) { }
    }
}
