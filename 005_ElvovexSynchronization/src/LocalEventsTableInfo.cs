/*
 * Two string holders: one names a table and its event columns, the other carries extra SQL text
 * fragments; neither builds nor checks SQL.
 */
using System;

namespace Elvovex.Synchronization
{
    public class LocalEventsTableInfo
    {
        public String TableName { get; set; }
        public String EventUIDField { get; set; }
        public String EventTitleField { get; set; }
        public String EventNotesField { get; set; }
        public String EventStartField { get; set; }
        public String EventEndField { get; set; }
        public String EventAlldayField { get; set; }
        public String EventLastModificationTimeField { get; set; }
    }
    /// <summary>
    /// Its three strings default to null; nothing here joins or escapes them.
    /// </summary>
    public class AppendSQL
    {
        public String JoinExtraFields { get; set; }
        public String JoinExtraSQL { get; set; }
        public String ExtraValues { get; set; }
    }
}
