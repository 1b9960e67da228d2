/*
 * Extends the base synchronizer with calendar-specific settings: a calendar identifier,
 * descriptions of the local and sync event tables, and day counts before and after, defaulting to
 * 7 and 365.
 */
namespace Elvovex.Synchronization
{
    public class CalendarSynchronizer : Syncronizer
    {
        public string CalendarGUID { get; set; }

        public LocalEventsTableInfo LocalEventsTableInfo { get; set; }
        public SyncEventsTableInfo SyncEventsTableInfo { get; set; }
        public int DaysBefore { get; set; }
        public int DaysAfter { get; set; }
        public CalendarSynchronizer()
        {
            this.DaysBefore = 7;
            this.DaysAfter = 365;
        }



    }
}
