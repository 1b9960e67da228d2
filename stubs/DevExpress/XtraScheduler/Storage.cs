// Stand-in for DevExpress XtraScheduler: the scheduler storage. Appointments and resources are read from the
// rows of their bound DataSource through the field mappings (and custom field mappings); appointments created,
// changed or deleted are written back to those rows and raise the storage events.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Xml.Linq;
using DevExpress.XtraScheduler.Exchange;

namespace DevExpress.XtraScheduler
{
    /// <summary>
    /// Keeps appointments and resources in memory and fills them from the bound list on first
    /// access, again after an outside row change, and again after a FetchAppointments handler runs.
    /// Each appointment edit is written back to its row at once. The storage sets a writing flag
    /// during those writes so that the list's own change events do not trigger a reload.
    /// </summary>
    public enum AppointmentType { Normal, Pattern, Occurrence, ChangedOccurrence, DeletedOccurrence }
    public enum SynchronizeOperation { Create, Replace, Delete }
    public enum AppointmentStatusType { Free, Tentative, Busy, OutOfOffice, Custom }

    /// <summary>The resource ids an appointment belongs to.</summary>
    public class ResourceIdCollection : List<object>
    {
        public ResourceIdCollection() { }
        public ResourceIdCollection(IEnumerable<object> ids) : base(ids) { }
    }

    public class CustomFieldCollection
    {
        readonly Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        internal event Action<string> Changed;
        public object this[string name]
        {
            get => values.TryGetValue(name, out var v) ? v : null;
            set { values[name] = value; Changed?.Invoke(name); }
        }
        public int Count => values.Count;
        internal IEnumerable<string> Names => values.Keys;
        internal void SetSilently(string name, object value) => values[name] = value;
        internal void CopyFrom(CustomFieldCollection other) { values.Clear(); foreach (var kv in other.values) values[kv.Key] = kv.Value; }
    }

    public class AppointmentCustomFieldMapping
    {
        public AppointmentCustomFieldMapping() { }
        public AppointmentCustomFieldMapping(string name, string member) { Name = name; Member = member; }
        public AppointmentCustomFieldMapping(string name, string member, FieldValueType valueType) : this(name, member) { ValueType = valueType; }
        public string Name { get; set; }
        public string Member { get; set; }
        public FieldValueType ValueType { get; set; }
    }
    public class ResourceCustomFieldMapping : AppointmentCustomFieldMapping
    {
        public ResourceCustomFieldMapping() { }
        public ResourceCustomFieldMapping(string name, string member) : base(name, member) { }
        public ResourceCustomFieldMapping(string name, string member, FieldValueType valueType) : base(name, member, valueType) { }
    }
    public enum FieldValueType { Object, Integer, String, DateTime, Boolean, Decimal }

    public class CustomFieldMappingCollection : List<AppointmentCustomFieldMapping>
    {
        public AppointmentCustomFieldMapping this[string name] => this.FirstOrDefault(m => string.Equals(m.Name, name, StringComparison.OrdinalIgnoreCase));
    }

    public class AppointmentMappingInfo
    {
        public string AppointmentId { get; set; } = "";
        public string Start { get; set; } = "";
        public string End { get; set; } = "";
        public string Subject { get; set; } = "";
        public string Description { get; set; } = "";
        public string Location { get; set; } = "";
        public string AllDay { get; set; } = "";
        public string Label { get; set; } = "";
        public string Status { get; set; } = "";
        public string ResourceId { get; set; } = "";
        public string Type { get; set; } = "";
        public string RecurrenceInfo { get; set; } = "";
        public string ReminderInfo { get; set; } = "";
    }

    public class ResourceMappingInfo
    {
        public string Id { get; set; } = "";
        public string Caption { get; set; } = "";
        public string Color { get; set; } = "";
        public string Image { get; set; } = "";
    }

    public class Appointment
    {
        DateTime start, end;
        internal SchedulerStorage storage;
        internal object row;
        internal bool suspendWrite;

