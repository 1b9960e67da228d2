Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' Patients added and deleted from the list and card, the contacts list and the mail-merge export.
<Collection("MeldeRio main window")>
Public Class PatientJobsTests
    Implements IClassFixture(Of MainWrkDatabase)

    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    Private Shared Function RowOf(ByVal frm As Form, ByVal strText As String) As DataGridViewRow
        If frm Is Nothing Then Return Nothing
        Return MeldeRioSession.AllControls(frm).OfType(Of DataGridView)().SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).
            FirstOrDefault(Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) strText.Equals(c.Value)))
    End Function

    Private Shared Function OpenCard(ByVal s As MeldeRioSession) As frmAsthenis
        Dim frm As frmAsthenis = Nothing
        Assert.True(s.WaitFor(Function()
                                  frm = PubFrmMain.MdiChildren.OfType(Of frmAsthenis)().FirstOrDefault()
                                  Return frm IsNot Nothing AndAlso frm.Visible
                              End Function), String.Join(" | ", s.Errors))
        Return frm
    End Function

    ' The list refuses to close while it reloads; the user closes the program once it has.
    Private Shared Sub ListReady(ByVal s As MeldeRioSession)
        Assert.True(s.WaitFor(Function() MeldeRioSession.Named(Of ctlListAstheneis)(PubFrmLstAstheneis, "CtlListAstheneis1").CtlReady))
    End Sub

    Private Shared Function ShowPatient(ByVal s As MeldeRioSession, ByVal strEponimo As String) As frmAsthenis
        s.Click("BarPatients")
        Assert.True(s.WaitFor(Function() RowOf(PubFrmLstAstheneis, strEponimo) IsNot Nothing), String.Join(" | ", s.Errors))
        s.Post(Sub()
                   Dim objGrid As DataGridView = RowOf(PubFrmLstAstheneis, strEponimo).DataGridView
                   objGrid.CurrentCell = RowOf(PubFrmLstAstheneis, strEponimo).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                   MeldeRioSession.Named(Of Button)(PubFrmLstAstheneis, "btnShow").PerformClick()
               End Sub)
        Return OpenCard(s)
    End Function

    <Fact>
    Public Sub APatientAddedFromTheListIsStoredAndShowsInTheList()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarPatients")
            Assert.True(s.WaitFor(Function() PubFrmLstAstheneis IsNot Nothing AndAlso PubFrmLstAstheneis.Visible))
            s.Post(Sub() MeldeRioSession.Named(Of Button)(PubFrmLstAstheneis, "btnAdd").PerformClick())
            Dim frm As frmAsthenis = OpenCard(s)
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of Control)(frm, "LookUpEponimo").Text = "Νεοφερμένη"
                       MeldeRioSession.Named(Of Control)(frm, "LookUpOnoma").Text = "Άννα"
                   End Sub)
            s.OnUI(Sub() MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick())
            Assert.Equal(1, db.Count("SELECT COUNT(*) FROM ASTHENEIS WHERE EPONIMO = @p0 AND ONOMA = @p1", "Νεοφερμένη", "Άννα"))
            Assert.True(s.WaitFor(Function() RowOf(PubFrmLstAstheneis, "Νεοφερμένη") IsNot Nothing), "the list does not show the new patient")
            Assert.Empty(s.Errors)
            ListReady(s)
        End Using
    End Sub

    <Fact>
    Public Sub APatientDeletedFromTheCardIsGone()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Διαγραφής")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim frm As frmAsthenis = ShowPatient(s, "Διαγραφής")
            ListReady(s)
            ' The user answers Yes to the confirmation box.
            s.AnswerYes = True
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnDelete").PerformClick())
            Assert.True(s.WaitFor(Function() frm.IsDisposed), String.Join(" | ", s.Messages))
            Assert.False(New MainWrk.cAsthenis(db.objDB).LipsiStixeiwn(objAsthenis.ID))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub TheContactsListShowsAContactAndStoresOneTypedIntoItsNewRow()
        db.Count("INSERT INTO CONTACTS (ID, LASTNAME, FIRSTNAME) VALUES (GEN_ID(CONTACTS_ID_GEN, 1), @p0, @p1) RETURNING ID", "Επαφής", "Μαρία")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarContacts")
            Assert.True(s.WaitFor(Function() RowOf(PubfrmListContacts, "Επαφής") IsNot Nothing), String.Join(" | ", s.Errors))
            ' The user types a last name into the new row at the top and moves to another row.
            s.OnUI(Sub()
                       Dim objGrid As DataGridView = RowOf(PubfrmListContacts, "Επαφής").DataGridView
                       objGrid.CurrentCell = objGrid.Rows(0).Cells("colLASTNAME")
                       objGrid.Rows(0).Cells("colLASTNAME").Value = "Προμηθευτής"
                       objGrid.CurrentCell = RowOf(PubfrmListContacts, "Επαφής").Cells("colLASTNAME")
                   End Sub)
            Assert.True(s.WaitFor(Function() db.Count("SELECT COUNT(*) FROM CONTACTS WHERE LASTNAME = @p0", "Προμηθευτής") = 1), String.Join(" | ", s.Errors))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub TheMailMergeExportWritesThePatientsToTheChosenCsvFile()
        db.NewPatient("Συγχώνευσης")
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "melderio-mailmerge-" & Guid.NewGuid().ToString("N") & ".csv")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarMailMerge")
            Dim frmSave As Form = Nothing
            Assert.True(s.WaitFor(Function()
                                      frmSave = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                                      Return frmSave IsNot Nothing AndAlso frmSave.Visible
                                  End Function), String.Join(" | ", s.Errors))
            ' The user types the file name into the save dialog and presses Save.
            s.Post(Sub()
                       MeldeRioSession.AllControls(frmSave).OfType(Of ComboBox)().First(Function(c) c.Text.EndsWith(".csv")).Text = strFile
                       MeldeRioSession.AllControls(frmSave).OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                   End Sub)
            Dim strDone As String = s.OnUI(Function() rm.GetString("EXPORT_COMPLETED"))
            Assert.True(s.WaitFor(Function() s.Messages.Contains(strDone), 60), String.Join(" | ", s.Errors.Concat(s.Messages)))
            Assert.Contains("""Συγχώνευσης""", File.ReadAllText(strFile))
            Assert.Empty(s.Errors)
        End Using
        File.Delete(strFile)
    End Sub
End Class
