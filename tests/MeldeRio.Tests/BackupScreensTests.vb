Imports System.IO.Compression
Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' Backup, restore and compact, reached from the main menu as the user does (frmBackup, frmRestore,
' frmCompactDB).
<Collection("MeldeRio main window")>
Public Class BackupScreensTests
    Implements IClassFixture(Of MainWrkDatabase)

    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    Private Shared Function Shown(ByVal s As MeldeRioSession, ByVal strMessage As String) As Boolean
        Return s.WaitFor(Function() s.Messages.Contains(strMessage))
    End Function

    Private Shared Function Said(ByVal s As MeldeRioSession) As String
        Return String.Join(" | ", s.Errors.Concat(s.Messages))
    End Function

    ' The folder the user chooses in the screens' folder dialog, which writes it into the setting
    ' BackupRestorePath; the screens fill their path from that setting when they open.
    Private Shared Sub ChooseFolder(ByVal s As MeldeRioSession, ByVal strFolder As String)
        s.OnUI(Sub()
                   Dim objSettings = GetType(frmMain).Assembly.GetType("MeldeRio.My.MySettings").GetProperty("Default").GetValue(Nothing)
                   CType(objSettings, Configuration.ApplicationSettingsBase)("BackupRestorePath") = strFolder
               End Sub)
    End Sub

    ' A backup through its screen, a patient deleted after it, and the restore through its screen:
    ' refused while another window is open and while the test's own connection is open, then run
    ' with the question answered Yes once the test's connection is closed.
    <Fact>
    Public Sub ABackupTakenThroughItsScreenIsRestoredThroughTheRestoreScreen()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "melderio-backup-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strFolder)
        ' A database of its own: the restore replaces it, and its test connection is closed for it.
        Using dbRestore As New MainWrkDatabase()
            Dim objAsthenis As MainWrk.cAsthenis = dbRestore.NewPatient("Επαναφοράς")
            Try
                ' Nor does the appointment book open at the start: the restore wants all other windows closed.
                Using s As New MeldeRioSession(dbRestore, Sub()
                                                              MeldeRioSession.NoList()()
                                                              PubObjNINI.Configs("Settings").Set("LoadAppointmentsOnStartup", False)
                                                          End Sub)
                    MeldeRioSession.LetTheServerWrite(FileIO.SpecialDirectories.AllUsersApplicationData)
                    ChooseFolder(s, strFolder)
                    s.Click("BarBackup")
                    Assert.True(s.WaitFor(Function() PubFrmBackup IsNot Nothing AndAlso PubFrmBackup.Visible), Said(s))
                    s.Post(Sub() MeldeRioSession.Named(Of Button)(PubFrmBackup, "cmdCreateBackup").PerformClick())
                    ' The screens show each line of the server's backup and restore output (some
                    ' 3,000) as it comes, which takes about 15 seconds here, more on a busy machine.
                    Assert.True(s.WaitFor(Function() s.Messages.Contains(rm.GetString("BACKUP_SUCCESS")), 60), Said(s))
                    Using objZip As New ZipArchive(File.OpenRead(Path.Combine(strFolder, "DBackup.zip")))
                        Assert.Equal({"DataVersion.txt", "Database.fbk", "Eortologio.el.xml", "Eortologio.en.xml", "Settings.xml"},
                                     objZip.Entries.Select(Function(z) z.FullName).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray())
                    End Using
                    ' A second backup into the same folder asks before it replaces the first (once the
                    ' closed message box has left its modal loop, see CloseWindow).
                    Assert.True(s.WaitFor(Function()
                                              PubFrmMain.Invalidate()
                                              Return MeldeRioSession.Named(Of Button)(PubFrmBackup, "cmdCreateBackup").Enabled
                                          End Function), Said(s))
                    s.AnswerYes = True
                    s.Post(Sub() MeldeRioSession.Named(Of Button)(PubFrmBackup, "cmdCreateBackup").PerformClick())
                    Assert.True(s.WaitFor(Function() s.Messages.Any(Function(m) m.StartsWith(String.Format(rm.GetString("FILE_EXIST"), "DBackup.zip")))), Said(s))
                    Assert.True(s.WaitFor(Function() s.Messages.Where(Function(m) m = rm.GetString("BACKUP_SUCCESS")).Count() = 2, 60), Said(s))
                    objAsthenis.DiagrafiAstheniKaiSxetikwnEgrafwn(objAsthenis.ID)

                    ' The backup window is still open.
                    s.Click("BarRestore")
                    Assert.True(s.WaitFor(Function() PubFrmRestore IsNot Nothing AndAlso PubFrmRestore.Visible), Said(s))
                    Dim strBackupTitle As String = s.OnUI(Function() PubFrmBackup.Text)
                    s.Post(Sub() MeldeRioSession.Named(Of Button)(PubFrmRestore, "btnRestore").PerformClick())
                    Assert.True(s.WaitFor(Function() s.Messages.Any(Function(m) m.StartsWith(rm.GetString("PLEASE_CLOSE_ALL_WINDOWS")) AndAlso m.Contains(strBackupTitle))), Said(s))
                    s.OnUI(Sub() PubFrmBackup.Close())

                    ' The test's own connection is a second user of the database.
                    s.AnswerYes = True
                    s.Post(Sub() MeldeRioSession.Named(Of Button)(PubFrmRestore, "btnRestore").PerformClick())
                    Assert.True(Shown(s, String.Format(rm.GetString("RESTORE_NOT_POSSIBLE_USERS_CONNECTED"), 2, PubAppName)), Said(s))

                    dbRestore.objDB.CloseConnection()
                    s.AnswerYes = True
                    s.Post(Sub() MeldeRioSession.Named(Of Button)(PubFrmRestore, "btnRestore").PerformClick())
                    Assert.True(s.WaitFor(Function() s.Messages.Contains(rm.GetString("RESTORE_SUCCESSFUL")), 60), Said(s))
                    Assert.True(s.WaitFor(Function() PubObjDB.Connection.State = ConnectionState.Open AndAlso New MainWrk.cAsthenis(PubObjDB).LipsiStixeiwn(objAsthenis.ID)))

                    ' Restored once more from the same screen, which still names the backup file.
                    s.AnswerYes = True
                    s.Post(Sub() MeldeRioSession.Named(Of Button)(PubFrmRestore, "btnRestore").PerformClick())
                    Assert.True(s.WaitFor(Function() s.Messages.Where(Function(m) m = rm.GetString("RESTORE_SUCCESSFUL")).Count() = 2, 60), Said(s))
                    Assert.True(s.WaitFor(Function() PubObjDB.Connection.State = ConnectionState.Open))
                    Assert.Empty(s.Errors)
                End Using
            Finally
                Directory.Delete(strFolder, True)
            End Try
        End Using
    End Sub

    ' Compact recomputes the index statistics: the key index of the patients, made on an empty
    ' table, counts the patient added since.
    <Fact>
    Public Sub CompactRunsToItsEndMessage()
        db.NewPatient("Συμπίεσης")
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            Assert.Equal(0.0, IndexStatistics("PK_ASTHENEIS"))
            s.Click("BarCompact")
            Assert.True(s.WaitFor(Function() PubFrmCompactDB IsNot Nothing AndAlso PubFrmCompactDB.Visible), Said(s))
            s.Post(Sub() MeldeRioSession.Named(Of Button)(PubFrmCompactDB, "cmdBeginSympiknwsi").PerformClick())
            Assert.True(Shown(s, rm.GetString("COMPACT_SUCCESSFUL")), Said(s))
            Assert.Equal(1.0, IndexStatistics("PK_ASTHENEIS"))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    Private Function IndexStatistics(ByVal strIndex As String) As Double
        Using objCommand As New FbCommand("SELECT RDB$STATISTICS FROM RDB$INDICES WHERE RDB$INDEX_NAME = @IndexName", CType(db.objDB.Connection, FbConnection))
            objCommand.Parameters.AddWithValue("@IndexName", strIndex)
            Return CDbl(objCommand.ExecuteScalar())
        End Using
    End Function
End Class
