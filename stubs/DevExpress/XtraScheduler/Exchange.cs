// Stand-in for DevExpress XtraScheduler exchange with Outlook: Outlook's calendar is reached late bound through
// its automation server ("Outlook.Application"; here the Outlook stand-in beside the program), which receives
// what the program exports and hands back what it holds, through the same synchronizer events the program handles.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using DevExpress.XtraScheduler.Outlook.Interop;

namespace DevExpress.XtraScheduler.Exchange
{
    public class AppointmentSynchronizingEventArgs : CancelEventArgs
    {
        public AppointmentSynchronizingEventArgs(Appointment apt, SynchronizeOperation operation) { Appointment = apt; Operation = operation; }
        public Appointment Appointment { get; }
        public SynchronizeOperation Operation { get; set; }
    }
    public delegate void AppointmentSynchronizingEventHandler(object sender, AppointmentSynchronizingEventArgs e);

    public class AppointmentSynchronizedEventArgs : EventArgs
    {
        public AppointmentSynchronizedEventArgs(Appointment apt) { Appointment = apt; }
        public Appointment Appointment { get; }
    }
    public delegate void AppointmentSynchronizedEventHandler(object sender, AppointmentSynchronizedEventArgs e);

    public abstract class AppointmentExchanger
    {
        protected AppointmentExchanger(SchedulerStorage storage) { Storage = storage; }
        public SchedulerStorage Storage { get; }
        public abstract long SourceObjectCount { get; }
    }

    public abstract class AppointmentImporter : AppointmentExchanger
    {
        protected AppointmentImporter(SchedulerStorage storage) : base(storage) { }
        public abstract void Import();
    }

    public abstract class AppointmentSynchronizer : AppointmentExchanger
    {
        protected AppointmentSynchronizer(SchedulerStorage storage) : base(storage) { }
        public string ForeignIdFieldName { get; set; } = "";
        public event AppointmentSynchronizingEventHandler AppointmentSynchronizing;
        public event AppointmentSynchronizedEventHandler AppointmentSynchronized;
        protected bool RaiseSynchronizing(AppointmentSynchronizingEventArgs e) { AppointmentSynchronizing?.Invoke(this, e); return !e.Cancel; }
        protected void RaiseSynchronized(Appointment a) => AppointmentSynchronized?.Invoke(this, new AppointmentSynchronizedEventArgs(a));
        public abstract void Synchronize();

        /// <summary>The foreign id of an appointment: a custom field of that name, or of a mapping onto that member.</summary>
        protected string GetForeignId(Appointment a)
        {
            var v = a.CustomFields[ForeignIdFieldName];
            if (v == null) { var m = Storage.Appointments.CustomFieldMappings.FirstOrDefault(x => x.Member == ForeignIdFieldName); if (m != null) v = a.CustomFields[m.Name]; }
            if (v == null && a.GetRow(Storage) != null) v = a.GetValue(Storage, ForeignIdFieldName);
            return v == null || v is DBNull ? "" : Convert.ToString(v);
        }
        protected void SetForeignId(Appointment a, string id)
        {
            var m = Storage.Appointments.CustomFieldMappings.FirstOrDefault(x => x.Member == ForeignIdFieldName || x.Name == ForeignIdFieldName);
            if (m != null) a.CustomFields[m.Name] = id;
            else a.SetValue(Storage, ForeignIdFieldName, id);
        }
    }

    public abstract class AppointmentExportSynchronizer : AppointmentSynchronizer
    {
        protected AppointmentExportSynchronizer(SchedulerStorage storage) : base(storage) { }
        public override long SourceObjectCount => Storage.Appointments.Count;
    }
}

namespace DevExpress.XtraScheduler.Outlook
{
    using DevExpress.XtraScheduler.Exchange;

    public interface ISupportCalendarFolders
    {
        string CalendarFolderName { get; set; }
    }

    public class OutlookAppointmentSynchronizingEventArgs : AppointmentSynchronizingEventArgs
    {
        public OutlookAppointmentSynchronizingEventArgs(Appointment apt, _AppointmentItem outlookApt, SynchronizeOperation operation) : base(apt, operation) { OutlookAppointment = outlookApt; }
        public _AppointmentItem OutlookAppointment { get; }
    }