        public Appointment() : this(AppointmentType.Normal) { }
        public Appointment(AppointmentType type) { Type = type; start = DateTime.Today.AddHours(9); end = start.AddMinutes(30); CustomFields.Changed += n => Changed(); }
        public Appointment(DateTime start, DateTime end) : this() { this.start = start; this.end = end; }
        public Appointment(DateTime start, DateTime end, string subject) : this(start, end) { Subject = subject; }

        public object Id { get; internal set; }
        public AppointmentType Type { get; set; }
        public DateTime Start { get => start; set { var d = end - start; start = value; end = value + d; Changed(); } }
        public DateTime End { get => end; set { end = value < start ? start : value; Changed(); } }
        public TimeSpan Duration { get => end - start; set { end = start + value; Changed(); } }
        string subject = "", description = "", location = "";
        bool allDay; int labelId, statusId; object resourceId = EmptyResourceId;
        public static readonly object EmptyResourceId = DBNull.Value;
        public string Subject { get => subject; set { subject = value ?? ""; Changed(); } }
        public string Description { get => description; set { description = value ?? ""; Changed(); } }
        public string Location { get => location; set { location = value ?? ""; Changed(); } }
        public bool AllDay { get => allDay; set { allDay = value; Changed(); } }
        public int LabelId { get => labelId; set { labelId = value; Changed(); } }
        public int StatusId { get => statusId; set { statusId = value; Changed(); } }
        public object ResourceId
        {
            get => ResourceIds.Count > 0 ? ResourceIds[0] : resourceId;
            set { ResourceIds.Clear(); if (value != null && !(value is DBNull)) ResourceIds.Add(value); resourceId = value; Changed(); }
        }
        public ResourceIdCollection ResourceIds { get; } = new ResourceIdCollection();
        public CustomFieldCollection CustomFields { get; } = new CustomFieldCollection();
        public bool IsRecurring => Type != AppointmentType.Normal;

        /// <summary>The data row (or object) this appointment was read from.</summary>
        public object GetRow(ISchedulerStorageBase storage) => row;
        public object GetValue(ISchedulerStorageBase storage, string member) => row == null ? null : SchedulerStorage.GetMember(row, member);
        public void SetValue(ISchedulerStorageBase storage, string member, object value) { if (row != null) SchedulerStorage.SetMember(row, member, value); }

        public void BeginUpdate() => suspendWrite = true;
        public void EndUpdate() { suspendWrite = false; Changed(); }
        public void CancelUpdate() => suspendWrite = false;
        public void Delete() => storage?.Appointments.Remove(this);

        internal void Changed() { if (!suspendWrite) storage?.OnAppointmentChanged(this); }

        public Appointment Copy()
        {
            var a = new Appointment(Type) { suspendWrite = true };
            a.Assign(this);
            a.suspendWrite = false;
            return a;
        }

        internal void Assign(Appointment src)
        {
            start = src.start; end = src.end; subject = src.subject; description = src.description; location = src.location;
            allDay = src.allDay; labelId = src.labelId; statusId = src.statusId; resourceId = src.resourceId;
            ResourceIds.Clear(); ResourceIds.AddRange(src.ResourceIds);
            CustomFields.CopyFrom(src.CustomFields);
        }

        internal bool SameAs(Appointment o) =>
            start == o.start && end == o.end && subject == o.subject && description == o.description && location == o.location && allDay == o.allDay
            && labelId == o.labelId && statusId == o.statusId && ResourceIds.SequenceEqual(o.ResourceIds);
    }

    public class AppointmentLabel
    {
        public AppointmentLabel() { }
        public AppointmentLabel(Color color, string displayName) : this(color, displayName, displayName) { }
        public AppointmentLabel(Color color, string displayName, string menuCaption) { Color = color; DisplayName = displayName; MenuCaption = menuCaption; }
        public Color Color { get; set; } = Color.White;
        public string DisplayName { get; set; } = "";
        public string MenuCaption { get; set; } = "";
    }

    public class AppointmentLabelCollection : List<AppointmentLabel>
    {
        public new int Add(AppointmentLabel l) { base.Add(l); return Count - 1; }
        public int Add(Color color, string displayName) => Add(new AppointmentLabel(color, displayName));
        public int Add(Color color, string displayName, string menuCaption) => Add(new AppointmentLabel(color, displayName, menuCaption));
        public AppointmentLabel GetById(int id) => id >= 0 && id < Count ? this[id] : null;
    }

