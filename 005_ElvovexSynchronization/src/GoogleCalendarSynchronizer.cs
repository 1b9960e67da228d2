/*
 * Keeps a Firebird events table and one Google Calendar (CalendarGUID) in step, using a sync table
 * whose rows link a local event UID to a Google event ID for that calendar. Synchronize runs the
 * phases in a fixed order on one open connection. It loads the Google feed for the
 * DaysBefore/DaysAfter window and the local events in the same window joined to their sync rows,
 * then pushes local changes and applies remote deletions. It reloads the feed if the database
 * changed, loads every sync row for the calendar and pulls remote changes. Conflicts are settled
 * by comparing the local last-modification time with Google's Updated stamp, and virtual Will*
 * methods let a subclass veto any change or splice extra SQL into the queries.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Linq;
using FirebirdSql.Data.FirebirdClient;
using DotNetOpenAuth.OAuth2;
using DotNetOpenAuth.Messaging;
using Google.Apis.Samples.Helper;
using Google.Apis.Authentication.OAuth2;
using Google.Apis.Calendar.v3;
using Google.Apis.Calendar.v3.Data;
using Google.Apis.Authentication;
using Google.Apis.Authentication.OAuth2.DotNetOpenAuth;
using Google.Apis.Util;
using Google.Apis.Services;
using System.Xml;
using System.Globalization;
using System.Data;
using Google.Apis.Requests;

namespace Elvovex.Synchronization
{
    /// <summary>
    /// The connection and the three event dictionaries below are rebuilt on each run, so nothing
    /// carries over between runs except what is stored in the database.
    /// </summary>
    public class GoogleCalendarSynchronizer: CalendarSynchronizer
    {
        public GoogleCalendarSynchronizer()        
        {            
            // These descriptors supply every table and column name that is formatted into the SQL
            // in this class.
            LocalEventsTableInfo = new LocalEventsTableInfo();
            SyncEventsTableInfo = new SyncEventsTableInfo();
            MultiUserSyncTable = "GOOGLE_CALENDAR_SYNCLOCK";            
        }

        /// <summary>
        /// Opened by CreateDBConnection and disposed by the using block in Synchronize; every
        /// command and transaction in this class is created from it.
        /// </summary>
        FbConnection conn { get; set; }

        /// <summary>
        /// Local events whose start lies in the sync window, keyed by the local event UID; sync
        /// columns are DBNull for events with no sync row yet.
        /// </summary>
        Dictionary<object, LocalEvent> LocalEvents { get; set; }
        /// <summary>
        /// Every sync row of this calendar, keyed by the remote event ID column
        /// (SYNCTABLE_OUTLOOKENTRYID); UID is DBNull when the linked local row no longer exists.
        /// </summary>
        Dictionary<object, LocalEvent> RemoteEvents { get; set; }
        /// <summary>
        /// Confirmed, non-instance Google events in the window, keyed by Google event ID;
        /// SyncLocalEvents writes updated entries back here so SyncGoogleEvents sees their new
        /// Updated stamp.
        /// </summary>
        Dictionary<string, Google.Apis.Calendar.v3.Data.Event> RemoteEventEntries { get; set; }

        /// <summary>
        /// Assigned by Authenticate; every remote call goes through it, so Authenticate must run
        /// before a synchronization.
        /// </summary>
        public CalendarService CalService { get; set; }

        /// <summary>
        /// The base implementation runs first, then the whole sync runs on this thread and its
        /// results are returned.
        /// </summary>
        internal override SyncResults StartSynchronizationInternal()
        {
            base.StartSynchronizationInternal();
            return Synchronize();
        }

        SyncResults syncResults { get; set; }
        private SyncResults Synchronize()
        {
            
            try
            {
                // Both change flags start false and are raised by the phases; an early return on
                // StopRequested hands back whatever the completed phases recorded.
                syncResults = new SyncResults(DateTime.Now, false, false);
                var sw = new Stopwatch();
                sw.Start();

                System.Console.WriteLine("");
                System.Console.WriteLine(String.Format("{0} GoogleCal Sync Start", DateTime.Now.ToLongTimeString()));

                if (StopRequested)
                    return syncResults; 

                CreateDBConnection();
                // Disposing here closes the connection on every exit, including the early returns
                // and exceptions.
                using (conn)
                {
                    if (StopRequested)
                        return syncResults; 

                    // The feed must be loaded before the local phase, because GetEventFromEventID
                    // looks in RemoteEventEntries first and only calls Google for IDs not found
                    // there.
                    LoadGoogleEventsFeed();

                    if (StopRequested)
                        return syncResults; 

                    LoadLocalEventsList();

                    if (StopRequested)
                        return syncResults; 

                    SyncLocalEvents();

                    if (StopRequested)
                        return syncResults;

                    // The reload happens only when the local phase wrote to the database;
                    // RemoteEventEntries is replaced, not merged.
                    if (syncResults.LocalChangesOccured)
                    {
                        LoadGoogleEventsFeed();
                    }

                    if (StopRequested)
                        return syncResults; 

                    // Loaded after the local phase so it reflects the sync rows that phase
                    // inserted or deleted; an event just pushed to Google therefore already has a
                    // sync row and is not copied back as new.
                    LoadRemoteEventsListFromDatabase();

                    if (StopRequested)
                        return syncResults; 

                    SyncGoogleEvents();
                }

                // Elapsed time covers the whole run, including authentication-free remote fetches
                // and database work.
                System.Console.WriteLine("{0} GoogleCal Sync Finished in: {1} - ChangesOccured Localy:{2}", DateTime.Now.ToLongTimeString(), sw.Elapsed.ToString(), syncResults.LocalChangesOccured.ToString());
                System.Console.WriteLine("{0} GoogleCal Sync Finished in: {1} - ChangesOccured Remotely:{2}", DateTime.Now.ToLongTimeString(), sw.Elapsed.ToString(), syncResults.RemoteChangesOccured.ToString());
                return syncResults;
            }
            catch (Exception)
            {
                throw;
            }
        }

        /// <summary>
        /// Uses the stored RefreshToken path (requestNewRefreshToken false) rather than the
        /// interactive one.
        /// </summary>
        public override void Authenticate()
        {
            var initializer = new BaseClientService.Initializer();
            initializer.Authenticator = CreateAuthenticator(false);
            CalService = new CalendarService(initializer);                                    
            DateTime today = DateTime.Now;
            Console.WriteLine(today.ToShortDateString() + " " + DateTime.Now.ToLongTimeString() + "GOOGLE AUTHENTICATION");
        }

        /// <summary>
        /// With false, authorization comes from GetAuthentication, which trades the stored
        /// RefreshToken for an access token. With true, GetNewAuthenticationRefreshToken requests
        /// fresh native authorization and LoadAccessToken runs it straight away.
        /// </summary>
        public IAuthenticator CreateAuthenticator(bool requestNewRefreshToken)
        {            
            var provider = new NativeApplicationClient(GoogleAuthenticationServer.Description);
            provider.ClientIdentifier = ClientIdentifier; 
            provider.ClientSecret = ClientSecret;
            if (requestNewRefreshToken == false)
            {
                return new OAuth2Authenticator<NativeApplicationClient>(
                    provider,
                    GetAuthentication);
            }
            var authenticator = new OAuth2Authenticator<NativeApplicationClient>(
                provider,
                 GetNewAuthenticationRefreshToken);

            authenticator.LoadAccessToken();

            return authenticator;

        }

        /// <summary>
        /// Holds the state produced by whichever authorization callback ran last, including its
        /// refresh token.
        /// </summary>
        public IAuthorizationState AuthState { get; set; }

        /// <summary>
        /// Asks for the Calendar scope only; the result is also stored in AuthState so a new
        /// refresh token can be read from it.
        /// </summary>
        private IAuthorizationState GetNewAuthenticationRefreshToken(NativeApplicationClient client)
        {
            string scope = CalendarService.Scopes.Calendar.GetStringValue();
            return AuthState = AuthorizationMgr.RequestNativeAuthorization(client, new[] { scope });
        }
        /// <summary>
        /// Builds a new state holding only the stored RefreshToken and lets the client exchange it
        /// for an access token. A ProtocolException is logged and rethrown, so a rejected token
        /// fails authentication instead of returning a state.
        /// </summary>
        private IAuthorizationState GetAuthentication(NativeApplicationClient client)
        {
            string scope = CalendarService.Scopes.Calendar.GetStringValue();
            IAuthorizationState state = null;
            state = AuthState = new AuthorizationState(null);
            state.RefreshToken = RefreshToken;
            if (state == null) return null;
            try
            {
                // refresh the token
                client.RefreshToken(state); //dotnetopenauth.OAuth2.ClientBase
                return state;
            }
            catch (ProtocolException ex)
            {
                Console.WriteLine("Using existing refresh token failed: " + ex.Message);
                throw ex;
            }
            catch (Exception ex)
            {                
                throw ex;
            }
        }

        public override void SetSyncronizationSettings()
        {
            base.SetSyncronizationSettings();
        }

        /// <summary>
        /// Returns the Items of a single calendar list request.
        /// </summary>
        public IList<CalendarListEntry> GetCalendarList()
        {
            var request = CalService.CalendarList.List();
            return request.Fetch().Items;
        }

        /// <summary>
        /// SingleEvents expands recurring series into instances, which the API needs for ordering
        /// by start time. Those instances carry RecurringEventId and are filtered out below, so
        /// recurring events are not synced. Example: DaysBefore 30 and DaysAfter 60 give a window
        /// from 30 days before now to 60 days after, sent as UTC.
        /// </summary>
        private void LoadGoogleEventsFeed()
        {
            RemoteEventEntries = new Dictionary<string, Google.Apis.Calendar.v3.Data.Event>();
            var request = CalService.Events.List(CalendarGUID);
            request.SingleEvents = true;
            request.OrderBy = EventsResource.OrderBy.StartTime;
            request.MaxResults = 10000;
            Events events ;
            request.TimeMin=XmlConvert.ToString(DateTime.Now.AddDays(-DaysBefore),XmlDateTimeSerializationMode.Utc);
            request.TimeMax = XmlConvert.ToString(DateTime.Now.AddDays(DaysAfter), XmlDateTimeSerializationMode.Utc);
            events  = request.Fetch(); 
            while(true)
            {
                // Checked once per page, so a stop leaves RemoteEventEntries partly filled;
                // Synchronize then returns before using it.
                if (StopRequested)
                    return;

                foreach (var entry in events.Items)
                {
                    //Just use confirmed events
                    if (entry.Status == "confirmed" && !RemoteEventEntries.ContainsKey(entry.Id) && entry.RecurringEventId==null)
                    {
                        // The ContainsKey test keeps an ID seen on an earlier page from making
                        // Dictionary.Add throw.
                        RemoteEventEntries.Add(entry.Id, entry);
                    }
                }

               // Pages are fetched until Google returns no NextPageToken; the same request object
               // is reused with only PageToken changed.
               if(events.NextPageToken==null )
                   break;
               request.PageToken = events.NextPageToken; 
                events = request.Fetch(); 
            }
        }

        private void CreateDBConnection()
        {
            // Uses the connection string from the base class; the connection stays open until
            // Synchronize leaves its using block.
            conn = new FbConnection(base.ConnectionString);
            conn.Open();
        }
        
        /// <summary>
        /// Receives the AppendSQL for the local-events query; JoinExtraFields goes into {13}, right
        /// after the SYNCTABLE_CALENDARPATH column, so it must start with a comma. JoinExtraSQL
        /// goes into {14}, before WHERE. The default adds nothing.
        /// </summary>
        public virtual void WillLoadLocalEventsFromDatabase(AppendSQL appendSQL)
        {
            
        }

        /// <summary>
        /// The sync rows are filtered to this calendar inside the subquery, so a LEFT JOIN still
        /// returns local events linked only to other calendars, with DBNull sync columns. The
        /// window test is strict on both ends and applies to the start column.
        /// </summary>
        private void LoadLocalEventsList()
        {            
            //Events that have been removed or modified or created locally and should be modified or removed or created remotely....
            string joinSQL = @"SELECT {0}.{1}, {0}.{2}, {0}.{3}, {0}.{4}, {0}.{5}, {0}.{6},
SYNCTABLE.{8} AS SYNCTABLE_ID,SYNCTABLE.{9} AS SYNCTABLE_APPOINTMENTID, SYNCTABLE.{10} AS SYNCTABLE_OUTLOOKENTRYID, SYNCTABLE.{11} AS SYNCTABLE_CALENDARPATH 
{13} 
FROM {0} 
LEFT JOIN 
(SELECT {7}.{8}, {7}.{9}, {7}.{10}, {7}.{11} 
FROM {7}   
WHERE {7}.{11} = @CALENDAR_UID) AS SYNCTABLE 
ON {0}.{1} = SYNCTABLE.{9} 
{14}
WHERE {0}.{2} > @DATE_FROM AND  {0}.{2} < @DATE_UNTIL";

            LoadEventsListFromDatabase(
                joinSQL,
                LocalEventsJoinMasterTable.EventsTable
            );
        }

        /// <summary>
        /// Same contract as WillLoadLocalEventsFromDatabase, but for the sync-table query loaded by
        /// LoadRemoteEventsListFromDatabase.
        /// </summary>
        public virtual void WillLoadRemoteEventsFromDatabase(AppendSQL appendSQL)
        {
            
        }

        /// <summary>
        /// Called after the standard parameters are added; the hook may add parameters to command.
        /// Its JoinExtraFields and ExtraValues replace the +EXTRA_USER_REF_* placeholders and need
        /// a leading comma.
        /// </summary>
        public virtual void WillInsertLocalEventToDatabase(AppendSQL appendSQL, IDbCommand command, Event eventEntry)
        {
            
        }

        /// <summary>
        /// Same contract as WillInsertLocalEventToDatabase, for the INSERT built in
        /// InsertSyncTableRecord.
        /// </summary>
        public virtual void WillInsertSyncTableRecordToDatabase(AppendSQL appendSQL, IDbCommand command)
        {
            
        }

        /// <summary>
        /// Starts from the sync table with no date filter, so every link for this calendar is
        /// loaded. A link whose local row was deleted comes back with DBNull local columns, and
        /// SyncGoogleEvents reads that as a local deletion.
        /// </summary>
        private void LoadRemoteEventsListFromDatabase()
        {
            string joinSQL = @"SELECT {0}.{1}, {0}.{2}, {0}.{3}, {0}.{4}, {0}.{5}, {0}.{6},
SYNCTABLE.{8} AS SYNCTABLE_ID,SYNCTABLE.{9} AS SYNCTABLE_APPOINTMENTID, SYNCTABLE.{10} AS SYNCTABLE_OUTLOOKENTRYID, SYNCTABLE.{11} AS SYNCTABLE_CALENDARPATH 
{13} 
FROM {7} SYNCTABLE 
LEFT JOIN {0} 
ON {0}.{1} = SYNCTABLE.{9} 
{14} 
WHERE SYNCTABLE.{11} = @CALENDAR_UID";

LoadEventsListFromDatabase(
                joinSQL,
                LocalEventsJoinMasterTable.SyncTable
            );
        }

        /// <summary>
        /// Format slots: {0}-{6} are events-table names, {7}-{11} sync-table names, {12} is
        /// CalendarGUID (not used by either template), and {13}/{14} are hook SQL. Rows are keyed
        /// by keyField, and Dictionary.Add throws if two rows share a key, for example two sync
        /// rows holding the same remote event ID.
        /// </summary>
        private void LoadEventsListFromDatabase(string joinSql, LocalEventsJoinMasterTable joinMasterTable)
        {            
            using (FbCommand cmd = conn.CreateCommand())
            {
                var appendSQL = new AppendSQL();
                appendSQL.JoinExtraFields = "";
                appendSQL.JoinExtraSQL = "";

                Dictionary<object, LocalEvent> cachedEvents;
                string keyField;
               if (joinMasterTable == LocalEventsJoinMasterTable.EventsTable)
               {
                   LocalEvents = new Dictionary<object, LocalEvent>();
                   cachedEvents  = LocalEvents;
                   keyField = LocalEventsTableInfo.EventUIDField;
                   WillLoadLocalEventsFromDatabase(appendSQL);
                   // Only the events-table template has a date filter, so only it gets these
                   // parameters.
                   cmd.Parameters.Add("@DATE_FROM", DateTime.Now.AddDays(-DaysBefore));
                   cmd.Parameters.Add("@DATE_UNTIL", DateTime.Now.AddDays(DaysAfter));
               }
               else
               {
                   RemoteEvents = new Dictionary<object, LocalEvent>();
                   cachedEvents = RemoteEvents;
                   // Keying by the remote event ID lets SyncGoogleEvents match each Google event
                   // to its sync row directly.
                   keyField = "SYNCTABLE_OUTLOOKENTRYID";
                   WillLoadRemoteEventsFromDatabase(appendSQL);
               }         

                cmd.Parameters.Add("@CALENDAR_UID", CalendarGUID);
             
                // Hook text is passed as format arguments, so braces inside it are inserted
                // literally.
                cmd.CommandText = string.Format(joinSql,
                    LocalEventsTableInfo.TableName,
                    LocalEventsTableInfo.EventUIDField,
                    LocalEventsTableInfo.EventStartField,
                    LocalEventsTableInfo.EventEndField,
                    LocalEventsTableInfo.EventAlldayField,
                    LocalEventsTableInfo.EventNotesField,
                    LocalEventsTableInfo.EventLastModificationTimeField,
                    SyncEventsTableInfo.TableName,
                    SyncEventsTableInfo.PK,
                    SyncEventsTableInfo.LocalEventUIDField,
                    SyncEventsTableInfo.RemoteEventUIDField,
                    SyncEventsTableInfo.RemoteCalendarUIDField,
                    CalendarGUID,
                    appendSQL.JoinExtraFields,
                    appendSQL.JoinExtraSQL
                );

                using (var result = cmd.ExecuteReader())
                {
                    // Ordinals are looked up once before the loop; GetOrdinal throws if a
                    // configured column or alias is missing from the result.
                    int eventUIDFieldIndex = result.GetOrdinal(LocalEventsTableInfo.EventUIDField);
                    int eventStartFieldIndex = result.GetOrdinal(LocalEventsTableInfo.EventStartField);
                    int eventEndFieldIndex = result.GetOrdinal(LocalEventsTableInfo.EventEndField);
                    int eventAlldayFieldIndex = result.GetOrdinal(LocalEventsTableInfo.EventAlldayField);
                    int eventNotesFieldIndex = result.GetOrdinal(LocalEventsTableInfo.EventNotesField);
                    int eventLastModificationFieldIndex = result.GetOrdinal(LocalEventsTableInfo.EventLastModificationTimeField);


                    int syncIDIndex = result.GetOrdinal("SYNCTABLE_ID");
                    int syncLocalEventIDIndex = result.GetOrdinal("SYNCTABLE_APPOINTMENTID");
                    int syncRemoteEventIDIndex = result.GetOrdinal("SYNCTABLE_OUTLOOKENTRYID");
                    int syncRemoteCalendarIDIndex = result.GetOrdinal("SYNCTABLE_CALENDARPATH");

                    int keyFieldIndex = result.GetOrdinal(keyField);
                    while (result.Read())
                    {
                        LocalEvent localEvent = new LocalEvent();
                        localEvent.UID = result[eventUIDFieldIndex];
                        localEvent.Start = result[eventStartFieldIndex];
                        localEvent.End = result[eventEndFieldIndex];
                        localEvent.Allday = result[eventAlldayFieldIndex];
                        localEvent.Notes = result[eventNotesFieldIndex];
                        // The as-cast turns DBNull into null, and a null LastModification later
                        // makes the remote side win.
                        localEvent.LastModification = result[eventLastModificationFieldIndex] as DateTime?;
                        localEvent.SyncID = result[syncIDIndex];
                        localEvent.SyncLocaEventlID = result[syncLocalEventIDIndex];
                        localEvent.SyncRemoteEventID = result[syncRemoteEventIDIndex];
                        localEvent.SyncRemoteCalendarID = result[syncRemoteCalendarIDIndex];

                        // Keeps every column of the row, including any added by hooks, so
                        // overriding Will* methods can read them.
                        localEvent.Columns = new Dictionary<string, object>();
                        for (int i = 0; i < result.FieldCount; i++)
                        {
                            localEvent.Columns.Add(result.GetName(i), result.GetValue(i));
                        }

                        cachedEvents.Add(result[keyFieldIndex], localEvent);
                    }
                }
            }
        }

        private void SyncLocalEvents()
        {
            // For each local event in the window: no sync row means create it in Google; a linked
            // and found event is pushed or pulled by timestamp; a linked event missing in Google
            // is deleted locally.
            foreach (var localEventKvp in LocalEvents)
            {

                if (StopRequested)
                    return;

                if (localEventKvp.Value.SyncRemoteEventID == DBNull.Value)//New Event not yet synced remotely! (not in synced table
                {
                    //create local event on remote caldendar!                   
                    Event eventEntry = new Event();
                    // Summary and Description are both filled from the notes column.
                    eventEntry.Summary = localEventKvp.Value.Notes as string;
                    eventEntry.Description = localEventKvp.Value.Notes as string; 
                    SetGoogleEventStartEndAllDay(
                        eventEntry,
                        localEventKvp.Value
                    );

                    if (WillCreateRemoteEvent(localEventKvp.Value, eventEntry))
                    {
                        
                      // The Google insert runs before the transaction opens, so a rollback below
                      // does not remove the created event.
                      eventEntry= CalService.Events.Insert(eventEntry, CalendarGUID).Fetch();

                        using (var trans = conn.BeginTransaction())
                        {
                            // The sync row and the timestamp update share one transaction.
                            InsertSyncTableRecord(trans, localEventKvp.Value.UID, eventEntry.Id);
                            System.Console.WriteLine(">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> 1");
                            // Storing Google's Updated stamp as the local modification time makes
                            // both sides equal. Example: local edited at 10:00, Google returns
                            // Updated 10:05, the row gets 10:05, and the next run finds neither
                            // side newer and does nothing.
                            UpdateLocalEventModifiedDateInDatabase(
                                trans,
                                localEventKvp.Value.UID,
                                XmlConvert.ToDateTime(eventEntry.Updated, XmlDateTimeSerializationMode.Local),
                                localEventKvp.Value
                            );

                            trans.Commit();
                            // Committing here keeps the link even if a later event in the loop
                            // throws.
                            syncResults.RemoteChangesOccured = true;
                        }
                    }
                }
                else//Local event HAS already been synced remotely 
                {
                    Event eventEntry = new Event();
                    // Fills eventEntry from the cache or from Google; false means the event is
                    // gone, cancelled or a recurring instance.
                    bool foundEvent = GetEventFromEventID(
                        (string)localEventKvp.Value.SyncRemoteEventID,
                        ref eventEntry
                    );
                    if (foundEvent)
                    {
                        //if the local event has modifications after the remote event 
                        if (localEventKvp.Value.LastModification != null && (DateTime)localEventKvp.Value.LastModification > XmlConvert.ToDateTime(eventEntry.Updated, XmlDateTimeSerializationMode.Local))
                        {
                            //change (update) the remote event to the local values
                            SetGoogleEventStartEndAllDay(
                                eventEntry,
                                localEventKvp.Value//this is the local event
                            );
                                
                            if (WillUpdateRemoteEvent(localEventKvp.Value, eventEntry))
                            {
                               // The replaced Event from Google carries the new Updated stamp,
                               // which goes into the cache and then into the local row so both
                               // sides compare equal.
                               eventEntry= CalService.Events.Update(eventEntry, CalendarGUID, eventEntry.Id).Fetch();
                                RemoteEventEntries[(string)localEventKvp.Value.SyncRemoteEventID] = eventEntry;
                                System.Console.WriteLine(">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> 2");
                                UpdateLocalEventModifiedDateInDatabase(null, localEventKvp.Value.UID, XmlConvert.ToDateTime(eventEntry.Updated, XmlDateTimeSerializationMode.Local), localEventKvp.Value);
                                syncResults.RemoteChangesOccured = true;
                            }
                        }
                        else if ((localEventKvp.Value.LastModification == null || (DateTime)localEventKvp.Value.LastModification < XmlConvert.ToDateTime(eventEntry.Updated, XmlDateTimeSerializationMode.Local)) && WillUpdateLocalEvent(localEventKvp.Value, eventEntry)) //else if the remote event has changes (or we dont know since localevent.LastModification is null) update the local event...     
                        {
                            //update the local event from remote changes
                            UpdateLocalEventInDatabase(
                                null,
                                localEventKvp.Value,
                                eventEntry
                            );
                            // Reached when Google is newer or the local time is unknown; equal
                            // stamps fall through both branches and nothing happens.
                            syncResults.LocalChangesOccured = true;
                        }
                    }
                    //NOT FOUND? (DELETED): Event was not found in the remote calendar => the event was deleted => remove it from the locale calendar too                             
                    else if (!foundEvent && WillDeleteLocalEvent(localEventKvp.Value))
                    {
                        // The local row and its sync row are deleted together so a partial delete
                        // cannot leave an orphan link.
                        using (var trans = conn.BeginTransaction())
                        {
                            using (FbCommand cmd = conn.CreateCommand())
                            {
                                cmd.CommandText = string.Format(@"DELETE FROM {0} WHERE {0}.{1} = @ID",
                                    LocalEventsTableInfo.TableName,
                                    LocalEventsTableInfo.EventUIDField
                                );
                                cmd.Parameters.Add("@ID", localEventKvp.Value.UID);
                                cmd.Transaction = trans;
                                cmd.ExecuteNonQuery();
                            }

                            using (FbCommand cmd = conn.CreateCommand())
                            {
                                cmd.CommandText = string.Format(@"DELETE FROM {0} WHERE {0}.{1} = @ID",
                                    SyncEventsTableInfo.TableName,
                                    SyncEventsTableInfo.PK
                                );
                                cmd.Parameters.Add("@ID", localEventKvp.Value.SyncID);
                                cmd.Transaction = trans;
                                cmd.ExecuteNonQuery();
                            }

                            trans.Commit();
                            syncResults.LocalChangesOccured = true;
                        }
                    }
                }
            }
        }

        private void SyncGoogleEvents()
        {
            // For each Google event: no sync row means create it locally; a sync row with no local
            // row means delete it in Google; otherwise the newer timestamp wins. Events handled in
            // SyncLocalEvents now have equal stamps and are skipped.
            foreach (var remoteEventEntry in RemoteEventEntries.Values)
            {
                if (StopRequested)
                    return;

                if (!RemoteEvents.ContainsKey(remoteEventEntry.Id))
                {
                    //Remote event is new!
                    
                    if (WillCreateLocalEvent(remoteEventEntry))
                    {
                        //Insert new event to local db
                        using (var trans = conn.BeginTransaction())
                        {
                            using (FbCommand cmd = conn.CreateCommand())
                            {
                                cmd.CommandText = this.InsertLocalEventSQL();
                                // All-day events carry Start.Date and timed events Start.DateTime;
                                // either is parsed into local time.
                                DateTime start = remoteEventEntry.Start.Date == null ? XmlConvert.ToDateTime(remoteEventEntry.Start.DateTime, XmlDateTimeSerializationMode.Local) : XmlConvert.ToDateTime(remoteEventEntry.Start.Date, XmlDateTimeSerializationMode.Local);
                                DateTime end = remoteEventEntry.End.Date == null ? XmlConvert.ToDateTime(remoteEventEntry.End.DateTime, XmlDateTimeSerializationMode.Local) : XmlConvert.ToDateTime(remoteEventEntry.End.Date, XmlDateTimeSerializationMode.Local);

                                cmd.Parameters.Add("@EVENT_START", start);
                                cmd.Parameters.Add("@EVENT_END", end);
                                cmd.Parameters.Add("@EVENT_LASTMOD", XmlConvert.ToDateTime(remoteEventEntry.Updated, XmlDateTimeSerializationMode.Local));
                                // Each optional column is added only when its name is configured,
                                // matching the columns InsertLocalEventSQL puts in the statement.
                                if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventAlldayField))
                                {
                                    cmd.Parameters.Add("@EVENT_ALLDAY", remoteEventEntry.Start.Date != null);
                                }
                                if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventTitleField))
                                {
                                    cmd.Parameters.Add("@EVENT_TITLE", remoteEventEntry.Summary);
                                }
                                if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventNotesField))
                                {
                                    cmd.Parameters.Add("@EVENT_NOTES", remoteEventEntry.Description);
                                }

                                // Receives the UID produced by the RETURNING clause; its name is
                                // the UID column name.
                                FbParameter eventIDParameter = new FbParameter();
                                eventIDParameter.Direction = ParameterDirection.Output;
                                eventIDParameter.ParameterName = LocalEventsTableInfo.EventUIDField;
                                cmd.Parameters.Add(eventIDParameter);

                                cmd.Transaction = trans;

                                var appendSQL = new AppendSQL();
                                appendSQL.JoinExtraFields = "";
                                appendSQL.ExtraValues = "";
                                WillInsertLocalEventToDatabase(appendSQL, cmd, remoteEventEntry);

                                // Empty hook strings simply remove the two placeholders.
                                cmd.CommandText = cmd.CommandText.Replace("+EXTRA_USER_REF_FIELDS", appendSQL.JoinExtraFields).Replace("+EXTRA_USER_REF_PARAMS", appendSQL.ExtraValues);

                                cmd.ExecuteNonQuery();

                                object newLocalEventGUID = eventIDParameter.Value;

                                // The new local UID and the Google ID are linked in the same
                                // transaction as the insert.
                                InsertSyncTableRecord(trans, newLocalEventGUID, remoteEventEntry.Id);
                            }

                            trans.Commit();
                            syncResults.LocalChangesOccured = true;
                        }
                    }
                }
                else //Remote Event has already been synced locally
                {
                    var localEvent = RemoteEvents[remoteEventEntry.Id];
                        // DBNull here comes from the LEFT JOIN in LoadRemoteEventsListFromDatabase
                        // finding no local row for this sync row.
                        if (localEvent.UID == DBNull.Value)//Event was deleted locally, SyncTable record no longer existed
                        {
                            //remove remote event
                            if (WillDeleteRemoteEvent(localEvent, remoteEventEntry))
                            {
                                using (var trans = conn.BeginTransaction())
                                {
                                    using (FbCommand cmd = conn.CreateCommand())
                                    {
                                        cmd.CommandText = string.Format(@"DELETE FROM {0} WHERE {0}.{1} = @ID",
                                            SyncEventsTableInfo.TableName,
                                            SyncEventsTableInfo.PK
                                        );
                                        cmd.Parameters.Add("@ID", localEvent.SyncID);
                                        cmd.Transaction = trans;
                                        cmd.ExecuteNonQuery();
                                    }

                                    // Called before Commit; if Google throws, the transaction is
                                    // disposed uncommitted and the sync row stays for the next
                                    // run.
                                    CalService.Events.Delete(CalendarGUID, remoteEventEntry.Id).Fetch();

                                    trans.Commit();
                                    syncResults.RemoteChangesOccured = true;
                                }
                            }
                        }
                        else if (localEvent.LastModification != null && ((DateTime)localEvent.LastModification) > XmlConvert.ToDateTime(remoteEventEntry.Updated, XmlDateTimeSerializationMode.Local))
                        {

                            //update remote event values to match local             
                            SetGoogleEventStartEndAllDay(
                                remoteEventEntry,
                                localEvent
                            );

                            if (WillUpdateRemoteEvent(localEvent, remoteEventEntry))
                            {
                             // After the update, the local modification time is set to the
                             // returned Updated stamp so the next run sees the two sides as equal.
                             var ev=    CalService.Events.Update(remoteEventEntry, CalendarGUID, remoteEventEntry.Id).Fetch();
                             System.Console.WriteLine(">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> 3");
                                UpdateLocalEventModifiedDateInDatabase(null,
                                localEvent.UID,
                                XmlConvert.ToDateTime(ev.Updated, XmlDateTimeSerializationMode.Local),
                                localEvent);
                                syncResults.RemoteChangesOccured = true;
                            }
                        }
                        //else if the remote event has changes (or we dont know if it has by checking LocalEvent.LastModification = null), update the local event...
                        else if (localEvent.LastModification == null || ((DateTime)localEvent.LastModification) < XmlConvert.ToDateTime(remoteEventEntry.Updated, XmlDateTimeSerializationMode.Local))                                                                                                                                                
                        {
                            if (WillUpdateLocalEvent(localEvent, remoteEventEntry))
                            {                                
                                // No transaction is passed, so this update stands on its own.
                                UpdateLocalEventInDatabase(null, localEvent, remoteEventEntry);
                                syncResults.LocalChangesOccured = true;
                            }
                        }
                    
                }
            }  
        }

        /// <summary>
        /// Allday is read with Convert.ToBoolean, so any value it accepts as true selects date-only
        /// form. All-day events get "yyyy-MM-dd" dates with no time; timed events get XML
        /// date-times carrying the local offset.
        /// </summary>
        private void SetGoogleEventStartEndAllDay(Event _event, LocalEvent localEvent)
        {
            if (Convert.ToBoolean(localEvent.Allday))
            {
                _event.Start = new EventDateTime() { Date = ((DateTime)localEvent.Start).ToString("yyyy-MM-dd") };
                _event.End = new EventDateTime() { Date = ((DateTime)localEvent.End).Date.ToString("yyyy-MM-dd") };
            }
            else
            {
                _event.Start = new EventDateTime() { DateTime = XmlConvert.ToString((DateTime)localEvent.Start, XmlDateTimeSerializationMode.Local) };
                _event.End = new EventDateTime() { DateTime = XmlConvert.ToString((DateTime)localEvent.End, XmlDateTimeSerializationMode.Local) };
            }
            
        }
        /// <summary>
        /// Looks in RemoteEventEntries first, then asks Google, which finds events outside the
        /// window. A fetched event counts only if confirmed and not a recurring instance, otherwise
        /// _event is set to null.
        /// </summary>
        private bool GetEventFromEventID(string eventID, ref Event _event)
        {
            try
            {
                if (RemoteEventEntries.ContainsKey(eventID))
                {
                    _event = RemoteEventEntries[eventID];
                    return true;
                }
                else
                {
                    _event = CalService.Events.Get(CalendarGUID, eventID).Fetch();
                    if (_event.Status == "confirmed" && _event.RecurringEventId == null)
                        return true;
                    else
                    {
                        _event = null;
                        return false;
                    }
                }                
            }
            catch (Exception ex)
            {
                // A 404 is recognized by the inner exception message text and means the event no
                // longer exists; any other error is rethrown.
                if (ex.InnerException != null && ex.InnerException.Message.Contains("404"))
                    return false;
                else
                    throw ex;
            }
        }
        private string GetUpdateLocalEventSQL()
        {
            string updateSQL = "UPDATE {0} SET {0}.{1} = @EVENT_START, {0}.{2}=@EVENT_END, {0}.{3} = @EVENT_LASTMOD +EXTRA-FIELDS-AND-VALUES WHERE {0}.{4} = @ID";
            string extraFields = "";

            if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventAlldayField))
            {
                extraFields += ", " + LocalEventsTableInfo.EventAlldayField + " = @EVENT_ALLDAY";
            }
            if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventTitleField))
            {
                extraFields += ", " + LocalEventsTableInfo.EventTitleField + " = @EVENT_TITLE";
            }
            if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventNotesField))
            {
                extraFields += ", " + LocalEventsTableInfo.EventNotesField + " = @EVENT_NOTES";
            }

            updateSQL = updateSQL.Replace("+EXTRA-FIELDS-AND-VALUES", extraFields);

            updateSQL = string.Format(updateSQL,            
                LocalEventsTableInfo.TableName,
                LocalEventsTableInfo.EventStartField,
                LocalEventsTableInfo.EventEndField,
                LocalEventsTableInfo.EventLastModificationTimeField,
                LocalEventsTableInfo.EventUIDField
            );

            return updateSQL;
        }

        /// <summary>
        /// The local UID is not inserted; the database supplies it and RETURNING hands it back.
        /// +EXTRA_FIELDS/+EXTRA_PARAMS are filled here, while +EXTRA_USER_REF_* are left for
        /// SyncGoogleEvents to replace after its hook. The names differ enough that replacing one
        /// pair leaves the other intact.
        /// </summary>
        private string InsertLocalEventSQL()
        {
            string insertSQL = "INSERT INTO {0} ({1}, {2}, {3} +EXTRA_USER_REF_FIELDS +EXTRA_FIELDS) VALUES (@EVENT_START, @EVENT_END, @EVENT_LASTMOD +EXTRA_USER_REF_PARAMS +EXTRA_PARAMS) RETURNING {4}";
            string extraFields = "";
            string extraParams = "";

            if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventAlldayField))
            {
                extraFields += ", " + LocalEventsTableInfo.EventAlldayField;
                extraParams += ", @EVENT_ALLDAY";
            }
            if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventTitleField))
            {
                extraFields += ", " + LocalEventsTableInfo.EventTitleField;
                extraParams += ", @EVENT_TITLE";
            }
            if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventNotesField))
            {
                extraFields += ", " + LocalEventsTableInfo.EventNotesField;
                extraParams += ", @EVENT_NOTES";
            }

            insertSQL = insertSQL.Replace("+EXTRA_FIELDS", extraFields).Replace("+EXTRA_PARAMS", extraParams);

            insertSQL = string.Format(insertSQL,
                LocalEventsTableInfo.TableName,
                LocalEventsTableInfo.EventStartField,
                LocalEventsTableInfo.EventEndField,
                LocalEventsTableInfo.EventLastModificationTimeField,
                LocalEventsTableInfo.EventUIDField
            );

            return insertSQL;
        }

        /// <summary>
        /// Selects which query is built, which dictionary is filled and which column keys it in
        /// LoadEventsListFromDatabase.
        /// </summary>
        private enum LocalEventsJoinMasterTable
        {
            EventsTable,
            SyncTable
        }

        #region Events

        //Called before synced event created remotely!
        public virtual bool WillCreateRemoteEvent(LocalEvent localEvent, Event remoteEvent)
        {
            // Returning false skips the change for this run only; no sync row or timestamp
            // changes, so the same event is offered again next run.
            return true;
        }
        //Called before synced event updated remotely!
        public virtual bool WillUpdateRemoteEvent(LocalEvent localEvent, Event remoteEvent)
        {
            return true;
        }
        //Called before synced event deleted remotely!
        public virtual bool WillDeleteRemoteEvent(LocalEvent localEvent, Event remoteEvent)
        {
            return true;
        }
        /// <summary>
        /// Called before a local row is overwritten with Google's values, from both SyncLocalEvents
        /// and SyncGoogleEvents.
        /// </summary>
        public virtual bool WillUpdateLocalEvent(LocalEvent localEvent, Event remoteEvent)
        {
            return true;
        }
        /// <summary>
        /// Gets no remote event because the Google event could not be found.
        /// </summary>
        public virtual bool WillDeleteLocalEvent(LocalEvent localEvent)
        {
            return true;
        }
        //Called before synced event created localy in database!
        public virtual bool WillCreateLocalEvent(Event remoteEvent)
        {
            // Called before a Google event with no sync row is inserted into the local table.
            return true;
        }
        #endregion

        /// <summary>
        /// Optimistic update: the row is changed only if its modification time still equals the
        /// value read at load time, or is NULL. Example: loaded 10:00, Google Updated 10:05, but
        /// another user saved the row at 10:03. No rows change, so 10:03 is read back and the retry
        /// writes 10:05:01. The row is then a second newer than Google and is pushed again on the
        /// next run.
        /// </summary>
        private void UpdateLocalEventModifiedDateInDatabase(FbTransaction trans, object localEventID, object modifiedDate, LocalEvent originalLocalEvent)
        {            
            using (FbCommand cmd = conn.CreateCommand())
            {
                string updateSQL = "UPDATE {0} SET {0}.{1} = @EVENT_LASTMOD WHERE {0}.{2} = @ID AND ({0}.{1} = @EVENT_ORIGINAL_MODIFIED OR {0}.{1} IS NULL)";
                updateSQL = string.Format(updateSQL,
                    LocalEventsTableInfo.TableName,
                    LocalEventsTableInfo.EventLastModificationTimeField,
                    LocalEventsTableInfo.EventUIDField
                );

                cmd.Parameters.Add("@EVENT_LASTMOD", modifiedDate);
                cmd.Parameters.Add("@ID", localEventID);
                // A null LastModification never matches the equality test, but the IS NULL branch
                // still lets the update through.
                cmd.Parameters.Add("@EVENT_ORIGINAL_MODIFIED", originalLocalEvent.LastModification);

                cmd.CommandText = updateSQL;

                if (trans != null)
                    cmd.Transaction = trans;

                int affectedRows = cmd.ExecuteNonQuery(); // Update failed most likely due to another update concurrency conflict! Try update again with the new value in the database!
                if(affectedRows==0){
                    // If the row has been deleted, this SELECT returns nothing and the method ends
                    // without updating.
                    string selectSQL = "SELECT {0} FROM {1} WHERE {2} = @ID";
                    selectSQL = string.Format(selectSQL,
                            LocalEventsTableInfo.EventLastModificationTimeField,
                            LocalEventsTableInfo.TableName,
                            LocalEventsTableInfo.EventUIDField
                        );

                    using (FbCommand cmdSelect = conn.CreateCommand())
                    {
                        cmdSelect.CommandText = selectSQL;
                        cmdSelect.Parameters.Add("@ID", localEventID);
                        if (trans != null)
                            cmdSelect.Transaction = trans;

                        using (var resultSelect = cmdSelect.ExecuteReader())
                        {
                            while (resultSelect.Read())
                            {
                                originalLocalEvent.LastModification = resultSelect[LocalEventsTableInfo.EventLastModificationTimeField];
                                UpdateLocalEventModifiedDateInDatabase(trans, localEventID, ((DateTime)modifiedDate).AddSeconds(1), originalLocalEvent); //Wait 1 sec and try update again..
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// A recurring instance is not copied locally; only its sync link is removed and the local
        /// row is left as it is.
        /// </summary>
        private void UpdateLocalEventInDatabase(FbTransaction trans, LocalEvent localEvent, Event remoteEvent)
        {
            if (remoteEvent.RecurringEventId != null)
            {
                DeleteSyncTableRecord(trans, localEvent);
                return;
            }

            object localEventID = localEvent.UID;
            using (FbCommand cmd = conn.CreateCommand())
            {
                // Parameter names match those in GetUpdateLocalEventSQL, and optional ones are
                // added under the same conditions.
                cmd.CommandText = GetUpdateLocalEventSQL();
                cmd.Parameters.Add("@EVENT_START", remoteEvent.Start.Date == null ? XmlConvert.ToDateTime(remoteEvent.Start.DateTime, XmlDateTimeSerializationMode.Local) : XmlConvert.ToDateTime(remoteEvent.Start.Date, XmlDateTimeSerializationMode.Local));
                cmd.Parameters.Add("@EVENT_END", remoteEvent.End.Date == null ? XmlConvert.ToDateTime(remoteEvent.End.DateTime, XmlDateTimeSerializationMode.Local) : XmlConvert.ToDateTime(remoteEvent.End.Date, XmlDateTimeSerializationMode.Local));
                cmd.Parameters.Add("@EVENT_LASTMOD", XmlConvert.ToDateTime(remoteEvent.Updated, XmlDateTimeSerializationMode.Local));
                cmd.Parameters.Add("@ID", localEventID);

                if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventAlldayField))
                {
                    cmd.Parameters.Add("@EVENT_ALLDAY", remoteEvent.Start.Date != null);
                }
                if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventTitleField))
                {
                    cmd.Parameters.Add("@EVENT_TITLE", remoteEvent.Summary);
                }
                if (!string.IsNullOrEmpty(LocalEventsTableInfo.EventNotesField))
                {
                    cmd.Parameters.Add("@EVENT_NOTES", remoteEvent.Description);
                }

                if (trans != null)
                    cmd.Transaction = trans;

                cmd.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Deletes by the sync table's primary key, taken from the loaded SyncID.
        /// </summary>
        private void DeleteSyncTableRecord(FbTransaction trans, LocalEvent localEvent)
        {
            using (FbCommand cmd = conn.CreateCommand())
            {
                cmd.CommandText = string.Format(@"DELETE FROM {0} WHERE {0}.{1} = @ID",
                    SyncEventsTableInfo.TableName,
                    SyncEventsTableInfo.PK
                );
                cmd.Parameters.Add("@ID", localEvent.SyncID);
                cmd.Transaction = trans;
                cmd.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Every link also records CalendarGUID, which is what the load queries filter on.
        /// </summary>
        private void InsertSyncTableRecord(FbTransaction trans, object LocalEventID, object remoteEventID)
        {
            using (FbCommand cmd = conn.CreateCommand())
            {
                cmd.CommandText = string.Format(@"INSERT INTO {0} ({1}, {2}, {3} +EXTRA_USER_REF_FIELDS) VALUES (@LOCAL_EVENT_ID, @REMOTE_EVENT_ID, @REMOTE_CALENDAR_UID +EXTRA_USER_REF_PARAMS)",
                    SyncEventsTableInfo.TableName,
                    SyncEventsTableInfo.LocalEventUIDField,
                    SyncEventsTableInfo.RemoteEventUIDField,
                    SyncEventsTableInfo.RemoteCalendarUIDField
                );

                cmd.Parameters.Add("@LOCAL_EVENT_ID", LocalEventID);
                cmd.Parameters.Add("@REMOTE_EVENT_ID", remoteEventID);
                cmd.Parameters.Add("@REMOTE_CALENDAR_UID", CalendarGUID);

                var appendSQL = new AppendSQL();
                appendSQL.JoinExtraFields = "";
                appendSQL.ExtraValues = "";
                WillInsertSyncTableRecordToDatabase(appendSQL, cmd);

                // Hook output must begin with a comma, since it follows the third column and the
                // third value.
                cmd.CommandText = cmd.CommandText.Replace("+EXTRA_USER_REF_FIELDS", appendSQL.JoinExtraFields).Replace("+EXTRA_USER_REF_PARAMS", appendSQL.ExtraValues);

                cmd.Transaction = trans;
                cmd.ExecuteNonQuery();
            }
        }
    }
}
