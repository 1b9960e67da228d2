// Stand-in for DevExpress XtraScheduler exchange with Outlook. Outlook itself is not here: its calendar is a
// plain local store (an XML file per user under the application-data folder) that receives what the program
// exports and hands back what it holds, through the same synchronizer events the program handles.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Xml.Linq;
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
        public static string[] GetOutlookCalendarPaths() => OutlookCalendarStore.FolderNames();
    }

    /// <summary>The local calendar that stands in for Outlook's.</summary>
    public static class OutlookCalendarStore
    {
        public const string DefaultFolder = @"\\Personal Folders\Calendar";
        static string FilePath => Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "OutlookCalendarStandIn", "calendar.xml");

        public static string[] FolderNames()
        {
            var names = Load().Select(i => i.Folder).Distinct().ToList();
            if (!names.Contains(DefaultFolder)) names.Insert(0, DefaultFolder);
            return names.ToArray();
        }

        internal static List<OutlookAppointmentItem> Load()
        {
            if (!File.Exists(FilePath)) return new List<OutlookAppointmentItem>();
            return XElement.Load(FilePath).Elements("Item").Select(OutlookAppointmentItem.FromXml).ToList();
        }

        internal static void Save(List<OutlookAppointmentItem> items)
        {
            Directory.CreateDirectory(Path.GetDirectoryName(FilePath));
            new XElement("Calendar", items.Where(i => !i.Deleted).Select(i => i.ToXml())).Save(FilePath);
        }

        internal static string Folder(string name) => string.IsNullOrEmpty(name) ? DefaultFolder : name;
    }

    public class OutlookAppointmentItem : _AppointmentItem
    {
        internal string Folder = OutlookCalendarStore.DefaultFolder;
        internal bool Deleted, Saved;
        public string EntryID { get; internal set; } = "";
        public DateTime Start { get; set; }
        public DateTime End { get; set; }
        public string Subject { get; set; } = "";
        public string Body { get; set; } = "";
        public string Location { get; set; } = "";
        public bool AllDayEvent { get; set; }
        public bool IsRecurring { get; set; }
        public OlBusyStatus BusyStatus { get; set; } = OlBusyStatus.olBusy;
        public DateTime LastModificationTime { get; internal set; } = DateTime.Now;
        public void Save() { Saved = true; LastModificationTime = DateTime.Now; if (EntryID == "") EntryID = Guid.NewGuid().ToString("N").ToUpperInvariant(); }
        public void Delete() { Deleted = true; }

        internal XElement ToXml() => new XElement("Item",
            new XAttribute("Folder", Folder), new XAttribute("EntryID", EntryID), new XAttribute("Start", Start.ToString("o")), new XAttribute("End", End.ToString("o")),
            new XAttribute("AllDay", AllDayEvent), new XAttribute("Busy", (int)BusyStatus), new XAttribute("Modified", LastModificationTime.ToString("o")),
            new XElement("Subject", Subject), new XElement("Body", Body), new XElement("Location", Location));

        internal static OutlookAppointmentItem FromXml(XElement e) => new OutlookAppointmentItem
        {
            Folder = (string)e.Attribute("Folder"), EntryID = (string)e.Attribute("EntryID"),
            Start = DateTime.Parse((string)e.Attribute("Start"), CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind),
            End = DateTime.Parse((string)e.Attribute("End"), CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind),
            AllDayEvent = (bool)e.Attribute("AllDay"), BusyStatus = (OlBusyStatus)(int)e.Attribute("Busy"),
            LastModificationTime = DateTime.Parse((string)e.Attribute("Modified"), CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind),
            Subject = (string)e.Element("Subject") ?? "", Body = (string)e.Element("Body") ?? "", Location = (string)e.Element("Location") ?? ""
        };
    }

    /// <summary>Export synchronization: new appointments are created in the calendar, linked ones replaced, calendar items without a match offered for deletion.</summary>
    public class OutlookExportSynchronizer : AppointmentExportSynchronizer, ISupportCalendarFolders
    {
        public OutlookExportSynchronizer(SchedulerStorage storage) : base(storage) { }
        public string CalendarFolderName { get; set; } = "";

        public override void Synchronize()
        {
            var all = OutlookCalendarStore.Load();
            var folder = OutlookCalendarStore.Folder(CalendarFolderName);
            var items = all.Where(i => i.Folder == folder).ToList();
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
                    var created = new OutlookAppointmentItem { Folder = folder };
                    CopyTo(apt, created);
                    var e = new OutlookAppointmentSynchronizingEventArgs(apt, created, SynchronizeOperation.Create);
                    if (!RaiseSynchronizing(e)) continue;
                    created.Save();
                    all.Add(created);
                    SetForeignId(apt, created.EntryID);
                    RaiseSynchronized(apt);
                }
            }
            foreach (var item in items.Where(i => !matched.Contains(i)))
            {
                var e = new OutlookAppointmentSynchronizingEventArgs(null, item, SynchronizeOperation.Delete);
                if (RaiseSynchronizing(e)) item.Delete();
            }
            OutlookCalendarStore.Save(all);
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
        public override long SourceObjectCount => OutlookCalendarStore.Load().Count(i => i.Folder == OutlookCalendarStore.Folder(CalendarFolderName));
        public override void Import()
        {
            foreach (var item in OutlookCalendarStore.Load().Where(i => i.Folder == OutlookCalendarStore.Folder(CalendarFolderName)))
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