    public class AppointmentStatus
    {
        public AppointmentStatus() { }
        public AppointmentStatus(AppointmentStatusType type, Color color, string displayName) : this(type, color, displayName, displayName) { }
        public AppointmentStatus(AppointmentStatusType type, Color color, string displayName, string menuCaption) { Type = type; Color = color; DisplayName = displayName; MenuCaption = menuCaption; }
        public AppointmentStatusType Type { get; set; }
        public Color Color { get; set; } = Color.White;
        public string DisplayName { get; set; } = "";
        public string MenuCaption { get; set; } = "";
    }

    public class AppointmentStatusCollection : List<AppointmentStatus>
    {
        public AppointmentStatusCollection()
        {
            base.Add(new AppointmentStatus(AppointmentStatusType.Free, Color.White, "Free"));
            base.Add(new AppointmentStatus(AppointmentStatusType.Tentative, Color.LightBlue, "Tentative"));
            base.Add(new AppointmentStatus(AppointmentStatusType.Busy, Color.Blue, "Busy"));
            base.Add(new AppointmentStatus(AppointmentStatusType.OutOfOffice, Color.Purple, "Out Of Office"));
        }
        public new int Add(AppointmentStatus s) { base.Add(s); return Count - 1; }
        public int Add(Color color, string displayName) => Add(new AppointmentStatus(AppointmentStatusType.Custom, color, displayName));
        public int Add(Color color, string displayName, string menuCaption) => Add(new AppointmentStatus(AppointmentStatusType.Custom, color, displayName, menuCaption));
        public AppointmentStatus GetById(int id) => id >= 0 && id < Count ? this[id] : null;
    }

    public class Resource
    {
        public Resource() { }
        public Resource(object id, string caption) { Id = id; Caption = caption; }
        public object Id { get; set; }
        public string Caption { get; set; } = "";
        public Color Color { get; set; } = Color.Empty;
        public Image Image { get; set; }
        public bool Visible { get; set; } = true;
        public CustomFieldCollection CustomFields { get; } = new CustomFieldCollection();
        internal object row;
        public object GetRow(ISchedulerStorageBase storage) => row;
    }

    public class ResourceCollection : List<Resource>
    {
        /// <summary>
        /// An id that matches no resource gives null in this stub, unlike DevExpress, which returns
        /// ResourceEmpty.Resource, so callers here must check for null.
        /// </summary>
        public Resource GetResourceById(object id) => this.FirstOrDefault(r => Equals(Convert.ToString(r.Id, CultureInfo.InvariantCulture), Convert.ToString(id, CultureInfo.InvariantCulture)));
    }

    public class AppointmentCollection : List<Appointment> { }

    public interface ISchedulerStorageBase { }

    /// <summary>Reads rows of a bound list into items and writes item changes back.</summary>
    public abstract class PersistentStorageBase
    {
        object dataSource; string dataMember = "";
        protected readonly SchedulerStorage owner;
        protected PersistentStorageBase(SchedulerStorage owner) { this.owner = owner; }
        IBindingList watched;
        public object DataSource { get => dataSource; set { dataSource = value; Watch(); } }
        public string DataMember { get => dataMember; set { dataMember = value ?? ""; Watch(); } }

        /// <summary>Rows changed, added or removed by others are read again.</summary>
        void Watch()
        {
            if (watched != null) watched.ListChanged -= ListChanged;
            watched = List as IBindingList;
            if (watched != null) watched.ListChanged += ListChanged;
            owner.ReloadLater();
        }
        void ListChanged(object sender, ListChangedEventArgs e) => owner.OnRowsChanged();
        public CustomFieldMappingCollection CustomFieldMappings { get; } = new CustomFieldMappingCollection();

        internal IList List
        {
            get
            {
                object src = dataSource;
                if (src is DataSet ds) return (string.IsNullOrEmpty(dataMember) ? (ds.Tables.Count > 0 ? ds.Tables[0] : null) : ds.Tables[dataMember])?.DefaultView;
                if (src is DataTable dt) return dt.DefaultView;
                if (src is IListSource ls) return ls.GetList();
                return src as IList;
            }
        }
    }

