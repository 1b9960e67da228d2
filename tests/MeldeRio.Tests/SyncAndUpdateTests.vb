Imports System.Windows.Forms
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

    Private Shared Sub NoStartupScreens()
        PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False)
        PubObjNINI.Configs("Settings").Set("LoadAppointmentsOnStartup", False)
        PubObjNINI.Configs("Settings").Set("RecallsCheckAtStartup", False)
    End Sub

    Private Shared Function Named(Of T As Control)(ByVal objParent As Control, ByVal strName As String) As T
        Return MeldeRioSession.AllControls(objParent).OfType(Of T)().First(Function(c) c.Name = strName)
    End Function

    Private Shared Function Shown(Of T As Form)(ByVal s As MeldeRioSession, ByVal getForm As Func(Of T)) As T
        Dim frm As T = Nothing
        Assert.True(s.WaitFor(Function()
                                  frm = getForm()
                                  Return frm IsNot Nothing AndAlso frm.Visible
                              End Function), GetType(T).Name & " did not show: " & String.Join(" | ", s.Errors))
        Return frm
    End Function

    Private Function Count(ByVal strSQL As String, ByVal objValue As Object) As Integer
        Using objCommand As New FbCommand(strSQL, CType(db.objDB.Connection, FbConnection))
            objCommand.Parameters.AddWithValue("@p", objValue)
            Return Convert.ToInt32(objCommand.ExecuteScalar())
        End Using
    End Function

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
        Dim objFirst = NewAppointment("Εξαγωγής", Today.AddDays(1).AddHours(9))
        Dim objSecond = NewAppointment("Διαγραφής", Today.AddDays(1).AddHours(11))
        Try
            Using s As New MeldeRioSession(db, AddressOf NoStartupScreens)
                s.Click("BarExportData")
                Dim frm As frmExport = Shown(s, Function() PubFrmExport)
                s.OnUI(Sub()
                           Named(Of DevExpress.XtraEditors.ComboBoxEdit)(frm, "cbCalendarFolderPaths").SelectedItem = "\\Personal Folders\Calendar\" & strName
                           Named(Of DevExpress.XtraEditors.CheckEdit)(frm, "chBackupBeforeSync").Checked = False
                       End Sub)
                Dim Export = Sub(intRun As Integer)
                                 s.Post(Sub() Named(Of DevExpress.XtraEditors.SimpleButton)(frm, "btnSynchronize").PerformClick())
                                 Assert.True(s.WaitFor(Function() s.Messages.Where(Function(m) m = rm.GetString("PROCESS_COMPLETED")).Count() = intRun OrElse s.Errors.Any(), 60), String.Join(" | ", s.Errors))
                                 Assert.Empty(s.Errors)
                             End Sub
                Export(1)
                Assert.Equal(1, IcsEvents(strFile, "Εξαγωγής Ελένη"))
                Assert.Equal(1, IcsEvents(strFile, "Διαγραφής Ελένη"))
                Assert.Equal(1, Count("SELECT COUNT(*) FROM APPOINTMENTSYNCHELPER WHERE APPOINTMENTID = @p", CInt(objSecond.ID)))
                ' Again: nothing is added twice.
                Export(2)
                Assert.Equal(1, IcsEvents(strFile, "Εξαγωγής Ελένη"))
                Assert.Equal(1, IcsEvents(strFile, "Διαγραφής Ελένη"))
                ' An appointment deleted in the program goes from Outlook, with its sync record.
                objSecond.Delete(objSecond.ID)
                Export(3)
                Assert.Equal(1, IcsEvents(strFile, "Εξαγωγής Ελένη"))
                Assert.Equal(0, IcsEvents(strFile, "Διαγραφής Ελένη"))
                Assert.Equal(0, Count("SELECT COUNT(*) FROM APPOINTMENTSYNCHELPER WHERE APPOINTMENTID = @p", CInt(objSecond.ID)))
            End Using
        Finally
            File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub TheAutomaticBackupWritesItsBackupBesideTheDatabaseOnceItsInitialDelayHasPassed()
        Dim dtStart As Date = Now.AddSeconds(-1)
        Dim objBackups As New List(Of FileInfo)
        ' The server's own user writes the backup: the folder is made for it as melderio.sh makes it.
        Dim strFolder As String = Path.Combine(Path.GetDirectoryName(db.objDB.Connection.Database), "Backup")
        Process.Start("install", "-d -g firebird -m 775 " & strFolder).WaitForExit()
        Try
            Using s As New MeldeRioSession(db, Sub()
                                                   NoStartupScreens()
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
End Class