    public static class OutlookExchangeHelper
    {
        public static string[] GetOutlookCalendarPaths() => OutlookCalendarStore.Folders().Select(f => (string)Late.Get(f, "FolderPath")).ToArray();
    }

    /// <summary>Late-bound calls on Outlook's objects, through reflection.</summary>
    internal static class Late
    {
        internal static object Get(object o, string name, params object[] index) => o.GetType().GetProperty(name).GetValue(o, index.Length == 0 ? null : index);
        internal static void Set(object o, string name, object value) => o.GetType().GetProperty(name).SetValue(o, value);
        internal static object Call(object o, string name, params object[] args) => o.GetType().GetMethod(name).Invoke(o, args);
    }

    /// <summary>Outlook's calendar, reached late bound through its automation server ("Outlook.Application"), as the real library reaches it.</summary>
    internal static class OutlookCalendarStore
    {
        static readonly object sync = new object();
        static object app;

        /// <summary>One Outlook for the process, created on first use, as Outlook runs once per user.</summary>
        static object App()
        {
            lock (sync)
                return app ?? (app = Microsoft.VisualBasic.Interaction.CreateObject("Outlook.Application", ""));
        }

        /// <summary>The default calendar folder and its subfolders, depth first.</summary>
        internal static List<object> Folders()
        {
            var folders = new List<object>();
            AddWithSubfolders(folders, Late.Call(Late.Call(App(), "GetNamespace", "MAPI"), "GetDefaultFolder", 9));
            return folders;
        }

        static void AddWithSubfolders(List<object> folders, object folder)
        {
            folders.Add(folder);
            var subfolders = Late.Get(folder, "Folders");
            for (int i = 1; i <= (int)Late.Get(subfolders, "Count"); i++) AddWithSubfolders(folders, Late.Get(subfolders, "Item", i));
        }

        /// <summary>The folder of that path; an empty name is the default calendar.</summary>
        internal static object Folder(string name)
        {
            var folders = Folders();
            return string.IsNullOrEmpty(name) ? folders[0] : folders.First(f => (string)Late.Get(f, "FolderPath") == name);
        }

        internal static List<OutlookAppointmentItem> Items(object folder)
        {
            var all = Late.Get(folder, "Items");
            return Enumerable.Range(1, (int)Late.Get(all, "Count")).Select(i => new OutlookAppointmentItem(Late.Get(all, "Item", i))).ToList();
        }

        internal static OutlookAppointmentItem Add(object folder) => new OutlookAppointmentItem(Late.Call(Late.Get(folder, "Items"), "Add"));
    }

    /// <summary>One of Outlook's appointment items.</summary>
    public class OutlookAppointmentItem : _AppointmentItem
    {
        readonly object item;
        internal OutlookAppointmentItem(object item) { this.item = item; }
        public string EntryID => (string)Late.Get(item, "EntryID");
        public DateTime Start { get => (DateTime)Late.Get(item, "Start"); set => Late.Set(item, "Start", value); }
        public DateTime End { get => (DateTime)Late.Get(item, "End"); set => Late.Set(item, "End", value); }
        public string Subject { get => (string)Late.Get(item, "Subject") ?? ""; set => Late.Set(item, "Subject", value); }
        public string Body { get => (string)Late.Get(item, "Body") ?? ""; set => Late.Set(item, "Body", value); }
        public string Location { get => (string)Late.Get(item, "Location") ?? ""; set => Late.Set(item, "Location", value); }
        public bool AllDayEvent { get => (bool)Late.Get(item, "AllDayEvent"); set => Late.Set(item, "AllDayEvent", value); }
        public bool IsRecurring => (bool)Late.Get(item, "IsRecurring");
        public OlBusyStatus BusyStatus { get => (OlBusyStatus)(int)Late.Get(item, "BusyStatus"); set => Late.Set(item, "BusyStatus", (int)value); }
        public DateTime LastModificationTime => (DateTime)Late.Get(item, "LastModificationTime");
        public void Save() => Late.Call(item, "Save");
        public void Delete() => Late.Call(item, "Delete");
    }

