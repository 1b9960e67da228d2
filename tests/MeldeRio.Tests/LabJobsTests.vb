Imports System.Drawing
Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' The Extras lists of dental laboratories, suppliers and appointment labels: a new entry added
' through each is stored and listed.
<Collection("MeldeRio main window")>
Public Class LabJobsTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' The database fixture that xUnit gives the constructor. One instance serves every test of
    ''' this class, so rows stored by one test stay for the next, and each test uses names of its
    ''' own.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    ' Opens the list of strItem, presses its Add button, types strName into the new entry's name
    ' box and presses Save; the entry is then listed.
    Private Sub AddThroughList(Of T As Form)(ByVal strItem As String, ByVal getList As Func(Of Form), ByVal strNameBox As String, ByVal strList As String, ByVal strName As String)
        ' Each session starts the program with the LoadPatientListOnStartup setting turned off,
        ' set by the lambda the session is given.
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            ' strItem names the menu item, for example BarOdontotexnites for the labs.
            s.Click(strItem)
            ' getList is read again on each poll, because the list form may not exist yet. The
            ' failure message joins the session's recorded errors with " | ".
            Assert.True(s.WaitFor(Function() getList() IsNot Nothing AndAlso getList().Visible), String.Join(" | ", s.Errors))
            ' The Add click is posted, and the form it opens is awaited in the next step.
            s.Post(Sub() MeldeRioSession.Named(Of Button)(getList(), "btnAdd").PerformClick())
            ' Filled by the wait below, whose lambda stores the first open form of type T on every
            ' poll. After a successful wait it is the visible entry form.
            Dim frm As T = Nothing
            Assert.True(s.WaitFor(Function()
                                      frm = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                      Return frm IsNot Nothing AndAlso frm.Visible
                                  End Function), String.Join(" | ", s.Errors))
            ' The name is typed and Save pressed within one OnUI call.
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of TextBox)(frm, strNameBox).Text = strName
                       MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick()
                   End Sub)
            ' Done once the list's grid named strList shows strName, so the list has reloaded
            ' after the save. The message adds the session's messages to its errors.
            Assert.True(s.WaitFor(Function() MeldeRioSession.Shows(MeldeRioSession.Named(Of Control)(getList(), strList), strName)), String.Join(" | ", s.Errors.Concat(s.Messages)))
            ' Any error the session caught during the steps fails the test, even when the entry
            ' did appear.
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ALabAddedFromTheLabListIsStoredAndListed()
        ' For labs the menu item is BarOdontotexnites and the list is PubFrmLstOdontotexnites with
        ' grid DGListOdontotexnites. The entry form is frmOdontotexitis, with name box
        ' txtOdontotexnitis.
        AddThroughList(Of frmOdontotexitis)("BarOdontotexnites", Function() PubFrmLstOdontotexnites, "txtOdontotexnitis", "DGListOdontotexnites", "Εργαστήριο Άλφα")
        ' Exactly one row must hold the name. None means Save stored nothing, and two would mean
        ' it stored the entry twice.
        Assert.Equal(1, db.Count("SELECT COUNT(*) FROM ODONTOTEXNITES WHERE ODONTOTEXNITIS = @p0", "Εργαστήριο Άλφα"))
    End Sub

    ' The lab's order lists look up each row's work; a work deleted since has no description.
    <Fact>
    Public Sub AnOrderOfADeletedWorkShowsNoWorkDescription()
        ' A work stored directly through the class, with no window involved.
        Dim objErgasia As New MainWrk.cOdontotexnitiErgasia
        objErgasia.objDB = db.objDB
        objErgasia.IDPromithefti = "0"
        objErgasia.Description = "Στεφάνη"
        objErgasia.Price = "80"
        ' The ID the object holds after Insert is the one looked up and deleted below.
        objErgasia.Insert()
        ' While the row exists, the lookup by ID returns its description.
        Assert.Equal("Στεφάνη", objErgasia.GetErgasiasDescription(objErgasia.ID, db.objDB))
        objErgasia.Delete(objErgasia.ID)
        ' After the delete, the same lookup returns an empty string rather than an error.
        Assert.Equal("", objErgasia.GetErgasiasDescription(objErgasia.ID, db.objDB))
    End Sub

    ' A lab registered on an earlier day, opened from its row in the list (Show), renamed and
    ' saved: the new name is stored and the day it was registered on stays.
    <Fact>
    Public Sub ALabEditedFromTheLabListKeepsItsRegistrationDate()
        ' A fresh ID held as a string. It is converted with CInt for the insert and compared as
        ' text with the grid's ID cells.
        Dim strID As String = db.objDB.GetNewID()
        ' Inserted directly with a fixed earlier registration day, so a save that rewrote the day
        ' would be seen. db.Count runs the insert, and its result is unused.
        db.Count("INSERT INTO ODONTOTEXNITES (ID, ODONTOTEXNITIS, IMEROMINIAKATAXORISIS) VALUES (@p0, @p1, @p2) RETURNING ID", CInt(strID), "Εργαστήριο Ζήτα", New Date(2020, 1, 15))
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarOdontotexnites")
            ' Waiting for the row's name, not just the form, makes sure the grid has loaded the
            ' row before it is selected.
            Assert.True(s.WaitFor(Function() PubFrmLstOdontotexnites IsNot Nothing AndAlso MeldeRioSession.Shows(PubFrmLstOdontotexnites, "Εργαστήριο Ζήτα")), String.Join(" | ", s.Errors))
            s.Post(Sub()
                       Dim objList = MeldeRioSession.Named(Of Infragistics.Win.UltraWinGrid.UltraGrid)(PubFrmLstOdontotexnites, "DGListOdontotexnites")
                       ' The row is matched on its ID cell text against strID. First throws if the
                       ' row is missing.
                       objList.ActiveRow = objList.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().First(Function(r) r.Cells("ID").Text = strID)
                       MeldeRioSession.Named(Of Button)(PubFrmLstOdontotexnites, "btnShow").PerformClick()
                   End Sub)
            ' Shown waits for the MDI child that the Show button opens and returns it.
            Dim frm As frmOdontotexitis = MeldeRioSession.Shown(s, Function() PubFrmMain.MdiChildren.OfType(Of frmOdontotexitis)().FirstOrDefault())
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of TextBox)(frm, "txtOdontotexnitis").Text = "Εργαστήριο Ήτα"
                       MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick()
                   End Sub)
            ' Polled, because the save reaches the database after the click. The same ID must now
            ' carry the new name.
            Assert.True(s.WaitFor(Function() db.Count("SELECT COUNT(*) FROM ODONTOTEXNITES WHERE ID = @p0 AND ODONTOTEXNITIS = @p1", CInt(strID), "Εργαστήριο Ήτα") = 1), String.Join(" | ", s.Errors.Concat(s.Messages)))
            ' The registration day read back must still be the one inserted above.
            Assert.Equal(New Date(2020, 1, 15), CDate(db.Scalar("SELECT IMEROMINIAKATAXORISIS FROM ODONTOTEXNITES WHERE ID = @p0", CInt(strID))))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ASupplierAddedFromTheSupplierListIsStoredAndListed()
        ' The same path as for labs, through BarPromitheftes, PubFrmLstPromitheftes, its grid
        ' DGListPromitheftes and frmPromitheftis.
        AddThroughList(Of frmPromitheftis)("BarPromitheftes", Function() PubFrmLstPromitheftes, "txtPromitheftis", "DGListPromitheftes", "Προμηθευτής Βήτα")
        Assert.Equal(1, db.Count("SELECT COUNT(*) FROM PROMITHEFTES WHERE PROMITHEFTIS = @p0", "Προμηθευτής Βήτα"))
    End Sub

    <Fact>
    Public Sub ALabelTypedIntoTheLabelListsNewRowIsStoredWithItsColour()
        ' A stored label gives the list a row to move to after the new row is edited.
        db.Count("INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, @p0, -29556) RETURNING ID", "Υπάρχουσα")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarAppointmentLabels")
            ' Waits until the list shows that label, so the grid holds its rows.
            Assert.True(s.WaitFor(Function() PubFrmLstAppointmentLabels IsNot Nothing AndAlso MeldeRioSession.Shows(PubFrmLstAppointmentLabels, "Υπάρχουσα")), String.Join(" | ", s.Errors))
            ' The user types the name into the new row at the top, picks a colour there, and moves to another row.
            s.OnUI(Sub()
                       ' The grid's main view, cast to a GridView; the steps below drive its
                       ' new-item row and its editors.
                       Dim objView = CType(MeldeRioSession.Named(Of DevExpress.XtraGrid.GridControl)(PubFrmLstAppointmentLabels, "GridCtlListAptLabels").MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                       ' NewItemRowHandle focuses the empty new row instead of a data row.
                       objView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
                       objView.FocusedColumn = objView.Columns("NAME")
                       ' Each value goes through the cell editor: ShowEditor opens it, EditValue
                       ' sets it and CloseEditor writes it back into the row.
                       objView.ShowEditor()
                       objView.ActiveEditor.EditValue = "Εργαστηριακή"
                       objView.CloseEditor()
                       objView.FocusedColumn = objView.Columns("COLOR")
                       objView.ShowEditor()
                       ' The colour cell's editor is a ColorEdit, so the colour is set as a Color
                       ' rather than as text.
                       CType(objView.ActiveEditor, DevExpress.XtraEditors.ColorEdit).Color = Color.Red
                       objView.CloseEditor()
                       ' The cell holding the existing label's name is found among the
                       ' DataGridViews inside the grid control. First throws if no cell holds it.
                       Dim objOther As DataGridViewCell = MeldeRioSession.AllControls(objView.GridControl).OfType(Of DataGridView)().SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).
                           SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()).First(Function(c) "Υπάρχουσα".Equals(c.Value))
                       ' Making that cell current moves off the new row, as the user's move to
                       ' another row does.
                       objOther.DataGridView.CurrentCell = objOther
                   End Sub)
            ' The colour is stored as its ARGB integer; Color.Red.ToArgb() gives -65536.
            Assert.True(s.WaitFor(Function() db.Count("SELECT COUNT(*) FROM APPOINTMENT_LABELS WHERE ""NAME"" = @p0 AND COLOR = @p1", "Εργαστηριακή", Color.Red.ToArgb()) = 1), String.Join(" | ", s.Errors))
            Assert.Empty(s.Errors)
        End Using
    End Sub
End Class
