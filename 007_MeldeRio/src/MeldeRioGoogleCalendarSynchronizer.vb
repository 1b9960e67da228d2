' Keeps the appointments table ASTHENWNRANDEVOU and a Google Calendar in step in both directions
' by overriding hooks of a generic synchronizer base class. The constructor tells the base class
' which local tables and columns to use. The load hooks add patient, provider and operatory joins,
' and the remote-event hook turns those columns into summary, description and location. The
' local-event hooks reshape the remote summary and description, and the insert hooks add fixed
' extra columns to the base INSERT statements. GoogleCalendarSyncWorker owns one synchronizer and
' runs a synchronization each time it fires, and SetSyncronizationSettings refreshes calendar
' settings and, when flagged, client credentials.
Imports Google.Apis.Calendar.v3.Data
Imports Elvovex.Synchronization
Imports MainWrk.modEnums
Imports System.Data
Imports System.Globalization
Imports Elvovex.Async

''' <summary>
''' Each Boolean hook here edits the event it is given and returns True.
''' </summary>
Public Class MeldeRioGoogleCalendarSynchronizer
    Inherits GoogleCalendarSynchronizer
    Public Sub New()
        ' Settings come from the Randevou config section. If a key is missing, the application
        ' name falls back to PubAppName and the multi-user timeout to 5 * 60 * 1000 = 300000.
        Me.ApplicationName = PubObjNINI.Configs("Randevou").GetString("GoogleCalendar_ApplicationName", PubAppName)
        Me.MultiUserSyncTimeout = PubObjNINI.Configs("Randevou").GetDouble("GoogleCalendar_MultiUserSyncTimeout", 5 * 60 * 1000)
        ' These names tell the base class which ASTHENWNRANDEVOU columns hold the all-day flag,
        ' end, start, unique ID, notes and last-modification time, so renaming a column means
        ' changing it here.
        Me.LocalEventsTableInfo.TableName = "ASTHENWNRANDEVOU"
        Me.LocalEventsTableInfo.EventAlldayField = "ALLDAY"
        Me.LocalEventsTableInfo.EventEndField = "LIKSI"
        Me.LocalEventsTableInfo.EventStartField = "ENARKSI"
        Me.LocalEventsTableInfo.EventUIDField = "ID"
        Me.LocalEventsTableInfo.EventNotesField = "SIMIOSEIS"
        Me.LocalEventsTableInfo.EventLastModificationTimeField = "LASTMODIFICATIONTIME"

        ' APPOINTMENTSYNCHELPER links a local appointment ID to a remote event; the remote event
        ' and calendar identifiers are kept in OUTLOOKENTRYID and CALENDARPATH.
        Me.SyncEventsTableInfo.TableName = "APPOINTMENTSYNCHELPER"
        Me.SyncEventsTableInfo.LocalEventUIDField = "APPOINTMENTID"
        Me.SyncEventsTableInfo.RemoteEventUIDField = "OUTLOOKENTRYID"
        Me.SyncEventsTableInfo.RemoteCalendarUIDField = "CALENDARPATH"
        Me.SyncEventsTableInfo.PK = "ID"
    End Sub
    ''' <summary>
    ''' Creation and update share one mapping, so a remote event gets the same summary, description
    ''' and location whether it is new or changed.
    ''' </summary>
    Public Overrides Function WillCreateRemoteEvent(ByVal localEvent As Elvovex.Synchronization.LocalEvent, ByVal remoteEvent As Google.Apis.Calendar.v3.Data.Event) As Boolean
        Return WillCreate_or_Update_RemoteEvent(localEvent, remoteEvent)
    End Function
    Public Overrides Function WillUpdateRemoteEvent(ByVal localEvent As Elvovex.Synchronization.LocalEvent, ByVal remoteEvent As Google.Apis.Calendar.v3.Data.Event) As Boolean
        Return WillCreate_or_Update_RemoteEvent(localEvent, remoteEvent)
    End Function

    ''' <summary>
    ''' IDASTHENI above 0 means a known patient: the summary is built from the patient's names and
    ''' titles and the notes become the description. Any other value splits the notes instead.
    ''' Events inserted from Google get IDASTHENI -1 in WillInsertLocalEventToDatabase, so they take
    ''' the notes-splitting branch.
    ''' </summary>
    Private Function WillCreate_or_Update_RemoteEvent(ByVal localEvent As Elvovex.Synchronization.LocalEvent, ByVal remoteEvent As Google.Apis.Calendar.v3.Data.Event) As Boolean
        Dim IdAsthenhs As Integer = localEvent.Columns("IDASTHENI")
        Dim AsthenhsFirstName As String
        Dim AsthenhsLastName As String
        Dim NameAndFirstTitleStr As String
        If IdAsthenhs > 0 Then 'Sthn periptvsh pou einai enas gnvstos asthenhs

            ' If the LEFT JOIN found no patient or the value is not a String, TryCast gives
            ' Nothing and the "" prefix turns it into an empty string.
            AsthenhsFirstName = "" & TryCast(localEvent.Columns("ONOMA"), String)
            AsthenhsLastName = "" & TryCast(localEvent.Columns("EPONIMO"), String)


            ' VB array bounds are upper indexes, so this holds four slots, 0 to 3; PERTIL1..4 pair
            ' with TIL1..4 by position.
            Dim PtoList(3) As String
            PtoList(0) = "" & TryCast(localEvent.Columns("PERTIL1"), String)
            PtoList(1) = "" & TryCast(localEvent.Columns("PERTIL2"), String)
            PtoList(2) = "" & TryCast(localEvent.Columns("PERTIL3"), String)
            PtoList(3) = "" & TryCast(localEvent.Columns("PERTIL4"), String)
            Dim Titles(3) As String
            Titles(0) = "" & TryCast(localEvent.Columns("TIL1"), String)
            Titles(1) = "" & TryCast(localEvent.Columns("TIL2"), String)
            Titles(2) = "" & TryCast(localEvent.Columns("TIL3"), String)
            Titles(3) = "" & TryCast(localEvent.Columns("TIL4"), String)

            NameAndFirstTitleStr = GenLib.modShared.MakeSearatedString(Titles, PtoList, "", " , ")
            ' A nonblank combined title text T becomes (T); blank text is left as it is.
            If NameAndFirstTitleStr.Trim <> "" Then
                NameAndFirstTitleStr = String.Format("({0})", NameAndFirstTitleStr)
            End If

            ' Example: last name L, first name F and titles (T) give "L F (T)". With no titles,
            ' Trim removes the trailing spaces and leaves "L F".
            remoteEvent.Summary = Trim(AsthenhsLastName & " " & AsthenhsFirstName & " " & NameAndFirstTitleStr)
            ' Notes pass through unchanged; a non-string value gives Nothing.
            remoteEvent.Description = TryCast(localEvent.Notes, String)

        Else 'Sthn periptvsh pou einai enas negnvstos asthenhs (zhtei kai summary kai description

            Dim Notes As String = "" & TryCast(localEvent.Notes, String)
            ' Split always returns at least one element. Example: A, newline, B, newline, C gives
            ' summary A and description B, newline, C. Text with no line break, including empty
            ' notes, becomes the whole summary with no description.
            Dim SummaryAndDescription() As String = Notes.Split(New String() {Environment.NewLine}, StringSplitOptions.None)

            If SummaryAndDescription.Length > 1 Then
                remoteEvent.Summary = SummaryAndDescription(0)
                remoteEvent.Description = String.Join(Environment.NewLine, SummaryAndDescription, 1, SummaryAndDescription.Length - 1)
            ElseIf SummaryAndDescription.Length = 1 Then
                remoteEvent.Summary = SummaryAndDescription(0)
                remoteEvent.Description = Nothing
            End If
        End If


        ' The provider and operatory name columns exist only because both load hooks install the
        ' joins in WillLoadLocalOrRemoteEventsFromDatabase.
        remoteEvent.Location = GetProvAndOperAbbrString(localEvent.Columns("PROVIDER_NAME"), localEvent.Columns("OPERATORY_NAME"))

        Return True
    End Function

    Public Overrides Sub WillInsertLocalEventToDatabase(ByVal appendSQL As Elvovex.Synchronization.AppendSQL, ByVal command As System.Data.IDbCommand, ByVal eventEntry As Google.Apis.Calendar.v3.Data.Event)
        ' These strings are appended after the base column and value lists, so they start with a
        ' comma, and each @CUSTOM_ name must match a parameter added below.
        appendSQL.JoinExtraFields = ",CREATIONTIME, KATASTASI, AUTODELETE, AUTOKATASTASI, IDASTHENI"
        appendSQL.ExtraValues = ", @CUSTOM_CREATIONTIME, @CUSTOM_KATASTASI, @CUSTOM_AUTODELETE, @CUSTOM_AUTOKATASTASI, @CUSTOM_IDASTHENI"

        Dim CreationTimePrm As IDataParameter = command.CreateParameter
        ' The remote event's last update time is stored as the local creation time.
        CreationTimePrm.Value = eventEntry.Updated
        CreationTimePrm.ParameterName = "@CUSTOM_CREATIONTIME"
        command.Parameters.Add(CreationTimePrm)

        Dim KatastasiRandePrm As IDataParameter = command.CreateParameter
        KatastasiRandePrm.Value = KatastasiRandevou.Anenergo ' Den tha mporoyse na einai katastashs epi8umhths den kanei add stis epi8umhtes epafes
        KatastasiRandePrm.ParameterName = "@CUSTOM_KATASTASI"
        command.Parameters.Add(KatastasiRandePrm)

        Dim AutoDeletePrm As IDataParameter = command.CreateParameter
        AutoDeletePrm.Value = False
        AutoDeletePrm.ParameterName = "@CUSTOM_AUTODELETE"
        command.Parameters.Add(AutoDeletePrm)

        Dim AutoKatastasiPrm As IDataParameter = command.CreateParameter
        AutoKatastasiPrm.Value = 1
        AutoKatastasiPrm.ParameterName = "@CUSTOM_AUTOKATASTASI"
        command.Parameters.Add(AutoKatastasiPrm)

        Dim IdAsthenhsPrm As IDataParameter = command.CreateParameter
        ' -1 marks the appointment as having no known patient. On later syncs this sends it
        ' through the notes-based branches of WillCreate_or_Update_RemoteEvent and
        ' WillUpdateLocalEvent.
        IdAsthenhsPrm.Value = -1
        IdAsthenhsPrm.ParameterName = "@CUSTOM_IDASTHENI"
        command.Parameters.Add(IdAsthenhsPrm)

    End Sub

    Public Overrides Sub WillLoadLocalEventsFromDatabase(ByVal appendSQL As Elvovex.Synchronization.AppendSQL)
        ' Local and remote loads share the same joins, so the patient, provider and operatory
        ' columns are present whichever side the event is read from.
        WillLoadLocalOrRemoteEventsFromDatabase(appendSQL)
    End Sub

    Public Overrides Function WillCreateLocalEvent(ByVal remoteEvent As Google.Apis.Calendar.v3.Data.Event) As Boolean
        ' Summary and description are folded into Description as a first line plus the rest, the
        ' layout the notes-splitting branch of WillCreate_or_Update_RemoteEvent takes apart again.
        ' LF breaks become CRLF, so x LF y turns into x CRLF y.
        Dim NotesSummary As String = "" & remoteEvent.Summary
        Dim NotesDescription As String = "" & remoteEvent.Description
        'Fernei to description ws extra filds gia na mporei na 1doume an 8a xreiastei na allaksoyme 
        'to synthetis kai an 8a kanoyme akyrvsh ths diagrafhs
        remoteEvent.Description = NotesSummary & vbCrLf & NotesDescription.Replace(vbLf, vbCrLf)
        Return True
    End Function

    Public Overrides Function WillUpdateLocalEvent(ByVal localEvent As Elvovex.Synchronization.LocalEvent, ByVal remoteEvent As Google.Apis.Calendar.v3.Data.Event) As Boolean
        ' This is the same IDASTHENI test as on the remote side, so an event keeps one text layout
        ' in both directions.
        Dim IdAsthenhs As Integer = localEvent.Columns("IDASTHENI")

        Dim NotesSummary As String = "" & remoteEvent.Summary
        Dim NotesDescription As String = "" & remoteEvent.Description

        If IdAsthenhs < 1 Then 'Sthn periptvsh pou den einai enas gnvstos asthenhs (zhtei kai summary kai description
            'Fernei to description ws extra filds gia na mporei na 1doume an 8a xreiastei na allaksoyme 
            'to synthetis kai an 8a kanoyme akyrvsh ths diagrafhs
            remoteEvent.Description = NotesSummary & vbCrLf & NotesDescription.Replace(vbLf, vbCrLf)
        Else
            ' For a known patient the summary is rebuilt from patient data on the way out, so only
            ' the description is kept.
            remoteEvent.Description = NotesDescription.Replace(vbLf, vbCrLf)
        End If

        Return True
    End Function

    Public Overrides Sub WillLoadRemoteEventsFromDatabase(ByVal appendSQL As Elvovex.Synchronization.AppendSQL)
        WillLoadLocalOrRemoteEventsFromDatabase(appendSQL)
    End Sub

    Public Sub WillLoadLocalOrRemoteEventsFromDatabase(ByVal appendSQL As Elvovex.Synchronization.AppendSQL)
        ' PROVIDERS is joined twice, the second time under alias OPERATORIES on OPERATORYID. The
        ' column aliases keep the two NAME and ABBREVIATION columns apart.
        appendSQL.JoinExtraFields = ", ASTHENEIS.EPONIMO, ASTHENEIS.ONOMA, IDASTHENI, ASTHENEIS.PERTIL1, ASTHENEIS.PERTIL2, ASTHENEIS.PERTIL3, ASTHENEIS.PERTIL4," &
                                    "ASTHENEIS.TIL1, ASTHENEIS.TIL2, ASTHENEIS.TIL3, ASTHENEIS.TIL4," &
                                    "PROVIDERS.NAME PROVIDER_NAME, PROVIDERS.ABBREVIATION PROVIDER_ABBREVIATION, OPERATORIES.NAME OPERATORY_NAME, OPERATORIES.ABBREVIATION OPERATORY_ABBREVIATION"
        ' LEFT JOINs keep appointments that lack a patient, provider or operatory; their joined
        ' columns then come back empty.
        appendSQL.JoinExtraSQL = "LEFT JOIN ASTHENEIS ON ASTHENEIS.ID = ASTHENWNRANDEVOU.IDASTHENI " &
                                " LEFT JOIN PROVIDERS  PROVIDERS ON PROVIDERS.ID=ASTHENWNRANDEVOU.PROVIDERID " &
                                " LEFT JOIN PROVIDERS  OPERATORIES ON OPERATORIES.ID=ASTHENWNRANDEVOU.OPERATORYID "

    End Sub

    Public Overrides Sub WillInsertSyncTableRecordToDatabase(ByVal appendSQL As Elvovex.Synchronization.AppendSQL, ByVal command As System.Data.IDbCommand)
        ' Each new sync-link row gets an empty USERID and OPERATION 0, and the parameter names
        ' must match ExtraValues.
        appendSQL.JoinExtraFields = ", USERID, OPERATION"
        appendSQL.ExtraValues = ", @EXTRA_SYNC_USERID, @EXTRA_SYNC_OPERATION"

        Dim UserIdPrm As IDataParameter = command.CreateParameter
        UserIdPrm.Value = ""
        UserIdPrm.ParameterName = "@EXTRA_SYNC_USERID"
        command.Parameters.Add(UserIdPrm)

        Dim OperationPrm As IDataParameter = command.CreateParameter
        OperationPrm.Value = 0
        OperationPrm.ParameterName = "@EXTRA_SYNC_OPERATION"
        command.Parameters.Add(OperationPrm)


    End Sub
    ''' <summary>
    ''' This method loads general settings related to synchronization, which may be different
    ''' for some deriving classes.
    ''' </summary>
    Public Overrides Sub SetSyncronizationSettings()
        ' The assignments below run after the base settings, so they are the values in force for
        ' these properties.
        MyBase.SetSyncronizationSettings()

        Dim ConnString As String
        Dim LocalDBFace As DataWrk.cData
        ' PubObjDB is shared, so its connection string and a clone of its DBFace are read under
        ' one lock, and the copies are used afterwards without holding it.
        SyncLock PubObjDB
            ConnString = PubObjDB.Connection.ConnectionString
            LocalDBFace = PubObjDB.DBFace.Clone
        End SyncLock
        ' A connection is created on the clone with the copied string and then closed and disposed
        ' straight away; only ConnString is kept.
        LocalDBFace.CreateConnection(ConnString, False)
        LocalDBFace.Connection.Close()
        LocalDBFace.Connection.Dispose()
        LocalDBFace = Nothing

        ' The service call for client ID, secret and interval runs only while
        ' ShouldLoadSyncSettings is set, for example after the worker has been disabled.
        If ShouldLoadSyncSettings Then
            LoadGoogleClientIDAndSecret()
        End If
        ' Refresh token, calendar ID and the DaysBefore/DaysAfter range are read again from
        ' practice info on every call.
        Me.RefreshToken = PubPracticeInfo.GooglePassword
        Me.CalendarGUID = PubPracticeInfo.GoogleCalendarGUID
        Me.DaysBefore = PubPracticeInfo.GoogleCalendarDaysBefore
        Me.DaysAfter = PubPracticeInfo.GoogleCalendarDaysAfter
        Me.ConnectionString = ConnString
    End Sub

    ''' <summary>
    ''' Sends app name, version, product serial, multi-user flag, culture and sync type to the
    ''' subscription service, each encrypted with the same key and salt. It adds a hash of the first
    ''' three encrypted values. In the reply, element 1 is the sync interval, and elements 2 and 3
    ''' are the client ID and secret, decrypted with the same key and salt.
    ''' </summary>
    Private Sub LoadGoogleClientIDAndSecret()
        Dim SWs As New rennerix_com_Subscriptions.SubscriptionsWS
        Dim cc As New GenLib.cCryptography
        Dim simpletxtkey As String = "YOUR_ENCRYPTION_KEY"
        Dim simpletxtsalt As String = "YOUR_ENCRYPTION_SALT"
        Dim AppName As String = cc.EncryptString(PubAppName, simpletxtkey, simpletxtsalt)
        Dim AppVersion As String = cc.EncryptString(System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString, simpletxtkey, simpletxtsalt)
        Dim ProductSerial As String = cc.EncryptString(PubLicense.ProductID, simpletxtkey, simpletxtsalt)
        Dim MultiUserAccess As String = cc.EncryptString(Me.MultiUserSync.ToString(), simpletxtkey, simpletxtsalt)
        Dim CultureName As String = cc.EncryptString(CultureInfo.CurrentCulture.Name, simpletxtkey, simpletxtsalt)
        Dim SyncTypeParam As String = cc.EncryptString("calendar", simpletxtkey, simpletxtsalt)

        ' The hash covers the encrypted strings joined in this order, so changing the order or the
        ' encryption changes Secret.
        Dim Secret As String = cc.GenerateMD5Hash(AppName & AppVersion & ProductSerial)

        Dim ReturnValues() As String = SWs.GetSyncInfo(New String() {AppName, AppVersion, ProductSerial, MultiUserAccess, CultureName, SyncTypeParam, Secret})
        Dim GoogleSyncInterval As String = ReturnValues(1)
        Dim ClientID As String = cc.DecryptString(ReturnValues(2), simpletxtkey, simpletxtsalt)
        Dim ClientSecret As String = cc.DecryptString(ReturnValues(3), simpletxtkey, simpletxtsalt)

        Me.ClientIdentifier = ClientID
        Me.ClientSecret = ClientSecret

        AsyncServiceProvider.GetFirstWorker(Of GoogleCalendarSyncWorker)().Interval = Convert.ToDouble(GoogleSyncInterval)
    End Sub
End Class

''' <summary>
''' Background worker that owns one synchronizer and runs a full synchronization each time it fires.
''' </summary>
Public Class GoogleCalendarSyncWorker
    Inherits Worker

    Private _GCalSync As MeldeRioGoogleCalendarSynchronizer

    Public Property GCalSync As MeldeRioGoogleCalendarSynchronizer
        Get
            Return _GCalSync
        End Get
        Set(value As MeldeRioGoogleCalendarSynchronizer)
            _GCalSync = value
        End Set
    End Property

    Public Sub New()
        GCalSync = New MeldeRioGoogleCalendarSynchronizer
        ' Defaults are an interval of 10000 and an initial delay of 0 when the Randevou keys are
        ' missing; LoadGoogleClientIDAndSecret can replace the interval later.
        Me.Interval = PubObjNINI.Configs("Randevou").GetDouble("GoogleCalendar_SyncWorkerInterval", 10000)
        Me.InitialDelay = PubObjNINI.Configs("Randevou").GetDouble("GoogleCalendar_SyncWorkerInitialDelay", 0)
    End Sub

    Public Overrides Sub [Stop]()
        ' Stops the worker first, then the synchronizer's synchronization.
        MyBase.[Stop]()
        GCalSync.StopSynchronization()
    End Sub
    'Befor enabling we should activate reload global sync settings bcs Worker Interval could have been changed
    Public Overrides Property Disabled As Boolean
        Get
            Return MyBase.Disabled
        End Get
        Set(value As Boolean)
            ' Disabling sets ShouldLoadSyncSettings, so the next SetSyncronizationSettings call
            ' fetches credentials and interval again; enabling leaves the flag unchanged.
            If value Then
                GCalSync.ShouldLoadSyncSettings = True
            End If
            MyBase.Disabled = value
        End Set
    End Property

    Public Overrides Function DoWork() As WorkerDoneEventArgs
        ' The synchronization results travel in the returned Tag.
        Dim syncResults = GCalSync.StartSynchronization()
        Dim workerArgs As New WorkerDoneEventArgs
        workerArgs.Tag = syncResults

        Return workerArgs

    End Function
End Class