    public class AppointmentStorage : PersistentStorageBase
    {
        internal readonly AppointmentCollection items = new AppointmentCollection();
        internal AppointmentStorage(SchedulerStorage owner) : base(owner) { }
        public AppointmentMappingInfo Mappings { get; } = new AppointmentMappingInfo();
        /// <summary>
        /// Labels starts empty in this stub, unlike DevExpress, which fills the collection with its
        /// default labels, so GetById gives null for any LabelId until labels are added.
        /// </summary>
        public AppointmentLabelCollection Labels { get; } = new AppointmentLabelCollection();
        public AppointmentStatusCollection Statuses { get; } = new AppointmentStatusCollection();
        public AppointmentCollection Items { get { owner.EnsureLoaded(); return items; } }
        public int Count => Items.Count;
        public Appointment this[int index] => Items[index];
        public Appointment CreateAppointment(AppointmentType type) => new Appointment(type);
        public Appointment CreateAppointment(AppointmentType type, DateTime start, DateTime end) => new Appointment(type) { Start = start, End = end };
        public Appointment CreateAppointment(AppointmentType type, DateTime start, DateTime end, string subject) => new Appointment(type) { Start = start, End = end, Subject = subject };
        public int Add(Appointment apt) => owner.InsertAppointment(apt) ? Items.Count - 1 : -1;
        public void AddRange(Appointment[] apts) { foreach (var a in apts) Add(a); }
        public void Remove(Appointment apt) => owner.DeleteAppointment(apt);
        public bool Contains(Appointment apt) => Items.Contains(apt);
    }

    public class ResourceStorage : PersistentStorageBase
    {
        internal readonly ResourceCollection items = new ResourceCollection();
        internal ResourceStorage(SchedulerStorage owner) : base(owner) { }
        public ResourceMappingInfo Mappings { get; } = new ResourceMappingInfo();
        public ResourceCollection Items { get { owner.EnsureLoaded(); return items; } }
        public int Count => Items.Count;
        public Resource this[int index] => Items[index];
        public Resource GetResourceById(object id) => Items.GetResourceById(id);
        public int Add(Resource r) { Items.Add(r); owner.RaiseChanged(); return Items.Count - 1; }
    }

    public delegate void PersistentObjectsEventHandler(object sender, PersistentObjectsEventArgs e);
    public class PersistentObjectsEventArgs : EventArgs
    {
        public PersistentObjectsEventArgs(IList objects) { Objects = objects; }
        public IList Objects { get; }
    }
    public delegate void PersistentObjectCancelEventHandler(object sender, PersistentObjectCancelEventArgs e);
    public class PersistentObjectCancelEventArgs : CancelEventArgs
    {
        public PersistentObjectCancelEventArgs(object obj) { Object = obj; }
        public object Object { get; }
    }
    public delegate void FetchAppointmentsEventHandler(object sender, FetchAppointmentsEventArgs e);
    public class FetchAppointmentsEventArgs : EventArgs
    {
        public FetchAppointmentsEventArgs(TimeInterval interval) { Interval = interval; }
        public TimeInterval Interval { get; }
    }

    public class TimeInterval
    {
        public TimeInterval(DateTime start, DateTime end) { Start = start; End = end; }
        public TimeInterval(DateTime start, TimeSpan duration) : this(start, start + duration) { }
        public DateTime Start { get; set; }
        public DateTime End { get; set; }
        public TimeSpan Duration => End - Start;
        public bool Contains(DateTime d) => d >= Start && d < End;
    }

    public class SchedulerStorage : Component, ISchedulerStorageBase, ISupportInitialize
    {
        bool loaded, loading, writing;
        int updateLevel;

        public SchedulerStorage() { Appointments = new AppointmentStorage(this); Resources = new ResourceStorage(this); }
        public SchedulerStorage(IContainer container) : this() { container?.Add(this); }

        public AppointmentStorage Appointments { get; }
        public ResourceStorage Resources { get; }

