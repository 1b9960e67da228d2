/*
 * Carries one event as plain untyped data: event fields, three sync identifiers and a
 * name-to-value column map, with no logic or checks.
 */
using System;
using System.Collections.Generic;

namespace Elvovex.Synchronization
{
    public class LocalEvent
    {
        public LocalEvent()
        { 
        }
        public Object UID { get; set; }
        public Object Start { get; set; }
        public Object End { get; set; }
        public Object Allday { get; set; }
        public Object Title { get; set; }
        public Object Notes { get; set; }
        public Object LastModification { get; set; }
        public Object SyncID { get; set; }
        public Object SyncLocaEventlID { get; set; }
        public Object SyncRemoteEventID { get; set; }
        public Object SyncRemoteCalendarID { get; set; }
        /// <summary>
        /// Left null by the constructor until a caller assigns a dictionary.
        /// </summary>
        public Dictionary<String, Object> Columns { get; set; } 
    }
}
