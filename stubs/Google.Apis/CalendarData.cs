// Stand-in for Google.Apis.Calendar.v3.Data: the calendar and event records the synchronizers read
// and write (times as RFC 3339 strings, as the service sends them).
using System.Collections.Generic;

namespace Google.Apis.Calendar.v3.Data
{
    public class EventDateTime
    {
        /// <summary>All-day events: the date alone, yyyy-MM-dd.</summary>
        public string Date { get; set; }
        /// <summary>Timed events: date and time with offset.</summary>
        public string DateTime { get; set; }
    }

    public class Event
    {
        public string Id { get; set; }
        public string Status { get; set; }
        public string Summary { get; set; }
        public string Description { get; set; }
        public string Location { get; set; }
        public EventDateTime Start { get; set; }
        public EventDateTime End { get; set; }
        public string RecurringEventId { get; set; }
        public string Updated { get; set; }
    }

    public class Events
    {
        public IList<Event> Items { get; set; }
        public string NextPageToken { get; set; }
    }

    public class CalendarListEntry
    {
        public string Id { get; set; }
        public string Summary { get; set; }
        public string AccessRole { get; set; }
    }

    public class CalendarList
    {
        public IList<CalendarListEntry> Items { get; set; }
    }
}