        public event PersistentObjectsEventHandler AppointmentsInserted, AppointmentsChanged, AppointmentsDeleted;
        public event PersistentObjectCancelEventHandler AppointmentInserting, AppointmentChanging, AppointmentDeleting;
        public event FetchAppointmentsEventHandler FetchAppointments;
        public event EventHandler AppointmentCollectionLoaded, ResourceCollectionLoaded;
        /// <summary>Raised whenever anything shown changes, so the controls repaint.</summary>
        internal event EventHandler StorageChanged;

        public void BeginInit() => updateLevel++;
        public void EndInit() { updateLevel--; ReloadLater(); }
        public void BeginUpdate() => updateLevel++;
        public void EndUpdate() { if (--updateLevel <= 0) { updateLevel = 0; RaiseChanged(); } }
        public void RefreshData() { loaded = false; EnsureLoaded(); RaiseChanged(); }

        internal void ReloadLater() { loaded = false; RaiseChanged(); }
        internal void OnRowsChanged() { if (!writing && !loading) ReloadLater(); }
        internal void RaiseChanged() { if (updateLevel == 0) StorageChanged?.Invoke(this, EventArgs.Empty); }

        /// <summary>Lets the code load the rows for a time range (FetchAppointments), then rereads them.</summary>
        internal void Fetch(TimeInterval interval)
        {
            var h = FetchAppointments;
            if (h == null) return;
            var e = new FetchAppointmentsEventArgs(interval);
            h(this, e);
            loaded = false;
        }

        internal void EnsureLoaded()
        {
            if (loaded || loading || writing) return;
            loading = true;
            try
            {
                Resources.items.Clear();
                var rl = Resources.List;
                if (rl != null)
                    foreach (var row in rl)
                    {
                        var m = Resources.Mappings;
                        var r = new Resource { row = row, Id = Get(row, m.Id), Caption = Convert.ToString(Get(row, m.Caption)) ?? "" };
                        var c = Get(row, m.Color);
                        if (c is int argb) r.Color = Color.FromArgb(argb);
                        else if (c is Color col) r.Color = col;
                        if (Get(row, m.Image) is byte[] img && img.Length > 0) try { r.Image = Image.FromStream(new System.IO.MemoryStream(img)); } catch (ArgumentException) { }
                        foreach (var cm in Resources.CustomFieldMappings) r.CustomFields.SetSilently(cm.Name, Get(row, cm.Member));
                        Resources.items.Add(r);
                    }
                Appointments.items.Clear();
                var al = Appointments.List;
                if (al != null) foreach (var row in al) Appointments.items.Add(Read(row));
                loaded = true;
            }
            finally { loading = false; }
            AppointmentCollectionLoaded?.Invoke(this, EventArgs.Empty);
            ResourceCollectionLoaded?.Invoke(this, EventArgs.Empty);
        }

        Appointment Read(object row)
        {
            var m = Appointments.Mappings;
            var a = new Appointment { suspendWrite = true, row = row, storage = this };
            a.Id = string.IsNullOrEmpty(m.AppointmentId) ? row : Get(row, m.AppointmentId);
            var s = Get(row, m.Start); var e = Get(row, m.End);
            if (s is DateTime ds) a.Start = ds;
            if (e is DateTime de) a.End = de;
            a.Subject = Convert.ToString(Get(row, m.Subject)) ?? "";
            a.Description = Convert.ToString(Get(row, m.Description)) ?? "";
            a.Location = Convert.ToString(Get(row, m.Location)) ?? "";
            a.AllDay = ToBool(Get(row, m.AllDay));
            a.LabelId = ToInt(Get(row, m.Label));
            a.StatusId = ToInt(Get(row, m.Status));
            var t = Get(row, m.Type);
            if (t != null && !(t is DBNull)) a.Type = (AppointmentType)ToInt(t);
            var rid = Get(row, m.ResourceId);
            if (rid is string xml && xml.TrimStart().StartsWith("<"))
                a.ResourceIds.AddRange(Xml.AppointmentResourceIdCollectionXmlPersistenceHelper.ObjectFromXml(xml));
            else if (rid != null && !(rid is DBNull)) a.ResourceIds.Add(rid);
            foreach (var cm in Appointments.CustomFieldMappings) a.CustomFields.SetSilently(cm.Name, Get(row, cm.Member));
            a.suspendWrite = false;
            return a;
        }

