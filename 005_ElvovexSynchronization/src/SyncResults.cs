/*
 * Records when a sync run started and whether local or remote changes happened; the parameterless
 * constructor leaves the time at DateTime.MinValue and both flags false.
 */
using System;

namespace Elvovex.Synchronization
{
    public class SyncResults
    {
        public SyncResults()
        { 
        }
        public SyncResults(DateTime timeStarted, bool localChangesOccured, bool remoteChangedOccured)
        {
            this.TimeStarted = timeStarted;
            this.LocalChangesOccured = localChangesOccured;
            this.RemoteChangesOccured = remoteChangedOccured;
        }
        public DateTime TimeStarted { get; set; }
        public Boolean LocalChangesOccured { get; set; }
        public Boolean RemoteChangesOccured { get; set; }
    }
}