    /// <summary>Export synchronization: new appointments are created in the calendar, linked ones replaced, calendar items without a match offered for deletion.</summary>
    public class OutlookExportSynchronizer : AppointmentExportSynchronizer, ISupportCalendarFolders
    {
        public OutlookExportSynchronizer(SchedulerStorage storage) : base(storage) { }
        public string CalendarFolderName { get; set; } = "";

        public override void Synchronize()
        {
            var folder = OutlookCalendarStore.Folder(CalendarFolderName);
            List<OutlookAppointmentItem> items = OutlookCalendarStore.Items(folder);
            var matched = new HashSet<OutlookAppointmentItem>();
            foreach (var apt in Storage.Appointments.Items.ToList())
            {
                var id = GetForeignId(apt);
                var item = id == "" ? null : items.FirstOrDefault(i => i.EntryID == id);
                if (item != null)
                {
                    matched.Add(item);
                    var e = new OutlookAppointmentSynchronizingEventArgs(apt, item, SynchronizeOperation.Replace);
                    if (RaiseSynchronizing(e)) { CopyTo(apt, item); item.Save(); RaiseSynchronized(apt); }
                }
                else
                {
                    var created = OutlookCalendarStore.Add(folder);
                    CopyTo(apt, created);
                    var e = new OutlookAppointmentSynchronizingEventArgs(apt, created, SynchronizeOperation.Create);
                    if (!RaiseSynchronizing(e)) continue;
                    created.Save();
                    SetForeignId(apt, created.EntryID);
                    RaiseSynchronized(apt);
                }
            }
            foreach (var item in items.Where(i => !matched.Contains(i)))
            {
                var e = new OutlookAppointmentSynchronizingEventArgs(null, item, SynchronizeOperation.Delete);
                if (RaiseSynchronizing(e)) item.Delete();
            }
        }

        static void CopyTo(Appointment a, OutlookAppointmentItem i)
        {
            i.Start = a.Start; i.End = a.End; i.Subject = a.Subject; i.Body = a.Description; i.AllDayEvent = a.AllDay;
            if (!string.IsNullOrEmpty(a.Location)) i.Location = a.Location;
        }
    }

    public class OutlookImporter : AppointmentImporter, ISupportCalendarFolders
    {
        public OutlookImporter(SchedulerStorage storage) : base(storage) { }
        public string CalendarFolderName { get; set; } = "";
        public override long SourceObjectCount => OutlookCalendarStore.Items(OutlookCalendarStore.Folder(CalendarFolderName)).Count;
        /// <summary>
        /// Adds each Outlook item straight to the storage and raises no per-appointment events in
        /// this stub, unlike DevExpress, whose importer raises AppointmentImporting, where an item
        /// can be cancelled, and AppointmentImported.
        /// </summary>
        public override void Import()
        {
            foreach (OutlookAppointmentItem item in OutlookCalendarStore.Items(OutlookCalendarStore.Folder(CalendarFolderName)))
            {
                var a = new Appointment();
                a.Start = item.Start; a.End = item.End; a.Subject = item.Subject; a.Description = item.Body; a.Location = item.Location; a.AllDay = item.AllDayEvent;
                Storage.Appointments.Add(a);
            }
        }
    }
}

namespace DevExpress.XtraScheduler.Outlook.Interop
{
    public enum OlBusyStatus { olFree = 0, olTentative = 1, olBusy = 2, olOutOfOffice = 3 }

    public interface _AppointmentItem
    {
        string EntryID { get; }
        DateTime Start { get; set; }
        DateTime End { get; set; }
        string Subject { get; set; }
        string Body { get; set; }
        string Location { get; set; }
        bool AllDayEvent { get; set; }
        bool IsRecurring { get; }
        OlBusyStatus BusyStatus { get; set; }
        DateTime LastModificationTime { get; }
        void Save();
        void Delete();
    }
}