        void Write(Appointment a)
        {
            var m = Appointments.Mappings; var row = a.row;
            writing = true;
            try
            {
                Set(row, m.Start, a.Start); Set(row, m.End, a.End);
                Set(row, m.Subject, a.Subject); Set(row, m.Description, a.Description); Set(row, m.Location, a.Location);
                Set(row, m.AllDay, a.AllDay); Set(row, m.Label, a.LabelId); Set(row, m.Status, a.StatusId);
                if (!string.IsNullOrEmpty(m.Type)) Set(row, m.Type, (int)a.Type);
                if (!string.IsNullOrEmpty(m.ResourceId))
                {
                    var t = MemberType(row, m.ResourceId);
                    if (t == typeof(string) || Get(row, m.ResourceId) is string)
                        Set(row, m.ResourceId, a.ResourceIds.Count == 0 ? (object)DBNull.Value : new Xml.AppointmentResourceIdCollectionXmlPersistenceHelper(a.ResourceIds).ToXml());
                    else Set(row, m.ResourceId, a.ResourceIds.Count == 0 ? DBNull.Value : a.ResourceIds[0]);
                }
                foreach (var cm in Appointments.CustomFieldMappings)
                    if (a.CustomFields.Names.Contains(cm.Name, StringComparer.OrdinalIgnoreCase)) Set(row, cm.Member, a.CustomFields[cm.Name]);
                if (row is DataRowView rv) rv.EndEdit();
            }
            finally { writing = false; }
        }

        internal bool InsertAppointment(Appointment a)
        {
            EnsureLoaded();
            var ins = new PersistentObjectCancelEventArgs(a);
            AppointmentInserting?.Invoke(this, ins);
            if (ins.Cancel) return false;
            var list = Appointments.List;
            writing = true;
            try
            {
                var type = list?.GetType().GetInterfaces().Where(i => i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IList<>)).Select(i => i.GetGenericArguments()[0]).FirstOrDefault();
                if (list is IBindingList bl && bl.AllowNew) a.row = bl.AddNew();
                else if (list != null && !list.IsFixedSize && !list.IsReadOnly && type?.GetConstructor(Type.EmptyTypes) != null) { a.row = Activator.CreateInstance(type); list.Add(a.row); }
            }
            finally { writing = false; }
            a.storage = this;
            if (a.row != null) Write(a);
            if (a.row is DataRowView drv && !string.IsNullOrEmpty(Appointments.Mappings.AppointmentId)) a.Id = Get(drv, Appointments.Mappings.AppointmentId);
            Appointments.items.Add(a);
            AppointmentsInserted?.Invoke(this, new PersistentObjectsEventArgs(new[] { a }));
            RaiseChanged();
            return true;
        }

        internal void OnAppointmentChanged(Appointment a)
        {
            if (loading || a.row == null || !Appointments.items.Contains(a)) { RaiseChanged(); return; }
            var ch = new PersistentObjectCancelEventArgs(a);
            AppointmentChanging?.Invoke(this, ch);
            if (ch.Cancel) { a.suspendWrite = true; a.Assign(Read(a.row)); a.suspendWrite = false; RaiseChanged(); return; }
            Write(a);
            AppointmentsChanged?.Invoke(this, new PersistentObjectsEventArgs(new[] { a }));
            RaiseChanged();
        }

        internal void DeleteAppointment(Appointment a)
        {
            var del = new PersistentObjectCancelEventArgs(a);
            AppointmentDeleting?.Invoke(this, del);
            if (del.Cancel) return;
            writing = true;
            try
            {
                if (a.row is DataRowView rv) rv.Delete();
                else if (a.row != null) Appointments.List?.Remove(a.row);
            }
            finally { writing = false; }
            Appointments.items.Remove(a);
            AppointmentsDeleted?.Invoke(this, new PersistentObjectsEventArgs(new[] { a }));
            RaiseChanged();
        }

