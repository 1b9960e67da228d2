// Stand-in for Google.Apis.Calendar.v3.CalendarService: the calendar list and the events requests
// (list, get, insert, update, delete) served from the calendar store on this machine.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Xml;
using Google.Apis.Calendar.v3.Data;
using Google.Apis.Requests;
using Google.Apis.Services;
using Google.Apis.Util;

namespace Google.Apis.Calendar.v3
{
    public class CalendarService : BaseClientService
    {
        public enum Scopes
        {
            [StringValue("https://www.googleapis.com/auth/calendar")]
            Calendar
        }

        public CalendarService(Initializer initializer) : base(initializer)
        {
            CalendarList = new CalendarListResource(this);
            Events = new EventsResource(this);
        }

        public CalendarListResource CalendarList { get; private set; }
        public EventsResource Events { get; private set; }
    }

    public class CalendarListResource
    {
        private readonly CalendarService service;
        internal CalendarListResource(CalendarService service) { this.service = service; }

        public ListRequest List() { return new ListRequest(service); }

        public class ListRequest : ClientServiceRequest<CalendarList>
        {
            internal ListRequest(CalendarService service) : base(service) { }

            protected override CalendarList Execute()
            {
                return LocalCalendarStore.Read(data => new CalendarList
                {
                    Items = data.Calendars.Select(c => new CalendarListEntry { Id = c.Id, Summary = c.Summary, AccessRole = c.AccessRole }).ToList()
                });
            }
        }
    }

    public class EventsResource
    {
        public enum OrderBy { StartTime }

        private readonly CalendarService service;
        internal EventsResource(CalendarService service) { this.service = service; }

        public ListRequest List(string calendarId) { return new ListRequest(service, calendarId); }
        public GetRequest Get(string calendarId, string eventId) { return new GetRequest(service, calendarId, eventId); }
        public InsertRequest Insert(Event body, string calendarId) { return new InsertRequest(service, body, calendarId); }
        public UpdateRequest Update(Event body, string calendarId, string eventId) { return new UpdateRequest(service, body, calendarId, eventId); }
        public DeleteRequest Delete(string calendarId, string eventId) { return new DeleteRequest(service, calendarId, eventId); }

        /// <summary>Start of an event as a point in time (an all-day date counts from its midnight).</summary>
        private static DateTime PointOf(EventDateTime t)
        {
            return t.Date != null ? XmlConvert.ToDateTime(t.Date, XmlDateTimeSerializationMode.Local)
                                  : XmlConvert.ToDateTime(t.DateTime, XmlDateTimeSerializationMode.Local);
        }

        private static Event FindEvent(LocalCalendarStore.StoredCalendar calendar, string eventId)
        {
            var ev = calendar.Events.FirstOrDefault(e => e.Id == eventId);
            if (ev == null)
                throw new GoogleApiRequestException("Event " + eventId + " not found.", "(404) Not Found");
            return ev;
        }

        public class ListRequest : ClientServiceRequest<Events>
        {
            private readonly string calendarId;
            internal ListRequest(CalendarService service, string calendarId) : base(service) { this.calendarId = calendarId; }

            public bool? SingleEvents { get; set; }
            public OrderBy? OrderBy { get; set; }
            public int? MaxResults { get; set; }
            public string TimeMin { get; set; }
            public string TimeMax { get; set; }
            public string PageToken { get; set; }

            protected override Events Execute()
            {
                return LocalCalendarStore.Read(data =>
                {
                    IEnumerable<Event> items = LocalCalendarStore.Calendar(data, calendarId).Events;
                    // As the service does: an event is in the window when it ends after TimeMin and starts before TimeMax.
                    if (TimeMin != null)
                    {
                        var min = XmlConvert.ToDateTime(TimeMin, XmlDateTimeSerializationMode.Local);
                        items = items.Where(e => PointOf(e.End) > min);
                    }
                    if (TimeMax != null)
                    {
                        var max = XmlConvert.ToDateTime(TimeMax, XmlDateTimeSerializationMode.Local);
                        items = items.Where(e => PointOf(e.Start) < max);
                    }
                    // SingleEvents and OrderBy are never read here. Every list is sorted by start,
                    // and a recurring event is never expanded into its instances. The service, by
                    // contrast, expands recurring events only when SingleEvents is true, and
                    // leaves the order unspecified unless OrderBy is StartTime.
                    items = items.OrderBy(e => PointOf(e.Start));
                    // The page token is just the number of items to skip. For example, a first
                    // page of 250 items gives "250" as the token for the next page. The service's
                    // tokens are opaque strings, and one of those would make int.Parse throw here.
                    int skip = string.IsNullOrEmpty(PageToken) ? 0 : int.Parse(PageToken);
                    // MaxResults has no upper limit here. The service also defaults to 250 but
                    // caps the value at 2500.
                    int take = MaxResults ?? 250;
                    var all = items.ToList();
                    return new Events
                    {
                        Items = all.Skip(skip).Take(take).ToList(),
                        NextPageToken = skip + take < all.Count ? (skip + take).ToString() : null
                    };
                });
            }
        }

        public class GetRequest : ClientServiceRequest<Event>
        {
            private readonly string calendarId, eventId;
            internal GetRequest(CalendarService service, string calendarId, string eventId) : base(service)
            {
                this.calendarId = calendarId;
                this.eventId = eventId;
            }

            protected override Event Execute()
            {
                return LocalCalendarStore.Read(data => FindEvent(LocalCalendarStore.Calendar(data, calendarId), eventId));
            }
        }

        public class InsertRequest : ClientServiceRequest<Event>
        {
            private readonly Event body;
            private readonly string calendarId;
            internal InsertRequest(CalendarService service, Event body, string calendarId) : base(service)
            {
                this.body = body;
                this.calendarId = calendarId;
            }

            protected override Event Execute()
            {
                return LocalCalendarStore.Write(data =>
                {
                    var calendar = LocalCalendarStore.Calendar(data, calendarId);
                    // Any Id already on the body is replaced with a new one. The service keeps an
                    // Id that the client supplies.
                    body.Id = Guid.NewGuid().ToString("N");
                    body.Status = body.Status ?? "confirmed";
                    body.Updated = LocalCalendarStore.Now();
                    calendar.Events.Add(body);
                    return body;
                });
            }
        }

        public class UpdateRequest : ClientServiceRequest<Event>
        {
            private readonly Event body;
            private readonly string calendarId, eventId;
            internal UpdateRequest(CalendarService service, Event body, string calendarId, string eventId) : base(service)
            {
                this.body = body;
                this.calendarId = calendarId;
                this.eventId = eventId;
            }

            protected override Event Execute()
            {
                return LocalCalendarStore.Write(data =>
                {
                    var calendar = LocalCalendarStore.Calendar(data, calendarId);
                    calendar.Events.Remove(FindEvent(calendar, eventId));
                    body.Id = eventId;
                    body.Status = body.Status ?? "confirmed";
                    body.Updated = LocalCalendarStore.Now();
                    calendar.Events.Add(body);
                    return body;
                });
            }
        }

        public class DeleteRequest : ClientServiceRequest<string>
        {
            private readonly string calendarId, eventId;
            internal DeleteRequest(CalendarService service, string calendarId, string eventId) : base(service)
            {
                this.calendarId = calendarId;
                this.eventId = eventId;
            }

            protected override string Execute()
            {
                return LocalCalendarStore.Write(data =>
                {
                    var calendar = LocalCalendarStore.Calendar(data, calendarId);
                    calendar.Events.Remove(FindEvent(calendar, eventId));
                    return "";
                });
            }
        }
    }
}
