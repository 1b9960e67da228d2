// Stand-in for Outlook's automation server ("Outlook.Application", which GenLib.cOutlook and the scheduler's
// Outlook exchange create late bound through CreateObject; Mono's CreateObject finds this class by its
// ProgId): the calendar is an iCalendar file under the user's application data (Outlook/Calendar.ics,
// its subfolders in Outlook/Calendar/*.ics) that any calendar program opens.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;

namespace Outlook
{
    [ComVisible(true)]
    [ProgId("Outlook.Application")]
    public class Application
    {
        /// <summary>Item type 1 is an appointment; it goes to the default calendar.</summary>
        public AppointmentItem CreateItem(int itemType)
        {
            // Outlook also creates other item kinds such as mail, contacts and tasks; this stub
            // throws for any type but 1.
            if (itemType != 1)
                throw new NotSupportedException("Only appointments (item type 1) are kept.");
            return new AppointmentItem(MAPIFolder.DefaultCalendar());
        }

        public NameSpace GetNamespace(string type)
        {
            // The type argument is ignored here, though Outlook accepts only "MAPI".
            return new NameSpace();
        }
    }

    public class NameSpace
    {
        /// <summary>
        /// Does nothing, and no profile or session is opened.
        /// </summary>
        public void Logon()
        {
        }

        /// <summary>Folder 9 is the calendar.</summary>
        public MAPIFolder GetDefaultFolder(int folderType)
        {
            if (folderType != 9)
                throw new NotSupportedException("Only the calendar (folder 9) is kept.");
            return MAPIFolder.DefaultCalendar();
        }
    }

    public class MAPIFolder
    {
        internal readonly string file;

        private MAPIFolder(string file)
        {
            this.file = file;
        }

        internal static MAPIFolder DefaultCalendar()
        {
            return new MAPIFolder(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Outlook", "Calendar.ics"));
        }

        public string Name
        {
            get { return Path.GetFileNameWithoutExtension(file); }
        }

        /// <summary>The calendar is "\\Personal Folders\Calendar", a subfolder that path, a backslash and its name.</summary>
        public string FolderPath
        {
            get
            {
                string dir = Path.GetDirectoryName(file);
                return Path.GetFileName(dir) == "Outlook" ? @"\\Personal Folders\" + Name : new MAPIFolder(dir + ".ics").FolderPath + @"\" + Name;
            }
        }

        public Items Items
        {
            // Each read builds a new list from the file, so unlike Outlook's live collection it
            // does not see items saved after it was taken.
            get { return new Items(this, ICalendarFile.Read(this)); }
        }

        public Folders Folders
        {
            get
            {
                string dir = Path.Combine(Path.GetDirectoryName(file), Name);
                var files = Directory.Exists(dir) ? Directory.GetFiles(dir, "*.ics").OrderBy(f => f).ToList() : new List<string>();
                return new Folders(files.Select(f => new MAPIFolder(f)).ToList());
            }
        }

        internal void Save(AppointmentItem item)
        {
            var items = ICalendarFile.Read(this);
            items.RemoveAll(i => i.Uid == item.Uid);
            items.Add(item);
            ICalendarFile.Write(file, items);
        }

        internal void Delete(AppointmentItem item)
        {
            var items = ICalendarFile.Read(this);
            items.RemoveAll(i => i.Uid == item.Uid);
            ICalendarFile.Write(file, items);
        }

        internal void Write(List<AppointmentItem> items)
        {
            ICalendarFile.Write(file, items);
        }
    }

    /// <summary>Subfolders, numbered from 1.</summary>
    public class Folders
    {
        private readonly List<MAPIFolder> folders;
        internal Folders(List<MAPIFolder> folders) { this.folders = folders; }
        public int Count { get { return folders.Count; } }
        public MAPIFolder this[int index] { get { return folders[index - 1]; } }
    }

    /// <summary>The appointments of a folder, numbered from 1.</summary>
    public class Items
    {
        private readonly MAPIFolder folder;
        private readonly List<AppointmentItem> items;

        internal Items(MAPIFolder folder, List<AppointmentItem> items)
        {
            this.folder = folder;
            this.items = items;
        }

        public int Count { get { return items.Count; } }
        public AppointmentItem this[int index] { get { return items[index - 1]; } }

        public AppointmentItem Add()
        {
            return new AppointmentItem(folder);
        }

        public void Remove(int index)
        {
            items.RemoveAt(index - 1);
            folder.Write(items);
        }
    }

    public class AppointmentItem
    {
        private readonly MAPIFolder folder;

        internal AppointmentItem(MAPIFolder folder)
        {
            this.folder = folder;
            // Outlook sets an item's EntryID only once the item is saved, but here the ID exists
            // from creation.
            Uid = Guid.NewGuid().ToString("N");
        }

        internal string Uid { get; set; }
        public string EntryID { get { return Uid; } }
        public DateTime LastModificationTime { get; internal set; }
        public bool IsRecurring { get { return Recurrence != null; } }
        public string Location { get; set; }
        public DateTime Start { get; set; }
        public DateTime End { get; set; }
        public bool AllDayEvent { get; set; }
        public bool ReminderSet { get; set; }
        public int BusyStatus { get; set; }
        public string Subject { get; set; }
        public string Body { get; set; }
        public string Mileage { get; set; }
        internal RecurrencePattern Recurrence { get; set; }

        public RecurrencePattern GetRecurrencePattern()
        {
            return Recurrence ?? (Recurrence = new RecurrencePattern());
        }

        public void Save()
        {
            LastModificationTime = DateTime.Now;
            folder.Save(this);
        }

        public void Delete()
        {
            folder.Delete(this);
        }
    }

    /// <summary>RecurrenceType 5 repeats yearly; 0 (the default) is daily, as Outlook numbers them.</summary>
    public class RecurrencePattern
    {
        public int RecurrenceType { get; set; }
    }
}
