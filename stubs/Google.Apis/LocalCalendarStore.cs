// Part of the Google Calendar stand-in: the calendars and their events kept in one XML file under
// the user's application data (GoogleCalendar/calendars.xml); a new store holds one calendar.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.Serialization;
using System.Xml;
using Google.Apis.Calendar.v3.Data;

namespace Google.Apis.Calendar.v3
{
    internal static class LocalCalendarStore
    {
        [DataContract(Name = "Calendar", Namespace = "")]
        public class StoredCalendar
        {
            [DataMember] public string Id { get; set; }
            [DataMember] public string Summary { get; set; }
            [DataMember] public string AccessRole { get; set; }
            [DataMember] public List<Event> Events { get; set; }
        }

        [DataContract(Name = "CalendarStore", Namespace = "")]
        public class StoreData
        {
            [DataMember] public List<StoredCalendar> Calendars { get; set; }
        }

        private static readonly object sync = new object();
        private static readonly DataContractSerializer serializer = new DataContractSerializer(typeof(StoreData));

        /// <summary>Read each time, so that the store follows the user's application data folder.</summary>
        private static string FilePath
        {
            get
            {
                return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "GoogleCalendar", "calendars.xml");
            }
        }

        /// <summary>The service's time stamp: UTC, to the millisecond.</summary>
        public static string Now()
        {
            return DateTime.UtcNow.ToString("yyyy-MM-dd'T'HH:mm:ss.fff'Z'");
        }

        public static StoredCalendar Calendar(StoreData data, string calendarId)
        {
            // The id must match a stored calendar exactly. The keyword "primary", which the
            // service accepts for the user's main calendar, gives a 404 in this stub.
            var calendar = data.Calendars.FirstOrDefault(c => c.Id == calendarId);
            if (calendar == null)
                throw new GoogleApiRequestException("Calendar " + calendarId + " not found.", "(404) Not Found");
            return calendar;
        }

        public static T Read<T>(Func<StoreData, T> query)
        {
            lock (sync)
                return query(Load());
        }

        public static T Write<T>(Func<StoreData, T> change)
        {
            lock (sync)
            {
                var data = Load();
                var result = change(data);
                Save(data);
                return result;
            }
        }

        private static StoreData Load()
        {
            string path = FilePath;
            if (!File.Exists(path))
            {
                var fresh = new StoreData { Calendars = new List<StoredCalendar>() };
                fresh.Calendars.Add(new StoredCalendar { Id = "local-calendar", Summary = "Calendar", AccessRole = "owner", Events = new List<Event>() });
                Save(fresh);
                return fresh;
            }
            using (var stream = File.OpenRead(path))
                return (StoreData)serializer.ReadObject(stream);
        }

        private static void Save(StoreData data)
        {
            string path = FilePath;
            Directory.CreateDirectory(Path.GetDirectoryName(path));
            string temp = path + ".tmp";
            using (var writer = XmlWriter.Create(temp, new XmlWriterSettings { Indent = true }))
                serializer.WriteObject(writer, data);
            if (File.Exists(path))
                File.Delete(path);
            File.Move(temp, path);
        }
    }
}
