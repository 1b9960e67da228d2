Imports System.Windows.Forms
Imports System.Xml.Linq
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' The calendar exchanges and the services the program starts on its own: the Outlook export of
' Tools, the Google Calendar sync worker, the automatic backup worker, and the update at start.
<Collection("MeldeRio main window")>
Public Class SyncAndUpdateTests
    Implements IClassFixture(Of MainWrkDatabase)

    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    Private Sub Execute(ByVal strSQL As String, ByVal objValue As Object)
        Using objCommand As New FbCommand(strSQL, CType(db.objDB.Connection, FbConnection))
            objCommand.Parameters.AddWithValue("@p", objValue)
            objCommand.ExecuteNonQuery()
        End Using
    End Sub

    Private Function NewAppointment(ByVal strEponimo As String, ByVal dtStart As Date) As MainWrk.cAstheniRandevou
        Dim objRandevou As New MainWrk.cAstheniRandevou With {.oObjDB = db.objDB, .IDAstheni = db.NewPatient(strEponimo).ID, .Simioseis = "",
            .Enarksi = dtStart.ToString("yyyy-MM-dd HH:mm:ss"), .Liksi = dtStart.AddMinutes(30).ToString("yyyy-MM-dd HH:mm:ss")}
        objRandevou.Insert()
        Return objRandevou
    End Function

    Private Shared ReadOnly strAppData As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

    ' The events of an iCalendar file whose summary is strSubject.
    Private Shared Function IcsEvents(ByVal strFile As String, ByVal strSubject As String) As Integer
        Return File.ReadAllLines(strFile).Count(Function(l) l = "SUMMARY:" & strSubject)
    End Function

    <Fact>
    Public Sub TheOutlookExportPutsBookedAppointmentsIntoOutlookOnceAndRemovesOneDeletedInTheProgram()
        ' A calendar of the user's own in Outlook (a subfolder of the calendar), so that nothing else on this machine is touched.
        Dim strName As String = "MeldeRio-" & Guid.NewGuid().ToString("N")
        Dim strFile As String = Path.Combine(strAppData, "Outlook", "Calendar", strName & ".ics")
        Directory.CreateDirectory(Path.GetDirectoryName(strFile))
        File.WriteAllText(strFile, "BEGIN:VCALENDAR" & vbCrLf & "VERSION:2.0" & vbCrLf & "END:VCALENDAR" & vbCrLf)
        Dim objFirst = NewAppointment("Εξαγωγής", Today.AddHours(9))
        Dim objSecond = NewAppointment("Διαγραφής", Today.AddHours(11))
        Try
            Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens)
                MeldeRioSession.LetTheServerWrite(FileIO.SpecialDirectories.AllUsersApplicationData)
                s.Click("BarExportData")
                Dim frm As frmExport = MeldeRioSession.Shown(s, Function() PubFrmExport)
                ' The backup before the sync stays ticked, as the screen opens, for the first export.
                s.OnUI(Sub() MeldeRioSession.Named(Of DevExpress.XtraEditors.ComboBoxEdit)(frm, "cbCalendarFolderPaths").SelectedItem = "\\Personal Folders\Calendar\" & strName)
                Dim Export = Sub(intRun As Integer)
                                 s.Post(Sub() MeldeRioSession.Named(Of DevExpress.XtraEditors.SimpleButton)(frm, "btnSynchronize").PerformClick())
                                 Assert.True(s.WaitFor(Function() s.Messages.Where(Function(m) m = rm.GetString("PROCESS_COMPLETED")).Count() = intRun OrElse s.Errors.Any(), 60), "Export " & intRun & ": " & String.Join(" | ", s.Messages))
                                 Assert.Empty(s.Errors)
                             End Sub
                Export(1)
                Assert.Equal({rm.GetString("PROCESS_COMPLETED")}, s.Messages)
                Assert.Equal(1, IcsEvents(strFile, "Εξαγωγής Ελένη"))
                Assert.Equal(1, IcsEvents(strFile, "Διαγραφής Ελένη"))
                Assert.Equal(1, db.Count("SELECT COUNT(*) FROM APPOINTMENTSYNCHELPER WHERE APPOINTMENTID = @p0", CInt(objSecond.ID)))
                ' The backup: SyncBackup\<timestamp>\DBackup.zip in the user's application data.
                Dim strBackups As String = Path.Combine(FileIO.SpecialDirectories.CurrentUserApplicationData, "SyncBackup")
                Using objZip As New IO.Compression.ZipArchive(File.OpenRead(Path.Combine(Directory.GetDirectories(strBackups).Single(), "DBackup.zip")))
                    Assert.Superset({"Database.fbk", "DataVersion.txt"}.ToHashSet(), objZip.Entries.Select(Function(z) z.FullName).ToHashSet())
                End Using
                ' The user clicks "Διαγραφή", and runs the other exports without the backup.
                s.OnUI(Sub()
                           Dim lnkDelete = MeldeRioSession.Named(Of DevExpress.XtraEditors.HyperLinkEdit)(frm, "HyperLinkDeleteBackup")
                           GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lnkDelete.MaskBox, {EventArgs.Empty})
                           MeldeRioSession.Named(Of DevExpress.XtraEditors.CheckEdit)(frm, "chBackupBeforeSync").Checked = False
                       End Sub)
                Assert.False(Directory.Exists(strBackups))
                ' Again: nothing is added twice.
                Export(2)
                Assert.Equal(1, IcsEvents(strFile, "Εξαγωγής Ελένη"))
                Assert.Equal(1, IcsEvents(strFile, "Διαγραφής Ελένη"))
                ' An appointment deleted in the program goes from Outlook, with its sync record.
                s.Click("BarAppointments")
                Dim objScheduler As DevExpress.XtraScheduler.SchedulerControl = Nothing
                Dim objApt As DevExpress.XtraScheduler.Appointment = Nothing
                Assert.True(s.WaitFor(Function()
                                          objScheduler = If(PubFrmAsthenisRandevou Is Nothing, Nothing, MeldeRioSession.AllControls(PubFrmAsthenisRandevou).OfType(Of DevExpress.XtraScheduler.SchedulerControl)().FirstOrDefault())
                                          objApt = If(objScheduler Is Nothing, Nothing, objScheduler.Storage.Appointments.Items.FirstOrDefault(Function(a) a.Subject = "Διαγραφής Ελένη"))
                                          Return objApt IsNot Nothing
                                      End Function), String.Join(" | ", s.Errors))
                ' The user picks it in the book and presses Delete.
                s.OnUI(Sub()
                           objScheduler.SelectedAppointments.Add(objApt)
                           GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(objScheduler, {New KeyEventArgs(Keys.Delete)})
                       End Sub)
                Assert.Equal(0, db.Count("SELECT COUNT(*) FROM ASTHENWNRANDEVOU WHERE ID = @p0", CInt(objSecond.ID)))
                Export(3)
                Assert.Equal(1, IcsEvents(strFile, "Εξαγωγής Ελένη"))
                Assert.Equal(0, IcsEvents(strFile, "Διαγραφής Ελένη"))
                Assert.Equal(0, db.Count("SELECT COUNT(*) FROM APPOINTMENTSYNCHELPER WHERE APPOINTMENTID = @p0", CInt(objSecond.ID)))
            End Using
        Finally
            File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub TheAutomaticBackupWritesItsBackupBesideTheDatabaseOnceItsInitialDelayHasPassed()
        Dim dtStart As Date = Now.AddSeconds(-1)
        Dim objBackups As New List(Of FileInfo)
        Dim strFolder As String = Path.Combine(Path.GetDirectoryName(db.objDB.Connection.Database), "Backup")
        MeldeRioSession.LetTheServerWrite(strFolder)
        Try
            Using s As New MeldeRioSession(db, Sub()
                                                   MeldeRioSession.NoStartupScreens()
                                                   PubObjNINI.Configs("Database").Set("AutomaticBackup", True)
                                               End Sub)
                Dim objWorker = s.OnUI(Function() AsyncServiceProvider.Workers.OfType(Of Elvovex.Async.FirebirdBackupWorker)().Single())
                ' The Backup folder beside the database.
                Assert.Equal(strFolder, objWorker.BackupFolder.FullName.TrimEnd("/"c))
                Dim NewBackups = Function() objWorker.BackupFolder.GetFiles(objWorker.ApplicationName & ".Database.*.bak").Where(Function(f) f.Name.EndsWith(".bak") AndAlso f.CreationTime >= dtStart).ToList()
                ' Nothing within the first four minutes of the worker's first run...
                Threading.Thread.Sleep(1000)
                Assert.NotNull(objWorker.FirstCallTime)
                Assert.Empty(NewBackups())
                ' ...and a backup once they have passed.
                objWorker.FirstCallTime = objWorker.FirstCallTime.Value.AddMinutes(-4)
                Assert.True(s.WaitFor(Function() NewBackups().Count = 1 OrElse s.Errors.Any(), 60), String.Join(" | ", s.Errors))
                objBackups = NewBackups()
                Assert.True(objBackups(0).Length > 0)
                Assert.Empty(s.Errors)
            End Using
        Finally
            objBackups.ForEach(Sub(f) f.Delete())
        End Try
    End Sub

    <Fact>
    Public Sub AStartWithANewVersionFlaggedAppliesItsUpdateScriptToTheDatabaseAndClearsTheFlag()
        ' The install root (the folder above the program's) holds Start.xms and the new version's
        ' folder, with its database and its UpdateSQLScript.sql.
        Dim strRoot As String = Path.GetDirectoryName(Path.GetDirectoryName(GetType(frmMain).Assembly.Location))
        Dim strStart As String = Path.Combine(strRoot, "Start.xms")
        Dim strNew As String = "MeldeRio-" & Guid.NewGuid().ToString("N")
        Dim strDatabase As String = Path.Combine(strRoot, strNew, "Data", "Database.fdb")
        Dim strLocal As String = "User=SYSDBA;Database=" & strDatabase & ";ServerType=1;ClientLibrary=libfbclient.so.2;Charset=UTF8;Dialect=3;Pooling=false"
        Dim bytStart As Byte() = If(File.Exists(strStart), File.ReadAllBytes(strStart), Nothing)
        Directory.CreateDirectory(Path.GetDirectoryName(strDatabase))
        ' Made as melderio.sh makes it: by SYSDBA, with the program's login in the RDB$ADMIN role.
        FbConnection.CreateDatabase(strLocal, 16384, True, True)
        Using objConnection As New FbConnection(strLocal)
            objConnection.Open()
            Call New FbCommand("GRANT RDB$ADMIN TO USER MELDERIO", objConnection).ExecuteNonQuery()
        End Using
        File.WriteAllText(Path.Combine(strRoot, strNew, "UpdateSQLScript.sql"), "CREATE TABLE UPDATE_CHECK (ID INTEGER);" & vbLf & "INSERT INTO UPDATE_CHECK (ID) VALUES (7);" & vbLf)
        File.WriteAllText(strStart, "<root><Run><Directory EXEPath=""net48"" EXEFilename=""MeldeRio.exe""/></Run>" &
                          "<Update><NewVersion Flag=""True"" EXEPath=""" & strNew & """ EXEFilename=""MeldeRio.exe""/></Update></root>")
        Try
            Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens, blnCheckUpdate:=True)
                Assert.Contains(rm.GetString("UPDATE_SUCCESSFUL"), s.Messages)
                Assert.Empty(s.Errors)
            End Using
            Using objConnection As New FbConnection(strLocal)
                objConnection.Open()
                Assert.Equal(7, CInt(New FbCommand("SELECT ID FROM UPDATE_CHECK", objConnection).ExecuteScalar()))
            End Using
            ' The flag is cleared and the new version is the one that runs.
            Dim objStart = XDocument.Load(strStart).Root
            Assert.Equal("False", objStart.Element("Update").Element("NewVersion").Attribute("Flag").Value)
            Assert.Equal(strNew, objStart.Element("Run").Element("Directory").Attribute("EXEPath").Value)
            Assert.Equal("net48", objStart.Element("Update").Element("PreviousVersionPath").Attribute("EXEPath").Value)
        Finally
            If bytStart Is Nothing Then File.Delete(strStart) Else File.WriteAllBytes(strStart, bytStart)
            FbConnection.ClearAllPools()
            Directory.Delete(Path.Combine(strRoot, strNew), True)
        End Try
    End Sub

    <Fact>
    Public Sub TheUpdateDataParameterRewritesTheCatalogueDataInEnglish()
        Assert.Equal(0, db.Count("SELECT COUNT(*) FROM TREATMENT_CATEGORIES WHERE DESCRIPTION = @p0", "Fillings"))
        ' The sample patients 100 and 101 that the data names, as a shipped database holds them.
        For Each intID As Integer In {100, 101}
            Execute("UPDATE ASTHENEIS SET ID = " & intID & " WHERE ID = @p", CInt(db.NewPatient("Δείγματος").ID))
        Next
        Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens, {"-updatedata", "en"})
            Assert.Empty(s.Errors)
        End Using
        Assert.Equal(1, db.Count("SELECT COUNT(*) FROM TREATMENT_CATEGORIES WHERE ID = 1 AND DESCRIPTION = @p0", "Fillings"))
        Assert.Equal(1, db.Count("SELECT COUNT(*) FROM APPOINTMENT_LABELS WHERE NAME = @p0", "URGENT"))
        Assert.Equal(1, db.Count("SELECT COUNT(*) FROM PROVIDERS WHERE ID = 200 AND NAME = @p0", "Secretariat"))
        Assert.Equal(1, db.Count("SELECT COUNT(*) FROM ASTHENEIS WHERE ID = 101 AND ONOMA = @p0", "Patient B"))
        ' The insurance carriers are replaced by the two of the English data.
        Assert.Equal(1, db.Count("SELECT COUNT(*) FROM ASFALISTIKATAMEIA WHERE DESCRIPTION = @p0", "Private"))
        Assert.Equal(1, db.Count("SELECT COUNT(*) FROM ASFALISTIKATAMEIA WHERE DESCRIPTION = @p0", "Insurance"))
        Assert.Equal(0, db.Count("SELECT COUNT(*) FROM ASFALISTIKATAMEIA WHERE DESCRIPTION = @p0", "Ιδιώτης"))
        ' The shipped payment methods take their English names.
        Assert.Equal(1, db.Count("SELECT COUNT(*) FROM PAYMENT_METHODS WHERE ID = 1 AND NAME = @p0", "Cash"))
    End Sub

    ' The calendar sync that the practice settings turn on (the refresh token of the sign-in and the
    ' calendar chosen saved with them). The worker gets the sync details of the calendar service
    ' from the subscription service, a licensing server that refuses here, so the sync ends there.
    <Fact>
    Public Sub TheGoogleCalendarSyncRunsFromTheStartWhenTheSettingsTurnItOnAndNotOtherwise()
        Dim objPractice As New MainWrk.cPracticeInfo(db.objDB)
        For Each blnOn As Boolean In {True, False}
            objPractice.LoadPracticeInfoData()
            objPractice.GoogleCalendarSyncFlag = blnOn
            objPractice.GooglePassword = "refresh-token-of-the-sign-in"
            objPractice.GoogleCalendarGUID = "primary"
            objPractice.ApothikefsiStoixeiwn()
            Using s As New MeldeRioSession(db, Sub()
                                                   PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False)
                                                   PubObjNINI.Configs("Settings").Set("RecallsCheckAtStartup", False)
                                               End Sub)
                Dim objWorker = s.OnUI(Function() AsyncServiceProvider.GetFirstWorker(Of GoogleCalendarSyncWorker)())
                If blnOn Then
                    ' The appointment book, open from the start, shows the sync button with the outcome of the worker's first run.
                    Assert.True(s.WaitFor(Function() PubFrmAsthenisRandevou IsNot Nothing AndAlso CalendarSyncButton().Visibility = DevExpress.XtraBars.BarItemVisibility.Always AndAlso
                                              CalendarSyncButton().Caption.StartsWith(rm.GetString("ERROR_GOOGLE_CALENDAR_SYNC"))), String.Join(" | ", s.Errors))
                    Assert.Contains("Connection refused", s.OnUI(Function() CalendarSyncButton().Hint))
                    Assert.False(objWorker.Disabled)
                Else
                    Threading.Thread.Sleep(1000)
                    Assert.True(objWorker.Disabled)
                    Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Never, s.OnUI(Function() CalendarSyncButton().Visibility))
                End If
                Assert.Empty(s.Errors)
            End Using
        Next
    End Sub

    ' The sync with the subscription service answered: GetSyncInfo is answered by a listener of the
    ' test's own with an interval and a client ID and secret of its own, encrypted as the program
    ' decrypts them. The calendar store of the stand-in starts empty and is put back at the end.
    <Fact>
    Public Sub TheGoogleCalendarSyncMovesAppointmentsBothWaysWhenTheSubscriptionServiceAnswers()
        Dim objCrypto As New GenLib.cCryptography
        Dim Encrypted = Function(strValue As String) objCrypto.EncryptString(strValue, "YOUR_ENCRYPTION_KEY", "YOUR_ENCRYPTION_SALT")
        Dim objListener As New Net.HttpListener
        Dim strUrl As String = AnswerGetSyncInfo(objListener, {"", "2000", Encrypted("MeldeRio test client"), Encrypted("MeldeRio test secret")})
        Const SETTING As String = "MeldeRio_rennerix_com_Subscriptions_SubscriptionsWS"
        Dim objSettings = CType(GetType(frmMain).Assembly.GetType("MeldeRio.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        Dim strShippedUrl As String = CStr(objSettings(SETTING))
        Dim strStore As String = Path.Combine(strAppData, "GoogleCalendar", "calendars.xml")
        Dim bytStore As Byte() = If(File.Exists(strStore), File.ReadAllBytes(strStore), Nothing)
        If bytStore IsNot Nothing Then File.Delete(strStore)
        Dim objPractice As New MainWrk.cPracticeInfo(db.objDB)
        Try
            ' Another client of the same account's calendar, the one the options list.
            Dim objOther As New Elvovex.Synchronization.GoogleCalendarSynchronizer With {.ClientIdentifier = "MeldeRio test client", .RefreshToken = "refresh-token-of-the-sign-in"}
            objOther.Authenticate()
            Dim strCalendar As String = objOther.GetCalendarList().Single().Id
            Dim StoreEvents = Function(strSummary As String) objOther.CalService.Events.List(strCalendar).Fetch().Items.Where(Function(ev) ev.Summary = strSummary).ToList()
            objPractice.LoadPracticeInfoData()
            objPractice.GoogleCalendarSyncFlag = True
            objPractice.GooglePassword = "refresh-token-of-the-sign-in"
            objPractice.GoogleCalendarGUID = strCalendar
            objPractice.GoogleCalendarDaysBefore = 7
            objPractice.GoogleCalendarDaysAfter = 30
            objPractice.ApothikefsiStoixeiwn()
            ' Booked tomorrow for a known patient, in the doctor's column.
            Dim dtStart As Date = Today.AddDays(1).AddHours(9)
            Dim objRandevou As New MainWrk.cAstheniRandevou With {.oObjDB = db.objDB, .IDAstheni = db.NewPatient("Συγχρονισμού").ID, .Simioseis = "Καθαρισμός",
                .Enarksi = dtStart.ToString("yyyy-MM-dd HH:mm:ss"), .Liksi = dtStart.AddMinutes(30).ToString("yyyy-MM-dd HH:mm:ss")}
            objRandevou.Insert()
            db.Scalar("UPDATE ASTHENWNRANDEVOU SET PROVIDERID = @p0 WHERE ID = @p1", 100, CInt(objRandevou.ID))
            Using s As New MeldeRioSession(db, Sub()
                                                   PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False)
                                                   PubObjNINI.Configs("Settings").Set("RecallsCheckAtStartup", False)
                                                   PubObjNINI.Configs("Randevou").Set("GoogleCalendar_SyncWorkerInterval", 500)
                                                   PubObjNINI.Configs("Randevou").Set("GoogleCalendar_SyncWorkerInitialDelay", 0)
                                                   objSettings(SETTING) = strUrl
                                               End Sub)
                Dim objWorker = s.OnUI(Function() AsyncServiceProvider.GetFirstWorker(Of GoogleCalendarSyncWorker)())
                ' The book, open from the start, shows the first run done.
                Assert.True(s.WaitFor(Function() PubFrmAsthenisRandevou IsNot Nothing AndAlso CalendarSyncButton().Caption = rm.GetString("CALENDAR_IS_SYNCHRONIZED")),
                            s.OnUI(Function() If(PubFrmAsthenisRandevou Is Nothing, "", CalendarSyncButton().Hint)))
                Assert.Equal(2000.0, objWorker.Interval)
                Dim objEvent = StoreEvents("Συγχρονισμού Ελένη").Single()
                Assert.Equal("Καθαρισμός", objEvent.Description)
                Assert.Equal(db.Scalar("SELECT NAME FROM PROVIDERS WHERE ID = @p0", 100), objEvent.Location)
                Assert.Equal(dtStart, Xml.XmlConvert.ToDateTime(objEvent.Start.DateTime, Xml.XmlDateTimeSerializationMode.Local))
                ' An event that the other client adds comes back as an appointment of no known patient.
                objOther.CalService.Events.Insert(New Google.Apis.Calendar.v3.Data.Event With {.Summary = "Τηλεφωνική υπενθύμιση", .Description = "Να φέρει τις ακτινογραφίες",
                    .Start = New Google.Apis.Calendar.v3.Data.EventDateTime With {.DateTime = Xml.XmlConvert.ToString(dtStart.AddHours(3), Xml.XmlDateTimeSerializationMode.Local)},
                    .End = New Google.Apis.Calendar.v3.Data.EventDateTime With {.DateTime = Xml.XmlConvert.ToString(dtStart.AddHours(4), Xml.XmlDateTimeSerializationMode.Local)}}, strCalendar).Fetch()
                Dim strNotes As String = "Τηλεφωνική υπενθύμιση" & vbCrLf & "Να φέρει τις ακτινογραφίες"
                Const NOTES_SQL As String = "SELECT COUNT(*) FROM ASTHENWNRANDEVOU WHERE CAST(SIMIOSEIS AS VARCHAR(200)) = @p0"
                Assert.True(s.WaitFor(Function() db.Count(NOTES_SQL, strNotes) > 0), CalendarSyncButton().Hint)
                Assert.Equal(-1, CInt(db.Scalar("SELECT IDASTHENI FROM ASTHENWNRANDEVOU WHERE CAST(SIMIOSEIS AS VARCHAR(200)) = @p0", strNotes)))
                ' A run that began after the one that brought it back adds nothing twice, either way (the
                ' worker notes the end of each run; a run under way holds Date.MaxValue).
                For intRun As Integer = 1 To 2
                    Dim dtNow As Date = Now
                    Assert.True(s.WaitFor(Function() objWorker.LastTimeCalled > dtNow AndAlso objWorker.LastTimeCalled < Date.MaxValue), CalendarSyncButton().Hint)
                Next
                Assert.Single(StoreEvents("Συγχρονισμού Ελένη"))
                Assert.Single(StoreEvents("Τηλεφωνική υπενθύμιση"))
                Assert.Equal(1, db.Count(NOTES_SQL, strNotes))
                Assert.Equal(1, db.Count("SELECT COUNT(*) FROM APPOINTMENTSYNCHELPER WHERE APPOINTMENTID = @p0 AND CALENDARPATH = @p1", CInt(objRandevou.ID), strCalendar))
                Assert.Equal(rm.GetString("CALENDAR_IS_SYNCHRONIZED"), s.OnUI(Function() CalendarSyncButton().Caption))
                Assert.Empty(s.Errors)
            End Using
        Finally
            objListener.Close()
            objSettings(SETTING) = strShippedUrl
            objPractice.LoadPracticeInfoData()
            objPractice.GoogleCalendarSyncFlag = False
            objPractice.ApothikefsiStoixeiwn()
            If bytStore Is Nothing Then File.Delete(strStore) Else File.WriteAllBytes(strStore, bytStore)
        End Try
    End Sub

    ' The appointment book's sync button (a field of the book's control).
    Private Shared Function CalendarSyncButton() As DevExpress.XtraBars.BarItem
        Return CType(GetType(ctlAppointments).GetProperty("BarButtonCalendarSync", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                     GetValue(MeldeRioSession.AllControls(PubFrmAsthenisRandevou).OfType(Of ctlAppointments)().First()), DevExpress.XtraBars.BarItem)
    End Function

    ' The subscription service's reply to GetSyncInfo (SOAP 1.1, document/literal, wrapped) with
    ' strValues, given to every request by objListener on a free port of 127.0.0.1 until it is
    ' closed. Returns the service's URL there.
    Private Shared Function AnswerGetSyncInfo(ByVal objListener As Net.HttpListener, ByVal strValues As String()) As String
        Dim objPort As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        objPort.Start()
        Dim strRoot As String = "http://127.0.0.1:" & CType(objPort.LocalEndpoint, Net.IPEndPoint).Port & "/"
        objPort.Stop()
        objListener.Prefixes.Add(strRoot)
        objListener.Start()
        Dim soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
        Dim tns As XNamespace = "http://tempuri.org/"
        Dim bytReply As Byte() = Text.Encoding.UTF8.GetBytes(New XElement(soap + "Envelope", New XElement(soap + "Body", New XElement(tns + "GetSyncInfoResponse",
            New XElement(tns + "GetSyncInfoResult", strValues.Select(Function(v) New XElement(tns + "string", v)))))).ToString())
        Dim objThread As New Threading.Thread(Sub()
                                                 Try
                                                     While True
                                                         Dim objContext As Net.HttpListenerContext = objListener.GetContext()
                                                         objContext.Response.ContentType = "text/xml; charset=utf-8"
                                                         objContext.Response.OutputStream.Write(bytReply, 0, bytReply.Length)
                                                         objContext.Response.Close()
                                                     End While
                                                 Catch ex As Exception
                                                     ' The listener is closed.
                                                 End Try
                                             End Sub) With {.IsBackground = True}
        objThread.Start()
        Return strRoot & "WebServices/SubscriptionsWS.asmx"
    End Function
End Class
