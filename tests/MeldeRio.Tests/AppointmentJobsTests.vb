Imports System.Windows.Forms
Imports DevExpress.XtraScheduler
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' The appointment book and the recall worklist, driven from the main menu.
<Collection("MeldeRio main window")>
Public Class AppointmentJobsTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' The database fixture is shared by every test in this class, so patients and appointments
    ''' made by one test stay in place for the next.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    ''' <summary>
    ''' Finds the first row, across every DataGridView on the form, that has a string cell
    ''' containing strText; cells that are not strings are skipped.
    ''' </summary>
    Private Shared Function GridRowWith(ByVal frm As Form, ByVal strText As String) As DataGridViewRow
        ' A form that is not open yet gives Nothing instead of failing, so WaitFor can keep
        ' polling until the form appears.
        If frm Is Nothing Then Return Nothing
        Return MeldeRioSession.AllControls(frm).OfType(Of DataGridView)().SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).FirstOrDefault(
            Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) TypeOf c.Value Is String AndAlso CStr(c.Value).Contains(strText)))
    End Function

    <Fact>
    Public Sub TheAppointmentBookShowsAnAppointmentUnderItsDoctorAndStoresOneMadeInItsEditForm()
        Dim objRandevou As New MainWrk.cAstheniRandevou With {.oObjDB = db.objDB, .IDAstheni = db.NewPatient("Ραντεβού").ID, .Simioseis = "",
            .Enarksi = Today.AddHours(10).ToString("yyyy-MM-dd HH:mm:ss"), .Liksi = Today.AddHours(10.5).ToString("yyyy-MM-dd HH:mm:ss")}
        objRandevou.Insert()
        ' Sets the provider column directly after Insert, so the appointment belongs to the
        ' resource with ID 200 that the check further down expects.
        Using cmd As New FbCommand("UPDATE ASTHENWNRANDEVOU SET PROVIDERID = 200 WHERE ID = @ID", CType(db.objDB.Connection, FbConnection))
            cmd.Parameters.AddWithValue("@ID", CInt(objRandevou.ID))
            cmd.ExecuteNonQuery()
        End Using
        Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens)
            s.Click("BarAppointments")
            Dim objScheduler As SchedulerControl = Nothing
            Assert.True(s.WaitFor(Function()
                                      ' PubFrmAsthenisRandevou is Nothing until the menu click has
                                      ' opened the book; the scheduler found here is kept for the
                                      ' later OnUI checks.
                                      objScheduler = If(PubFrmAsthenisRandevou Is Nothing, Nothing, MeldeRioSession.AllControls(PubFrmAsthenisRandevou).OfType(Of SchedulerControl)().FirstOrDefault())
                                      Return objScheduler IsNot Nothing AndAlso objScheduler.Storage.Appointments.Items.Any(Function(a) a.Subject = "Ραντεβού Ελένη")
                                  End Function), String.Join(" | ", s.Errors))
            ' It is on the days shown, in the column of the doctor with ID 200 (one of the shown resources).
            Assert.True(s.OnUI(Function()
                                   Dim a As Appointment = objScheduler.Storage.Appointments.Items.First(Function(x) x.Subject = "Ραντεβού Ελένη")
                                   ' VisibleInterval is taken as half-open: Start is included and
                                   ' End is not, so an appointment at 10:00 today counts when
                                   ' today is shown.
                                   Return CStr(a.ResourceId) = "200" AndAlso a.Start >= objScheduler.VisibleInterval.Start AndAlso a.Start < objScheduler.VisibleInterval.End AndAlso
                                       objScheduler.Storage.Resources.Items.Any(Function(r) CStr(r.Id) = "200" AndAlso r.Visible)
                               End Function))

            ' New appointment from the book's bar; its notes typed in the edit form and OK pressed.
            s.Post(Sub() MeldeRioSession.AllControls(PubFrmAsthenisRandevou).OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).
                       First(Function(t) t.Text = rm.GetString("NEW_APT")).PerformClick())
            Dim frmEdit As Form = Nothing
            Assert.True(s.WaitFor(Function()
                                      ' The edit form is found by its type name among the open
                                      ' forms, and it must also be visible.
                                      frmEdit = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "PlainAppointmentForm" AndAlso f.Visible)
                                      Return frmEdit IsNot Nothing
                                  End Function), String.Join(" | ", s.Errors))
            s.OnUI(Sub()
                       ' The first multiline TextBox on the edit form is taken as the notes field.
                       MeldeRioSession.AllControls(frmEdit).OfType(Of TextBox)().First(Function(t) t.Multiline).Text = "Έλεγχος εμφυτεύματος"
                       MeldeRioSession.AllControls(frmEdit).OfType(Of Button)().First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                   End Sub)
            Assert.True(s.WaitFor(Function() Not frmEdit.Visible))
            ' Exactly one matching row is expected: the appointment inserted earlier has empty
            ' notes, so only the one saved through the edit form matches. The column is cast so
            ' that it compares as text with the parameter.
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM ASTHENWNRANDEVOU WHERE CAST(SIMIOSEIS AS VARCHAR(100)) = @p0", "Έλεγχος εμφυτεύματος")))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub TheRecallWorklistListsAPatientWhoseRecallIsDue()
        ' Remind 30 days after the last done appointment, which ended 40 days ago.
        Dim objAsthenis As New MainWrk.cAsthenis(db.objDB) With {.Onoma = "Ελένη", .Eponimo = "Ανάκλησης", .AsfalistikoTameioID = "0", .AMKA = "",
            .Remind = True, .RemindDays = "30", .PaymentRemindDays = "180"}
        objAsthenis.Prosthiki()
        ' The appointment starts 40 days ago at 10:00 and ends at 10:30. With RemindDays 30, the
        ' recall fell due 30 days after that, which is 10 days ago, so it must be listed.
        Dim dtStart As Date = Today.AddDays(-40).AddHours(10)
        Dim objRandevou As New MainWrk.cAstheniRandevou With {.oObjDB = db.objDB, .IDAstheni = objAsthenis.ID, .Simioseis = "",
            .Enarksi = dtStart.ToString("yyyy-MM-dd HH:mm:ss"), .Liksi = dtStart.AddMinutes(30).ToString("yyyy-MM-dd HH:mm:ss"),
            .KatastasiRandevou = MainWrk.modEnums.KatastasiRandevou.Pragmatopoiithike}
        objRandevou.Insert()
        Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens)
            s.Click("BarRecalls")
            ' Polls until a row of the recall form's grid shows the patient's surname.
            Assert.True(s.WaitFor(Function() GridRowWith(PubFrmRecalls, "Ανάκλησης") IsNot Nothing), String.Join(" | ", s.Errors))
            Assert.Empty(s.Errors)
        End Using
    End Sub
End Class