        // ---- Outlook exchange ----
        public AppointmentExportSynchronizer CreateOutlookExportSynchronizer() => new Outlook.OutlookExportSynchronizer(this);
        public AppointmentImporter CreateOutlookImporter() => new Outlook.OutlookImporter(this);

        // ---- row access ----
        internal static object Get(object row, string member) => string.IsNullOrEmpty(member) ? null : GetMember(row, member);
        static void Set(object row, string member, object value) { if (!string.IsNullOrEmpty(member)) SetMember(row, member, value); }

        internal static object GetMember(object row, string member)
        {
            if (row is DataRowView rv) return rv.Row.Table.Columns.Contains(member) ? rv[member] : null;
            if (row is DataRow dr) return dr.Table.Columns.Contains(member) ? dr[member] : null;
            return TypeDescriptor.GetProperties(row).Find(member, true)?.GetValue(row);
        }

        internal static void SetMember(object row, string member, object value)
        {
            var t = MemberType(row, member);
            if (t == null) return;
            object v = value;
            if (value == null || value is DBNull) v = row is DataRowView || row is DataRow ? DBNull.Value : null;
            else
            {
                var u = Nullable.GetUnderlyingType(t) ?? t;
                if (u != typeof(object) && !u.IsInstanceOfType(value))
                    try { v = Convert.ChangeType(value, u, CultureInfo.InvariantCulture); } catch (Exception ex) when (ex is InvalidCastException || ex is FormatException || ex is OverflowException) { return; }
            }
            if (row is DataRowView rv) { if (!Equals(rv[member], v)) rv[member] = v; }
            else if (row is DataRow dr) { if (!Equals(dr[member], v)) dr[member] = v; }
            else { var p = TypeDescriptor.GetProperties(row).Find(member, true); if (p != null && !p.IsReadOnly) p.SetValue(row, v); }
        }

        static Type MemberType(object row, string member)
        {
            if (row is DataRowView rv) return rv.Row.Table.Columns.Contains(member) ? rv.Row.Table.Columns[member].DataType : null;
            if (row is DataRow dr) return dr.Table.Columns.Contains(member) ? dr.Table.Columns[member].DataType : null;
            return row == null ? null : TypeDescriptor.GetProperties(row).Find(member, true)?.PropertyType;
        }

        static bool ToBool(object v) => v != null && !(v is DBNull) && (v is bool b ? b : Convert.ToInt32(v) != 0);
        static int ToInt(object v) => v == null || v is DBNull ? 0 : Convert.ToInt32(v);
    }
}

namespace DevExpress.XtraScheduler.Xml
{
    /// <summary>Writes a ResourceIdCollection as XML and reads it back (each id with its type).</summary>
    public class AppointmentResourceIdCollectionXmlPersistenceHelper
    {
        readonly ResourceIdCollection ids;
        public AppointmentResourceIdCollectionXmlPersistenceHelper(ResourceIdCollection ids) { this.ids = ids ?? new ResourceIdCollection(); }

        public string ToXml()
        {
            var root = new XElement("ResourceIds", ids.Select(id => new XElement("ResourceId",
                new XAttribute("Type", id?.GetType().FullName ?? "System.DBNull"),
                new XAttribute("Value", Convert.ToString(id, CultureInfo.InvariantCulture) ?? ""))));
            return root.ToString(SaveOptions.DisableFormatting);
        }

        public static ResourceIdCollection ObjectFromXml(string xml)
        {
            var result = new ResourceIdCollection();
            if (string.IsNullOrWhiteSpace(xml)) return result;
            foreach (var e in XElement.Parse(xml).Descendants().Where(x => x.Attribute("Value") != null))
            {
                var value = (string)e.Attribute("Value");
                var type = Type.GetType((string)e.Attribute("Type") ?? "System.String") ?? typeof(string);
                try { result.Add(type == typeof(DBNull) ? (object)DBNull.Value : Convert.ChangeType(value, type, CultureInfo.InvariantCulture)); }
                catch (FormatException) { result.Add(value); }
            }
            return result;
        }
    }
}
