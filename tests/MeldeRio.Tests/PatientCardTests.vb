Imports System.Windows.Forms
Imports MeldeRio

' The patient card (frmAsthenis), opened from the patient list as the user does.
<Collection("MeldeRio main window")>
Public Class PatientCardTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' The fixture's database is shared by every test of this class, so patients added by earlier
    ''' tests stay in it, and each test finds its own patient again by a surname of its own.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    <Fact>
    Public Sub ThePatientCardOpensFromTheListWithThePatientAndSwitchesThroughItsTabs()
        db.NewPatient("Καρτέλας")
        ' Each session is given an action that sets LoadPatientListOnStartup to False in the
        ' Settings config. ShowPatient then reaches the card through the patient's surname.
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim frm As frmAsthenis = MeldeRioSession.ShowPatient(s, "Καρτέλας")
            ' The card's surname field must carry the same surname that NewPatient stored. Like
            ' every control read in these tests, it is read through OnUI.
            Assert.Equal("Καρτέλας", s.OnUI(Function() MeldeRioSession.Named(Of Control)(frm, "LookUpEponimo").Text))

            ' Each tab loads its part of the patient on its first visit.
            Dim objTabs As TabControl = s.OnUI(Function() MeldeRioSession.Named(Of TabControl)(frm, "TabControl1"))
            ' The tab names are read once into an array on the UI side, so the loop walks a fixed
            ' list while it changes the selected tab.
            For Each strTab As String In s.OnUI(Function() objTabs.TabPages.Cast(Of TabPage)().Select(Function(t) t.Name).ToArray())
                s.OnUI(Sub() objTabs.SelectedTab = objTabs.TabPages(strTab))
                ' The one-second pause gives the newly selected tab time to fill. The check below
                ' only asks that it holds at least one child control.
                Threading.Thread.Sleep(1000)
                ' The tab's name is the failure message, so a failing run names the tab that
                ' stayed empty or was not selected.
                Assert.True(s.OnUI(Function() objTabs.SelectedTab.Name = strTab AndAlso objTabs.SelectedTab.Controls.Count > 0), strTab)
            Next
            ' An error collected while switching tabs fails the test even when every tab passed
            ' its own check.
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ThePatientCardShowsTheAgeInCompletedYears()
        ' Born on the last day of the year 30 years ago: 29 until that day comes.
        Dim dtGenisi As New Date(Today.Year - 30, 12, 31)
        ' The patient is added directly through cAsthenis, with every property given as a string,
        ' including the birth date as dtGenisi.ToString(). Prosthiki then stores it.
        Dim objAsthenis As New MainWrk.cAsthenis(db.objDB) With {.Onoma = "Ελένη", .Eponimo = "Ηλικίας", .AsfalistikoTameioID = "0", .AMKA = "",
            .RemindDays = "180", .PaymentRemindDays = "180", .Genisi = dtGenisi.ToString()}
        objAsthenis.Prosthiki()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim frm As frmAsthenis = MeldeRioSession.ShowPatient(s, "Ηλικίας")
            ' The expected age is 29 on every day but the last of the year, when the thirtieth
            ' birthday falls. For example, run in June, the birthday is still months ahead, so the
            ' text must begin with 29.
            Dim strAge As String = If(Today = dtGenisi.AddYears(30), "30", "29")
            ' WaitFor retries until the age box starts with the age followed by the YEAR_OLD_MORE
            ' resource text. On failure, the box's actual text is the message.
            Assert.True(s.WaitFor(Function() MeldeRioSession.Named(Of TextBox)(frm, "txtHlikiaAstheni").Text.StartsWith(strAge & rm.GetString("YEAR_OLD_MORE"))),
                        s.OnUI(Function() MeldeRioSession.Named(Of TextBox)(frm, "txtHlikiaAstheni").Text))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub APatientsTreatmentShowsWithItsDescriptionInTheCardsTreatmentsTab()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Θεραπειών")
        ' The work carries the description that the grid row is looked up by. Every style and
        ' colour property is set to 0 as a string.
        Dim objWork As New MainWrk.cTreatmentWork(db.objDB) With {.Description = "Απονεύρωση", .DesignStyle = "0", .Price = "10", .XrwmaYparxousa = "0", .XrwmaPlano = "0", .XrwmaAllou = "0",
            .TransparentGemismatos = "0", .TransparentPerigrammatos = "0", .SxedioBrushDashColor = "0", .YparxousaBrushDashColor = "0", .AllouBrushDashColor = "0",
            .SxedioPerigrammaColor = "0", .YparxousaPerigrammaColor = "0", .AllouPerigrammaColor = "0", .BrushDashColorTrancparency = "0"}
        objWork.Prosthiki()
        ' The treatment links the patient's ID to objWork.ID, so Prosthiki must have run first to
        ' give the work its ID.
        Dim objTreatment As New MainWrk.cPatientTreatment With {.oDB = db.objDB, .PatientID = objAsthenis.ID, .ToothNumber = "11", .TreatmentWork = objWork.ID,
            .Price = "10", .DateAdded = Now, .Notes = "", .Xrwma = "", .GefyraApo = "-1", .GefyraEws = "-1", .z_order = "1"}
        objTreatment.Insert()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim frm As frmAsthenis = MeldeRioSession.ShowPatient(s, "Θεραπειών")
            ' The treatments tab loads the patient's treatments into its grid, whose row shows the description.
            Dim ctlTreatments As Control = s.OnUI(Function() MeldeRioSession.Named(Of Control)(frm, "GridCtlTreat"))
            s.OnUI(Sub() MeldeRioSession.Named(Of TabControl)(frm, "TabControl1").SelectedTab = MeldeRioSession.Named(Of TabPage)(frm, "TabPage6"))
            ' The failure message joins the session's errors with " | ".
            Assert.True(s.WaitFor(Function() MeldeRioSession.RowOf(ctlTreatments, "Απονεύρωση") IsNot Nothing), "no row shows the description " & String.Join(" | ", s.Errors))
            ' A click on the treatment's own row, not on its group, picks it without an error.
            s.OnUI(Sub()
                       Dim objRow As DataGridViewRow = MeldeRioSession.RowOf(ctlTreatments, "Απονεύρωση")
                       ' OnCellMouseClick is protected, hence the non-public instance lookup.
                       ' Invoking it stands for a left click at (5, 5) inside column 0 of the
                       ' found row, without moving the real mouse.
                       GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                           Invoke(objRow.DataGridView, {New DataGridViewCellMouseEventArgs(0, objRow.Index, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
                   End Sub)
            Assert.Empty(s.Errors)
        End Using
    End Sub
End Class
