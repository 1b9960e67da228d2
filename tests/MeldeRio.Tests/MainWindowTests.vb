Imports System.Windows.Forms
Imports MeldeRio
Imports Xunit.Abstractions

' The UI tests share the program's globals, so they run one at a time and apart from the others.
<CollectionDefinition("MeldeRio main window", DisableParallelization:=True)>
Public Class MainWindowCollection
End Class

' The main window of MeldeRio, started behind the licence check by MeldeRioSession on a
' database made from the shipped schema.
<Collection("MeldeRio main window")>
Public Class MainWindowTests
    Implements IClassFixture(Of MainWrkDatabase)

    Private ReadOnly db As MainWrkDatabase
    Private ReadOnly output As ITestOutputHelper

    Public Sub New(ByVal fixture As MainWrkDatabase, ByVal output As ITestOutputHelper)
        db = fixture
        Me.output = output
    End Sub

    Private Shared Function GridShows(ByVal frm As Form, ByVal strText As String) As Boolean
        Return frm IsNot Nothing AndAlso MeldeRioSession.AllControls(frm).OfType(Of DataGridView)().Any(
            Function(g) g.Rows.Cast(Of DataGridViewRow)().Any(Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) strText.Equals(c.Value))))
    End Function

    <Fact>
    Public Sub MainWindowOpensWithItsMenusAndAMenuClickOpensThePatientList()
        db.NewPatient("Μενού")
        ' The patient list is left to the menu click; the appointments open at startup.
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            ' The window, its main menu (File … Help) and tool bars; the startup screen of the settings.
            Dim strMenus As String() = s.OnUI(Function() PubFrmMain.MainMenuStrip.Items.Cast(Of ToolStripItem)().
                                                  Where(Function(t) TypeOf t.Tag Is DevExpress.XtraBars.BarItem).Select(Function(t) t.Text).ToArray())
            Assert.Equal({"Αρχείο", "Επεξεργασία", "Επιπλέον", "Αναφορές", "Στατιστικά", "Εργαλεία", "Παράθυρο", "Βοήθεια"}, strMenus)
            For Each strItem As String In {"BarPatients", "BarAppointments", "BarInvoices", "BarBackup", "BarExit"}
                Assert.True(s.OnUI(Function() MeldeRioSession.FindBarStripItem(PubFrmMain, strItem) IsNot Nothing), strItem)
            Next
            Assert.True(s.OnUI(Function() PubFrmMain.Visible AndAlso PubFrmLstAstheneis Is Nothing AndAlso PubFrmMain.MdiChildren.Contains(PubFrmAsthenisRandevou)))

            s.Click("BarPatients")
            Assert.True(s.WaitFor(Function() GridShows(PubFrmLstAstheneis, "Μενού")), String.Join(" | ", s.Errors))
            Assert.True(s.OnUI(Function() PubFrmMain.MdiChildren.Contains(PubFrmLstAstheneis)))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowSavesItsLayoutAndEndsTheProgram()
        Using s As New MeldeRioSession(db)
            Dim objSize As New Drawing.Size(700 + New Random().Next(200), 500 + New Random().Next(100))
            s.OnUI(Sub()
                       PubFrmMain.WindowState = FormWindowState.Normal
                       PubFrmMain.ClientSize = objSize
                   End Sub)
            s.Click("BarExit")
            Dim dtEnd As Date = Now.AddSeconds(20)
            While Not s.LoopEnded AndAlso Now < dtEnd
                Threading.Thread.Sleep(100)
            End While
            Assert.True(s.LoopEnded, String.Join(" | ", s.Errors))
            ' Saved by the Closed handler, and kept on disk by Cleanup.
            CType(PubObjFrm.Settings, Configuration.ApplicationSettingsBase).Reload()
            Assert.Equal(objSize, CType(PubObjFrm.Settings("frmMainClientSize"), Drawing.Size))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    ' Each top-level screen of the main menu opens from its menu item without an error, and every
    ' control of it that a user can see has a size.
    <Theory>
    <InlineData("BarPatients BarAppointments BarRecalls BarContacts BarAppointmentLabels BarImagesAndScan BarEortologio")>
    <InlineData("BarInvoices BarEsodaEksoda BarOdontotexnites BarPromitheftes BarFarmaka BarOdontiatrikesErgasies BarTreatmentCategories BarAsfalistikoiForeis")>
    <InlineData("BarPlirofories_Iatriou BarEpiloges BarUserPermissions BarBackup BarRestore BarCompact BarExportData BarRithmiseisSyzitisewn BarAbout")>
    <InlineData("BarAnaforaProsarmosimi BarAnaforaPistopOdontolEksetasis BarAnaforaGnomatefsi BarAnaforaListaAsthenwn BarAnaforaListaAsthenwnLogariasmwn " &
                "BarAnaforaListAstheneisXrewseisPlirwmes BarAnaforaListAstheneisRandevou BarAnaforaListAstheneisRandevouGroup BarAnaforaErgasiwnAnaIatro " &
                "BarAnaforaOdontiatrikesErgasiesSynola BarAnaforaAsfalistikwnTameiwnSynolla BarStatistika_Randevou_Asthenwn BarStatistika_Logariasmwn_Asthenwn")>
    Public Sub EveryScreenOfTheMainMenuOpensWithItsControlsSized(ByVal strScreens As String)
        ' Statistics need an appointment and a charge.
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Οθόνης")
        Dim objRandevou As New MainWrk.cAstheniRandevou With {.oObjDB = db.objDB, .IDAstheni = objAsthenis.ID, .Simioseis = "",
            .Enarksi = Now.AddDays(-1).ToString("yyyy-MM-dd HH:mm:ss"), .Liksi = Now.AddDays(-1).AddMinutes(30).ToString("yyyy-MM-dd HH:mm:ss"),
            .KatastasiRandevou = MainWrk.modEnums.KatastasiRandevou.Pragmatopoiithike}
        objRandevou.Insert()
        Dim objCharge As New MainWrk.cCharge(db.objDB) With {.Host = MainWrk.modEnums.Hosts.Patient, .HostID = objAsthenis.ID,
            .TransactionDate = Now, .Value = "40", .Notes = "", .RelatedTreatmentID = ""}
        objCharge.Insert()

        Dim strFaults As New List(Of String)
        ' No screen is open at startup, so each one is opened by its menu item.
        Using s As New MeldeRioSession(db, Sub()
                                               PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False)
                                               PubObjNINI.Configs("Settings").Set("LoadAppointmentsOnStartup", False)
                                           End Sub)
            For Each strItem As String In strScreens.Split(" "c)
                Dim objBefore As Form() = s.OnUI(Function() Application.OpenForms.Cast(Of Form)().ToArray())
                Dim intErrors As Integer = s.Errors.Count, intMessages As Integer = s.Messages.Count
                Dim frmNew As Form() = {}
                s.Click(strItem)
                s.WaitFor(Function()
                              frmNew = Application.OpenForms.Cast(Of Form)().Where(Function(f) Not objBefore.Contains(f) AndAlso f.Visible AndAlso
                                  Not TypeOf f Is GenLib.frmError AndAlso f.GetType().Name <> "MessageBoxForm").ToArray()
                              Return frmNew.Length > 0 OrElse s.Errors.Count > intErrors OrElse s.Messages.Count > intMessages
                          End Function, 10)
                ' The screen's data loads in the background; it is closed once that is back, as a user would.
                Threading.Thread.Sleep(1000)
                ' Controls of the designer (the stand-ins' own inner parts have no name).
                Dim strUnsized As String() = s.OnUI(Function() frmNew.SelectMany(Function(f) MeldeRioSession.AllControls(f)).Where(Function(c) c.Name <> "" AndAlso
                                                        c.Visible AndAlso (c.Width <= 0 OrElse c.Height <= 0)).Select(Function(c) c.FindForm().Name & "." & c.Name).ToArray())
                Dim strErrors As String = String.Join(" | ", s.Errors.Skip(intErrors))
                output.WriteLine("{0}: {1}; unsized: {2}; messages: {3}; {4}", strItem, If(frmNew.Length = 0, "not opened", String.Join(", ", frmNew.Select(Function(f) f.Name))),
                                 String.Join(", ", strUnsized), String.Join(" | ", s.Messages.Skip(intMessages)),
                                 strErrors)
                ' The new windows are closed, a dialog before the screen that opened it.
                For Each frm As Form In frmNew.Reverse()
                    If Not s.CloseWindow(frm) Then strFaults.Add(strItem & ": " & frm.Name & " did not close")
                Next
                s.OnUI(Sub() Application.DoEvents())
                If frmNew.Length = 0 OrElse strErrors <> "" Then strFaults.Add(strItem & " did not open cleanly: " & strErrors)
                If strUnsized.Length > 0 Then strFaults.Add(strItem & " unsized: " & String.Join(", ", strUnsized))
            Next
        End Using
        Assert.Empty(strFaults)
    End Sub
End Class
