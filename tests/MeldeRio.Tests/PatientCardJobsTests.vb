Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' The patient card's own jobs: a charge and a discount from its account tab, a recall made and
' edited from it, and a patient's details edited from the list and read back.
<Collection("MeldeRio main window")>
Public Class PatientCardJobsTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' The one database that xUnit makes for this class and hands to each test; each test adds its
    ''' own patient, so what one test stores does not show up in another's checks.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    ''' <summary>
    ''' IClassFixture makes xUnit build MainWrkDatabase once for the class and pass that same
    ''' instance to every test's constructor.
    ''' </summary>
    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    ''' <summary>
    ''' Unlike MeldeRioSession.RowOf, which needs a cell equal to strText, this matches a string
    ''' cell that contains strText; numbers, dates and empty cells never match. A parent of Nothing
    ''' gives Nothing.
    ''' </summary>
    Private Shared Function RowOf(ByVal objParent As Control, ByVal strText As String) As DataGridViewRow
        If objParent Is Nothing Then Return Nothing
        ' Every grid nested under objParent is searched in control order, then rows, then cells;
        ' the first matching row is returned.
        Return MeldeRioSession.AllControls(objParent).OfType(Of DataGridView)().SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).
            FirstOrDefault(Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) TypeOf c.Value Is String AndAlso CStr(c.Value).Contains(strText)))
    End Function

    ' The dialog of type T that a click opened, once it shows.
    Private Shared Function Dialog(Of T As Form)(ByVal s As MeldeRioSession) As T
        ' Searches all open forms, not only the MDI children, because the dialogs open as their
        ' own windows. A hidden form of type T is passed over, and Shown fails the test with the
        ' session's errors if none shows within its wait.
        Return MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible))
    End Function

    ''' <summary>
    ''' The tab changes on the UI thread as a user's click on it would. strTab is the TabPage's
    ''' Name: "TabPage4" holds the charges and "TabPage2" the recalls in the tests below.
    ''' </summary>
    Private Shared Sub SelectTab(ByVal s As MeldeRioSession, ByVal frm As frmAsthenis, ByVal strTab As String)
        s.OnUI(Sub() MeldeRioSession.Named(Of TabControl)(frm, "TabControl1").SelectedTab = MeldeRioSession.Named(Of TabPage)(frm, strTab))
    End Sub

    <Fact>
    Public Sub AChargeAndADiscountFromTheAccountTabAreStoredListedAndChangeTheBalance()
        ' The patient is made before the session starts, so the program's patient list has it. Its
        ' ID is the HOSTID that the stored charges are counted by.
        Dim strID As String = db.NewPatient("Χρεώσεων").ID
        ' NoStartupScreens keeps the patient list from opening at start, so ShowPatient opens it
        ' from the menu.
        Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens)
            Dim frm As frmAsthenis = MeldeRioSession.ShowPatient(s, "Χρεώσεων")
            SelectTab(s, frm, "TabPage4")
            Dim txtBalance As TextBox = s.OnUI(Function() MeldeRioSession.Named(Of TextBox)(frm, "txtChargesPaymentsSum"))
            ' Both sides are formatted on the UI thread, in the program's culture, so the currency
            ' sign and separators agree. A new patient's balance is 0.
            Assert.Equal(s.OnUI(Function() Format(0.0, "C")), s.OnUI(Function() txtBalance.Text))

            ' A charge of 50: the user types the value and the notes and presses Save.
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnNewCharge").PerformClick())
            ' The click above was posted, not invoked: the dialog's modal loop would hold an
            ' Invoke until it closed. Dialog waits here until it shows.
            Dim frmNew As frmCharge = Dialog(Of frmCharge)(s)
            s.OnUI(Sub()
                       ' Fetched as Control because only its Text is set, whatever editor the
                       ' dialog uses.
                       MeldeRioSession.Named(Of Control)(frmNew, "txtValue").Text = "50"
                       MeldeRioSession.Named(Of TextBox)(frmNew, "txtNotes").Text = "Σφράγισμα"
                       MeldeRioSession.Named(Of Button)(frmNew, "btnSave").PerformClick()
                   End Sub)
            ' Save hides the dialog, and the database is queried only after that. A failure
            ' reports the error boxes the watchdog caught.
            Assert.True(s.WaitFor(Function() Not frmNew.Visible), String.Join(" | ", s.Errors))
            ' Exactly one row: a second one would mean the save ran twice.
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM CHARGES WHERE HOSTID = @p0 AND THEVALUE = 50 AND NOTES = @p1", CInt(strID), "Σφράγισμα")))
            ' The card's grid may fill later than the row is stored, hence the wait.
            Assert.True(s.WaitFor(Function() RowOf(MeldeRioSession.Named(Of Control)(frm, "GridCharges"), "Σφράγισμα") IsNot Nothing), "the card does not list the charge")
            ' The balance after the charge: 0 + 50 = 50.
            Assert.Equal(s.OnUI(Function() Format(50.0, "C")), s.OnUI(Function() txtBalance.Text))

            ' A discount: the dialog names it in the notes and the user types the amount with its
            ' minus sign (the sign that the dialog sends with SendKeys reaches no window under Mono on
            ' an X server without a window manager, whose active window it targets).
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnDiscount").PerformClick())
            Dim frmDiscount As frmCharge = Dialog(Of frmCharge)(s)
            ' The dialog fills in its own notes. The test reads them back and uses them below to
            ' find the row in the table and in the grid.
            Dim strNotes As String = s.OnUI(Function() MeldeRioSession.Named(Of TextBox)(frmDiscount, "txtNotes").Text)
            Assert.Equal(s.OnUI(Function() rm.GetString("DISCOUNT_WITH_STARS")), strNotes)
            s.OnUI(Sub()
                       ' The amount is typed with its sign, so the stored value is -10.
                       MeldeRioSession.Named(Of Control)(frmDiscount, "txtValue").Text = "-10"
                       MeldeRioSession.Named(Of Button)(frmDiscount, "btnSave").PerformClick()
                   End Sub)
            Assert.True(s.WaitFor(Function() Not frmDiscount.Visible), String.Join(" | ", s.Errors))
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM CHARGES WHERE HOSTID = @p0 AND THEVALUE = -10 AND NOTES = @p1", CInt(strID), strNotes)))
            Assert.True(s.WaitFor(Function() RowOf(MeldeRioSession.Named(Of Control)(frm, "GridCharges"), strNotes) IsNot Nothing), "the card does not list the discount")
            ' 50 + (-10) = 40.
            Assert.Equal(s.OnUI(Function() Format(40.0, "C")), s.OnUI(Function() txtBalance.Text))

            ' The result of CloseWindow is not checked. The patient list refuses to close while it
            ' reloads, so ListReady waits before Dispose closes the program.
            s.CloseWindow(frm)
            MeldeRioSession.ListReady(s)
            ' Any error box or unhandled exception that came up during the test fails it here.
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ARecallMadeAndEditedFromTheCardIsStoredListedAndTheDueOneShowsInTheRecallWorklist()
        Dim strID As String = db.NewPatient("Ανακλήσεων").ID
        Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens)
            Dim frm As frmAsthenis = MeldeRioSession.ShowPatient(s, "Ανακλήσεων")
            SelectTab(s, frm, "TabPage2")

            ' A new recall, due yesterday.
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnNewRecall").PerformClick())
            Dim frmNew As frmRecall = Dialog(Of frmRecall)(s)
            s.OnUI(Sub()
                       ' Yesterday at 10:00, so the recall is already due when the worklist opens.
                       ' The query below compares only the date part, through CAST.
                       MeldeRioSession.Named(Of DateTimePicker)(frmNew, "dtRecall").Value = Today.AddDays(-1).AddHours(10)
                       MeldeRioSession.Named(Of TextBox)(frmNew, "txtRecallNotes").Text = "Καθαρισμός"
                       MeldeRioSession.Named(Of Button)(frmNew, "btnSave").PerformClick()
                   End Sub)
            Assert.True(s.WaitFor(Function() Not frmNew.Visible), String.Join(" | ", s.Errors))
            ' RECALLED = 0: a new recall is stored as not yet done.
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM RECALLS WHERE HOSTID = @p0 AND RECALLNOTES = @p1 AND RECALLED = 0 AND CAST(RECALLDATE AS DATE) = @p2",
                                        CInt(strID), "Καθαρισμός", Today.AddDays(-1))))
            ' The grid is looked up once. RowOf later runs on it inside WaitFor and Post, both on
            ' the UI thread.
            Dim objGrid As Control = s.OnUI(Function() MeldeRioSession.Named(Of Control)(frm, "GridRecallsV2"))
            Assert.True(s.WaitFor(Function() RowOf(objGrid, "Καθαρισμός") IsNot Nothing), "the card does not list the recall")

            ' The user double-clicks the recall's row and changes its notes.
            s.Post(Sub()
                       Dim objRow As DataGridViewRow = RowOf(objGrid, "Καθαρισμός")
                       Dim objCell As DataGridViewCell = objRow.Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                       objRow.DataGridView.CurrentCell = objCell
                       ' The pointer goes to the cell's centre in screen coordinates, as a user's
                       ' would. For example, a cell at X 100 and width 80 gives 100 + 80 \ 2 =
                       ' 140.
                       Dim rctCell As Rectangle = objRow.DataGridView.GetCellDisplayRectangle(objCell.ColumnIndex, objRow.Index, False)
                       Cursor.Position = objRow.DataGridView.PointToScreen(New Point(rctCell.X + rctCell.Width \ 2, rctCell.Y + rctCell.Height \ 2))
                       ' OnDoubleClick is protected, so it is raised through reflection; only the
                       ' event runs, with no mouse messages.
                       GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(objRow.DataGridView, {EventArgs.Empty})
                   End Sub)
            Dim frmEdit As frmRecall = Dialog(Of frmRecall)(s)
            ' The edit dialog opens on the stored recall, so its notes carry the saved text.
            Assert.Equal("Καθαρισμός", s.OnUI(Function() MeldeRioSession.Named(Of TextBox)(frmEdit, "txtRecallNotes").Text))
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of TextBox)(frmEdit, "txtRecallNotes").Text = "Λεύκανση"
                       MeldeRioSession.Named(Of Button)(frmEdit, "btnSave").PerformClick()
                   End Sub)
            Assert.True(s.WaitFor(Function() Not frmEdit.Visible), String.Join(" | ", s.Errors))
            ' Still one recall for the patient: the edit changed the row instead of adding one.
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM RECALLS WHERE HOSTID = @p0", CInt(strID))))
            ' The edit kept the recall's date.
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM RECALLS WHERE HOSTID = @p0 AND RECALLNOTES = @p1 AND CAST(RECALLDATE AS DATE) = @p2", CInt(strID), "Λεύκανση", Today.AddDays(-1))))
            Assert.True(s.WaitFor(Function() RowOf(objGrid, "Λεύκανση") IsNot Nothing), "the card does not list the edited recall")

            ' The recall is due, so the recall worklist lists it.
            s.Click("BarRecalls")
            ' PubFrmRecalls is Nothing until the posted click opens the worklist; RowOf returns
            ' Nothing then, and WaitFor keeps polling.
            Assert.True(s.WaitFor(Function() RowOf(PubFrmRecalls, "Λεύκανση") IsNot Nothing), "the worklist does not list the recall " & String.Join(" | ", s.Errors))

            s.CloseWindow(frm)
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub APatientEditedFromTheListKeepsFundDoctorPhoneAndPhotoAndTheCardRefusesAPatientWithoutAName()
        Dim strID As String = db.NewPatient("Επεξεργασίας").ID
        Dim strFundID As String = db.objDB.GetNewID()
        ' The fund and the doctor are written straight into the database before the session
        ' starts, so the program finds them when it fills its combo boxes.
        db.Scalar("INSERT INTO ASFALISTIKATAMEIA (ID, DESCRIPTION, SXOLIA) VALUES (@p0, @p1, '')", CInt(strFundID), "Ταμείο Υγείας")
        Dim strDoctorID As String = db.objDB.GetNewID()
        db.Scalar("INSERT INTO PROVIDERS (ID, PROVIDERTYPE, NAME, ABBREVIATION, CHMONDAY, CHTUESDAY, CHWEDNESDAY, CHTHURSDAY, CHFRIDAY, CHSATURDAY, CHSUNDAY, NOTES, APPOINTMENTCOLOR, " &
               "CHDEFAULT, CHHIDE, LISTPOSITION, NOT_IN_APPOINTMENT, LAST_NAME, MOBILE_PHONE, LANDLINE_PHONE, ROLE, STATUS) VALUES (@p0, 0, @p1, 'ΝΙΚ', 1, 1, 1, 1, 1, 0, 0, '', -1, 0, 0, 3, 0, @p2, '', '', 2, 1)",
               CInt(strDoctorID), "Νίκος", "Παπαδόπουλος")
        ' A 40×30 PNG under a unique name in the temp folder, so parallel or repeated runs do not
        ' share it. It is deleted after the session ends.
        Dim strPhoto As String = Path.Combine(Path.GetTempPath(), "melderio-photo-" & Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Bitmap(40, 30)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Red)
            End Using
            bmp.Save(strPhoto, Imaging.ImageFormat.Png)
        End Using
        Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens)
            Dim frm As frmAsthenis = MeldeRioSession.ShowPatient(s, "Επεξεργασίας")
            s.OnUI(Sub()
                       Dim cboFund As ComboBox = MeldeRioSession.Named(Of ComboBox)(frm, "cboAsfalistikoTameio")
                       ' Items are matched by their shown text, since the combo box may hold
                       ' objects rather than strings.
                       cboFund.SelectedItem = cboFund.Items.Cast(Of Object)().First(Function(i) i.ToString() = "Ταμείο Υγείας")
                       Dim cboDoctor As DevExpress.XtraEditors.ComboBoxEdit = MeldeRioSession.Named(Of DevExpress.XtraEditors.ComboBoxEdit)(frm, "cboTheraponIatros")
                       ' Matched with Contains, because the entry's text may hold more than the
                       ' last name.
                       cboDoctor.SelectedItem = cboDoctor.Properties.Items.Cast(Of Object)().First(Function(i) i.ToString().Contains("Παπαδόπουλος"))
                       MeldeRioSession.Named(Of TextBox)(frm, "txtTil3").Text = "6944000111"
                   End Sub)
            ' The phone's caption: the user clicks it, picks "other" from its menu and types one.
            Dim ctlPhone As TelephonesCtl.TelephonesCtl = s.OnUI(Function() MeldeRioSession.Named(Of TelephonesCtl.TelephonesCtl)(frm, "lblPerTil3"))
            s.Post(Sub()
                       Dim lblCaption As Control = ctlPhone.Controls(0)
                       ' Controls(0) is taken as the caption label. A left-button mouse-up at (2,
                       ' 2) opens its menu. mnuAllo is a non-public property, read through
                       ' reflection and then clicked.
                       GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lblCaption, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
                       CType(ctlPhone.GetType().GetProperty("mnuAllo", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(ctlPhone), ToolStripItem).PerformClick()
                   End Sub)
            ' The phone control's own dialog asks for the caption's text.
            Dim frmOther As TelephonesCtl.frmAllo = Dialog(Of TelephonesCtl.frmAllo)(s)
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of TextBox)(frmOther, "txtPerigrafi").Text = "Εξοχικό"
                       MeldeRioSession.Named(Of Button)(frmOther, "btnKataxwrisi").PerformClick()
                   End Sub)
            Assert.True(s.WaitFor(Function() Not frmOther.Visible))
            ' The photo: the file the user picks in the control's open dialog.
            s.OnUI(Sub() MeldeRioSession.Named(Of ctlPicEdit)(frm, "CtlPicPatient").InsertFilesFromStringArray({strPhoto}))
            ' Invoked, not posted, so the save has finished before the checks below run.
            s.OnUI(Sub() MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick())
            Assert.Empty(s.Errors)
            ' The photo is checked only for being stored; its bytes are not compared.
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM ASTHENEIS WHERE ID = @p0 AND ASFALISTIKOTAMEIOID = @p1 AND PROVIDERID = @p2 AND TIL3 = @p3 AND PERTIL3 = @p4 AND PHOTO IS NOT NULL",
                                        CInt(strID), CInt(strFundID), CInt(strDoctorID), "6944000111", "Εξοχικό")))

            ' Opened again from the list, the card shows what was saved.
            s.CloseWindow(frm)
            ' ShowPatient returns the first MDI card that is not disposed. Waiting for disposal
            ' keeps it from handing back this old card.
            Assert.True(s.WaitFor(Function() frm.IsDisposed))
            frm = MeldeRioSession.ShowPatient(s, "Επεξεργασίας")
            Assert.True(s.OnUI(Function() MeldeRioSession.Named(Of ComboBox)(frm, "cboAsfalistikoTameio").Text = "Ταμείο Υγείας"))
            Assert.Contains("Παπαδόπουλος", s.OnUI(Function() MeldeRioSession.Named(Of DevExpress.XtraEditors.ComboBoxEdit)(frm, "cboTheraponIatros").Text))
            Assert.Equal("6944000111", s.OnUI(Function() MeldeRioSession.Named(Of TextBox)(frm, "txtTil3").Text))
            ' The phone control's Text is its caption, now the description typed above.
            Assert.Equal("Εξοχικό", s.OnUI(Function() MeldeRioSession.Named(Of TelephonesCtl.TelephonesCtl)(frm, "lblPerTil3").Text))
            ' picDocument sits inside ctlPicEdit, so it is looked up under that control.
            Assert.True(s.OnUI(Function() MeldeRioSession.Named(Of DevExpress.XtraEditors.PictureEdit)(MeldeRioSession.Named(Of ctlPicEdit)(frm, "CtlPicPatient"), "picDocument").Image IsNot Nothing))

            ' Without a name the card shows its message and saves nothing.
            s.OnUI(Sub()
                       ' Both the last name and the first name are cleared.
                       MeldeRioSession.Named(Of Control)(frm, "LookUpEponimo").Text = ""
                       MeldeRioSession.Named(Of Control)(frm, "LookUpOnoma").Text = ""
                   End Sub)
            ' Posted, because the card's message box is modal.
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick())
            ' The expected text is read from the resources on the UI thread, in the program's
            ' language.
            Dim strMessage As String = s.OnUI(Function() rm.GetString("PLS_ENTER_PAT_NAME"))
            ' The watchdog records the box's text and closes it. On failure, the recorded messages
            ' are shown.
            Assert.True(s.WaitFor(Function() s.Messages.Contains(strMessage)), String.Join(" | ", s.Messages))
            ' The row still holds the old name, so nothing was saved.
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM ASTHENEIS WHERE ID = @p0 AND EPONIMO = @p1", CInt(strID), "Επεξεργασίας")))

            ' The user closes the card without saving.
            s.AnswerYes = True
            ' Any question box the close raises is answered Yes by the watchdog. AnswerYes resets
            ' after that one click.
            s.Post(Sub() frm.Close())
            Assert.True(s.WaitFor(Function() frm.IsDisposed), String.Join(" | ", s.Messages))
            MeldeRioSession.ListReady(s)
            Assert.Empty(s.Errors)
        End Using
        ' The photo file is removed only after the session has ended.
        File.Delete(strPhoto)
    End Sub
End Class
