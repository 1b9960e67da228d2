/*
 * Holds the names of a table, its key column and three identifier columns, as plain strings with
 * no logic.
 */
using System;

namespace Elvovex.Synchronization
{
    public class SyncEventsTableInfo
    {
        public String TableName { get; set; }
        public String PK { get; set; }
        public String RemoteCalendarUIDField { get; set; }
        public String LocalEventUIDField { get; set; }
        public String RemoteEventUIDField { get; set; }
    }
}
