Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' Patients added and deleted from the list and card, the contacts list and the mail-merge export.
<Collection("MeldeRio main window")>
Public Class PatientJobsTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' The fixture's database is shared by the tests of this class, so rows added by one test stay
    ''' for the next, and each test works with a surname of its own.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    <Fact>
    Public Sub APatientAddedFromTheListIsStoredAndShowsInTheList()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarPatients")
            ' BarPatients opens the list form; the test waits until the global PubFrmLstAstheneis
            ' exists and is visible.
            Assert.True(s.WaitFor(Function() PubFrmLstAstheneis IsNot Nothing AndAlso PubFrmLstAstheneis.Visible))
            ' The Add click goes through Post, as do the other clicks here that bring up a window
            ' or a message box. The new card is then awaited as the first frmAsthenis child of the
            ' main MDI window.
            s.Post(Sub() MeldeRioSession.Named(Of Button)(PubFrmLstAstheneis, "btnAdd").PerformClick())
            Dim frm As frmAsthenis = MeldeRioSession.Shown(s, Function() PubFrmMain.MdiChildren.OfType(Of frmAsthenis)().FirstOrDefault())
            s.OnUI(Sub()
                       ' Surname and first name are typed into the card on the UI side before Save
                       ' is pressed.
                       MeldeRioSession.Named(Of Control)(frm, "LookUpEponimo").Text = "Νεοφερμένη"
                       MeldeRioSession.Named(Of Control)(frm, "LookUpOnoma").Text = "Άννα"
                   End Sub)
            s.OnUI(Sub() MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick())
            ' The count runs right after Save with no wait. It must find exactly one row that
            ' holds both names together.
            Assert.Equal(1, db.Count("SELECT COUNT(*) FROM ASTHENEIS WHERE EPONIMO = @p0 AND ONOMA = @p1", "Νεοφερμένη", "Άννα"))
            ' The list must pick up the new patient without the test reopening it.
            Assert.True(s.WaitFor(Function() MeldeRioSession.RowOf(PubFrmLstAstheneis, "Νεοφερμένη") IsNot Nothing), "the list does not show the new patient")
            Assert.Empty(s.Errors)
            MeldeRioSession.ListReady(s)
        End Using
    End Sub

    <Fact>
    Public Sub APatientDeletedFromTheCardIsGone()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Διαγραφής")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim frm As frmAsthenis = MeldeRioSession.ShowPatient(s, "Διαγραφής")
            MeldeRioSession.ListReady(s)
            ' The user answers Yes to the confirmation box.
            s.AnswerYes = True
            ' The flag is set before the Delete click is posted, because the confirmation box
            ' comes up during that click.
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnDelete").PerformClick())
            ' The card being disposed is the sign that the delete went through. On failure, the
            ' message lists the boxes the session saw.
            Assert.True(s.WaitFor(Function() frm.IsDisposed), String.Join(" | ", s.Messages))
            ' Loading the deleted patient's ID into a fresh cAsthenis must now return False.
            Assert.False(New MainWrk.cAsthenis(db.objDB).LipsiStixeiwn(objAsthenis.ID))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub TheContactsListShowsAContactAndStoresOneTypedIntoItsNewRow()
        ' Count is used here only to run the INSERT, and the RETURNING ID value it yields is
        ' ignored. The new ID comes from the CONTACTS_ID_GEN generator.
        db.Count("INSERT INTO CONTACTS (ID, LASTNAME, FIRSTNAME) VALUES (GEN_ID(CONTACTS_ID_GEN, 1), @p0, @p1) RETURNING ID", "Επαφής", "Μαρία")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarContacts")
            ' The contacts list opened by BarContacts must show the seeded surname before the grid
            ' is touched.
            Assert.True(s.WaitFor(Function() MeldeRioSession.RowOf(PubfrmListContacts, "Επαφής") IsNot Nothing), String.Join(" | ", s.Errors))
            ' The user types a last name into the new row at the top and moves to another row.
            s.OnUI(Sub()
                       Dim objGrid As DataGridView = MeldeRioSession.RowOf(PubfrmListContacts, "Επαφής").DataGridView
                       ' Row 0 is the new row at the top. Making its cell current first puts the
                       ' typed value into that cell as the user's edit.
                       objGrid.CurrentCell = objGrid.Rows(0).Cells("colLASTNAME")
                       objGrid.Rows(0).Cells("colLASTNAME").Value = "Προμηθευτής"
                       ' Moving the current cell to the seeded contact's row is the user leaving
                       ' the new row.
                       objGrid.CurrentCell = MeldeRioSession.RowOf(PubfrmListContacts, "Επαφής").Cells("colLASTNAME")
                   End Sub)
            ' WaitFor retries the count until exactly one contact has the new surname; the
            ' session's errors are the failure message.
            Assert.True(s.WaitFor(Function() db.Count("SELECT COUNT(*) FROM CONTACTS WHERE LASTNAME = @p0", "Προμηθευτής") = 1), String.Join(" | ", s.Errors))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub TheMailMergeExportWritesThePatientsToTheChosenCsvFile()
        db.NewPatient("Συγχώνευσης")
        ' A fresh GUID in N format (32 hex digits, no dashes) gives each run its own file in the
        ' temp folder.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "melderio-mailmerge-" & Guid.NewGuid().ToString("N") & ".csv")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarMailMerge")
            Dim frmSave As Form = Nothing
            Assert.True(s.WaitFor(Function()
                                      ' The save dialog is found by its type name, DialogForm,
                                      ' among the open forms, and counts only once it is visible.
                                      frmSave = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                                      Return frmSave IsNot Nothing AndAlso frmSave.Visible
                                  End Function), String.Join(" | ", s.Errors))
            ' The user types the file name into the save dialog and presses Save.
            s.Post(Sub()
                       ' The file name box is the combo box whose text already ends in .csv. The
                       ' full temp path replaces that text, then the button captioned Save is
                       ' clicked.
                       MeldeRioSession.AllControls(frmSave).OfType(Of ComboBox)().First(Function(c) c.Text.EndsWith(".csv")).Text = strFile
                       MeldeRioSession.AllControls(frmSave).OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                   End Sub)
            ' The completion text is read from the resources on the UI side, so it matches what
            ' the program put in its message.
            Dim strDone As String = s.OnUI(Function() rm.GetString("EXPORT_COMPLETED"))
            Assert.True(s.WaitFor(Function() s.Messages.Contains(strDone), 60), String.Join(" | ", s.Errors.Concat(s.Messages)))
            ' The doubled quotes in the literal make the expected text the surname wrapped in
            ' double quotes, as a quoted CSV field.
            Assert.Contains("""Συγχώνευσης""", File.ReadAllText(strFile))
            Assert.Empty(s.Errors)
        End Using
        ' The temp file is removed only after the session has ended.
        File.Delete(strFile)
    End Sub
End Class
