Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' The jobs of the screens that hold the licensed editors of 021, run behind the component licence
' check (the session's licence context): a payment from the patient card, the treatment catalogue,
' and the lab and supplier dialogs; with them a treatment on the card's odontogram and an
' appointment made from the card, whose program paths open frmPatientTreatment2 and the
' appointment book (nothing opens frmPatientTreatment or frmAstheniRandevouDialog).
<Collection("MeldeRio main window")>
Public Class LicensedDialogsTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' The database fixture, shared by every test of this class, so each test makes its own
    ''' patient, lab or work under a name of its own.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    ' Text typed into an editor of 021, through the text box it hosts.
    Private Shared Sub Typed(ByVal objEditor As Control, ByVal strText As String)
        ' The editor's first hosted TextBox, found among all its child controls. First throws if
        ' the editor hosts none.
        Dim txt As TextBox = MeldeRioSession.AllControls(objEditor).OfType(Of TextBox)().First()
        ' Focused before the text is set, as the user's typing would be.
        txt.Focus()
        txt.Text = strText
    End Sub

    ' Opens the patient's card from the patient list, as the user does, on the tab strTab.
    Private Shared Function OpenCard(ByVal s As MeldeRioSession, ByVal strEponimo As String, ByVal strTab As String) As frmAsthenis
        ' ShowPatient opens the card through the patient list, finding the patient by surname.
        Dim frm As frmAsthenis = MeldeRioSession.ShowPatient(s, strEponimo)
        ' The tab is switched on the UI thread. The buttons and grids each test needs lie on that
        ' tab.
        s.OnUI(Sub() MeldeRioSession.Named(Of TabControl)(frm, "TabControl1").SelectedTab = MeldeRioSession.Named(Of TabPage)(frm, strTab))
        Return frm
    End Function

    <Fact>
    Public Sub APaymentFromThePatientCardIsStoredAndChangesTheBalance()
        ' A new patient with that surname; its ID ties the stored payment back to it.
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Πληρωμής")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            ' TabPage4 holds btnNewPayment and the balance box txtChargesPaymentsSum.
            Dim frm As frmAsthenis = OpenCard(s, "Πληρωμής", "TabPage4")
            ' The balance text before the payment, kept to compare with the text after it.
            Dim strBalance As String = s.OnUI(Function() MeldeRioSession.Named(Of Control)(frm, "txtChargesPaymentsSum").Text)
            ' Posted, because the button opens the payment dialog, which Shown then waits for.
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnNewPayment").PerformClick())
            Dim frmPay As frmPayment = MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmPayment)().FirstOrDefault())
            s.OnUI(Sub()
                       ' txtValue is an editor hosting a text box, so the amount goes through
                       ' Typed. The notes box is a plain TextBox and is set directly.
                       Typed(MeldeRioSession.Named(Of Control)(frmPay, "txtValue"), "25")
                       MeldeRioSession.Named(Of TextBox)(frmPay, "txtNotes").Text = "Προκαταβολή"
                   End Sub)
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frmPay, "btnSave").PerformClick())
            ' The dialog counts as closed once it is no longer modal. Each poll also invalidates
            ' the main window.
            Assert.True(s.WaitFor(Function()
                                      PubFrmMain.Invalidate()
                                      Return Not frmPay.Modal
                                  End Function), String.Join(" | ", s.Errors.Concat(s.Messages)))
            ' The patient's payments with these notes sum to 25, which means one payment was
            ' stored at its typed value.
            Assert.Equal(25D, Convert.ToDecimal(db.Scalar("SELECT SUM(THEVALUE) FROM PAYMENTS WHERE HOSTID = @p0 AND NOTES = @p1", objAsthenis.ID, "Προκαταβολή")))
            ' The card's balance is refreshed: its text differs from before, and the next assert
            ' requires it to hold 25.
            Assert.NotEqual(strBalance, s.OnUI(Function() MeldeRioSession.Named(Of Control)(frm, "txtChargesPaymentsSum").Text))
            Assert.Contains("25", s.OnUI(Function() MeldeRioSession.Named(Of Control)(frm, "txtChargesPaymentsSum").Text))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    ' A click of the user's at a point of the control (its handlers, as the window's mouse messages raise them).
    Private Shared Sub ClickAt(ByVal ctl As Control, ByVal x As Integer, ByVal y As Integer)
        ' One set of arguments, the left button and one click at (x, y), serves all three methods.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        ' Invoked through reflection in the order a real click raises them. MethodInfo.Invoke
        ' dispatches to the control's own overrides, so its MouseDown, MouseUp and MouseClick
        ' handlers run without any window message.
        For Each strMethod As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(Control).GetMethod(strMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(ctl, {e})
        Next
    End Sub

    Private Shared Sub Pick(ByVal cbo As DevExpress.XtraEditors.ComboBoxEdit, ByVal strItem As String)
        ' Selects the item whose text equals strItem. First throws if the list holds no such item.
        cbo.SelectedItem = cbo.Properties.Items.Cast(Of Object)().First(Function(o) o.ToString() = strItem)
    End Sub

    <Fact>
    Public Sub ARealizedTreatmentClickedOnTheOdontogramIsStoredWithItsCharge()
        ' A new patient used by this test alone.
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Οδοντογράμματος")
        Dim objWork As New MainWrk.cTreatmentWork(db.objDB) With {.Description = "Έμφραξη Δοκιμής", .WorkCategory = 1, .DesignStyle = "0", .Price = "40", .AutoXrewsiAstheni = True,
            .XrwmaYparxousa = "0", .XrwmaPlano = "0", .XrwmaAllou = "0", .TransparentGemismatos = "0", .TransparentPerigrammatos = "0", .SxedioBrushDashColor = "0",
            .YparxousaBrushDashColor = "0", .AllouBrushDashColor = "0", .SxedioPerigrammaColor = "0", .YparxousaPerigrammaColor = "0", .AllouPerigrammaColor = "0", .BrushDashColorTrancparency = "0"}
        ' Prosthiki stores the work with WorkCategory 1, price 40 and AutoXrewsiAstheni set; all
        ' its colour fields are "0".
        objWork.Prosthiki()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim frm As frmAsthenis = OpenCard(s, "Οδοντογράμματος", "TabPage6")
            ' The card's treatment control, read on the UI thread; the waits below poll its flags.
            Dim ctl As ctlPatientTreatment = s.OnUI(Function() MeldeRioSession.Named(Of ctlPatientTreatment)(frm, "CtlPatientTreatment1"))
            ' Nothing is picked until the control reports CtlReady and is no longer LoadingData.
            Assert.True(s.WaitFor(Function() ctl.CtlReady AndAlso Not ctl.LoadingData), String.Join(" | ", s.Errors))
            ' The user picks the work's category and the work, and the group of existing (realized) treatments.
            s.OnUI(Sub()
                       ' The category is picked first, then the work, which is looked for in
                       ' cboTreatmentWork only after the category is chosen.
                       Pick(MeldeRioSession.Named(Of DevExpress.XtraEditors.ComboBoxEdit)(frm, "cboTreatmentCategory"), "Εμφράξεις")
                       Pick(MeldeRioSession.Named(Of DevExpress.XtraEditors.ComboBoxEdit)(frm, "cboTreatmentWork"), "Έμφραξη Δοκιμής")
                       ' The first DataGridView inside GridCtlTreat.
                       Dim objGrid As DataGridView = MeldeRioSession.AllControls(MeldeRioSession.Named(Of Control)(frm, "GridCtlTreat")).OfType(Of DataGridView)().First()
                       ' Checks the top row's label before clicking it, so a reordered grid fails
                       ' here rather than at the chart.
                       Assert.Equal("Υπάρχουσα θεραπεία", objGrid.Rows(0).Cells(0).Value)
                       ' OnCellMouseClick for column 0, row 0 at (5, 5) raises the grid's
                       ' cell-click handlers as the user's click would.
                       GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                           Invoke(objGrid, {New DataGridViewCellMouseEventArgs(0, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
                   End Sub)
            ' Then clicks tooth 11 on the chart, whose crown sits at (375, 120) of the drawing, shown fitted to the canvas.
            s.Post(Sub()
                       ' Posted, because the click opens frmPatientTreatment2.
                       Dim pic As PictureBox = MeldeRioSession.Named(Of PictureBox)(frm, "PicCanvas")
                       ' The drawing is shown scaled by the smaller of the two ratios and centred.
                       ' For example, an 800×600 canvas with a 1000×500 image gives a scale of
                       ' 0.8.
                       Dim dblScale As Double = Math.Min(pic.ClientSize.Width / pic.Image.Width, pic.ClientSize.Height / pic.Image.Height)
                       ' The crown point is scaled and offset by the centring margin. In that
                       ' example x = (800 − 800) / 2 + 375 × 0.8 = 300 and y = (600 − 400) / 2 +
                       ' 120 × 0.8 = 196.
                       ClickAt(pic, CInt((pic.ClientSize.Width - pic.Image.Width * dblScale) / 2 + 375 * dblScale), CInt((pic.ClientSize.Height - pic.Image.Height * dblScale) / 2 + 120 * dblScale))
                   End Sub)
            Dim frmTreatment As frmPatientTreatment2 = MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmPatientTreatment2)().FirstOrDefault())
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frmTreatment, "btnSave").PerformClick())
            ' The treatment dialog counts as closed once it is no longer modal.
            Assert.True(s.WaitFor(Function()
                                      PubFrmMain.Invalidate()
                                      Return Not frmTreatment.Modal
                                  End Function), String.Join(" | ", s.Errors.Concat(s.Messages)))
            ' The stored treatment for tooth 11 with this work and TREATMENTCATEGORY 0; its ID
            ' links it to the charge.
            Dim intTreatment As Integer = Convert.ToInt32(db.Scalar("SELECT ID FROM PATIENTTREATMENT WHERE PATIENTID = @p0 AND TOOTHNUMBER = 11 AND TREATMENTWORK = @p1 AND TREATMENTCATEGORY = 0", objAsthenis.ID, objWork.ID))
            ' The charge tied to that treatment through RELATEDTREATMENTID carries the work's
            ' price, 40.
            Assert.Equal(40D, Convert.ToDecimal(db.Scalar("SELECT THEVALUE FROM CHARGES WHERE HOSTID = @p0 AND RELATEDTREATMENTID = @p1", objAsthenis.ID, intTreatment)))
            ' The treatment is listed in the card, and the chart shows it.
            Assert.True(s.WaitFor(Function() Not ctl.LoadingData AndAlso MeldeRioSession.Shows(ctl, "Έμφραξη Δοκιμής")), String.Join(" | ", s.Errors))
            Assert.Empty(s.Errors)
        End Using
    End Sub
    <Fact>
    Public Sub ATreatmentWithoutAutomaticChargeKeepsItsPriceWhenItsNotesAreEditedAndSaved()
        ' A new patient used by this test alone.
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Τιμής Θεραπείας")
        Dim objWork As New MainWrk.cTreatmentWork(db.objDB) With {.Description = "Καθαρισμός Δοκιμής", .DesignStyle = "0", .Price = "35", .XrwmaYparxousa = "0", .XrwmaPlano = "0", .XrwmaAllou = "0",
            .TransparentGemismatos = "0", .TransparentPerigrammatos = "0", .SxedioBrushDashColor = "0", .YparxousaBrushDashColor = "0", .AllouBrushDashColor = "0",
            .SxedioPerigrammaColor = "0", .YparxousaPerigrammaColor = "0", .AllouPerigrammaColor = "0", .BrushDashColorTrancparency = "0"}
        ' This work is stored without setting AutoXrewsiAstheni or a category, at price 35.
        objWork.Prosthiki()
        ' The treatment is inserted directly at price 35 for tooth 11, with GefyraApo and
        ' GefyraEws "-1".
        Dim objTreatment As New MainWrk.cPatientTreatment With {.oDB = db.objDB, .PatientID = objAsthenis.ID, .ToothNumber = "11", .TreatmentWork = objWork.ID,
            .Price = "35", .DateAdded = Now, .Notes = "", .Xrwma = "", .GefyraApo = "-1", .GefyraEws = "-1", .z_order = "1"}
        objTreatment.Insert()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim frm As frmAsthenis = OpenCard(s, "Τιμής Θεραπείας", "TabPage6")
            Dim ctlTreatments As Control = s.OnUI(Function() MeldeRioSession.Named(Of Control)(frm, "GridCtlTreat"))
            ' RowOf returns the grid row showing the work; the wait ends once that row is there.
            Assert.True(s.WaitFor(Function() MeldeRioSession.RowOf(ctlTreatments, "Καθαρισμός Δοκιμής") IsNot Nothing), String.Join(" | ", s.Errors))
            ' The user double-clicks the treatment's row, which opens the treatment.
            s.Post(Sub()
                       Dim objRow As DataGridViewRow = MeldeRioSession.RowOf(ctlTreatments, "Καθαρισμός Δοκιμής")
                       ' The display rectangle of the row's first cell. The pointer goes 5 pixels
                       ' in from its left edge and halfway down.
                       Dim rct As Drawing.Rectangle = objRow.DataGridView.GetCellDisplayRectangle(0, objRow.Index, False)
                       Cursor.Position = objRow.DataGridView.PointToScreen(New Drawing.Point(rct.Left + 5, rct.Top + rct.Height \ 2))
                       ' OnDoubleClick is raised on the grid through reflection, with the pointer
                       ' already over the row.
                       GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(objRow.DataGridView, {EventArgs.Empty})
                   End Sub)
            Dim frmTreatment As frmPatientTreatment2 = MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmPatientTreatment2)().FirstOrDefault())
            ' Only the notes are changed; the price field is left as loaded.
            s.OnUI(Sub() MeldeRioSession.Named(Of Control)(frmTreatment, "txtNotes").Text = "Ξανά σε έξι μήνες")
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frmTreatment, "btnSave").PerformClick())
            ' Ends when the notes are stored, compared as text through the cast to VARCHAR(100).
            ' It also ends as soon as the session records an error, so a failing save does not
            ' wait out the whole poll.
            Assert.True(s.WaitFor(Function() "Ξανά σε έξι μήνες".Equals(db.Scalar("SELECT CAST(NOTES AS VARCHAR(100)) FROM PATIENTTREATMENT WHERE ID = @p0", CInt(objTreatment.ID))) OrElse s.Errors.Any()), String.Join(" | ", s.Errors))
            ' The price must still be 35 after the notes are saved.
            Assert.Equal(35D, Convert.ToDecimal(db.Scalar("SELECT PRICE FROM PATIENTTREATMENT WHERE ID = @p0", CInt(objTreatment.ID))))
            ' The test closes the treatment form itself once the save is checked.
            s.OnUI(Sub() frmTreatment.Close())
            Assert.Empty(s.Errors)
        End Using
    End Sub
    <Fact>
    Public Sub AnAppointmentMadeFromThePatientCardIsStoredForThePatient()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Ραντεβού")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            ' TabPage2 holds btnNewRandevou.
            Dim frm As frmAsthenis = OpenCard(s, "Ραντεβού", "TabPage2")
            ' The card's New appointment opens the appointment book for the patient; the book's New appointment, then OK in its edit form.
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnNewRandevou").PerformClick())
            ' The card's button opens the appointment book, PubFrmAsthenisRandevou; the wait ends
            ' once it is visible.
            Assert.True(s.WaitFor(Function() PubFrmAsthenisRandevou IsNot Nothing AndAlso PubFrmAsthenisRandevou.Visible), String.Join(" | ", s.Errors))
            ' Each ToolStrip in the book is searched for the first item whose text is the NEW_APT
            ' string. First throws if no item matches.
            s.Post(Sub() MeldeRioSession.AllControls(PubFrmAsthenisRandevou).OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).
                       First(Function(t) t.Text = rm.GetString("NEW_APT")).PerformClick())
            ' The edit form is matched by its type's name, PlainAppointmentForm, rather than by
            ' its type.
            Dim frmEdit As Form = MeldeRioSession.Shown(s, Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "PlainAppointmentForm"))
            s.OnUI(Sub()
                       ' The notes go into the form's first multiline TextBox. OK is the button
                       ' whose DialogResult is OK.
                       MeldeRioSession.AllControls(frmEdit).OfType(Of TextBox)().First(Function(t) t.Multiline).Text = "Από την καρτέλα"
                       MeldeRioSession.AllControls(frmEdit).OfType(Of Button)().First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                   End Sub)
            ' The wait ends once the edit form is hidden after OK.
            Assert.True(s.WaitFor(Function() Not frmEdit.Visible))
            ' Exactly one appointment of the patient must hold those notes, compared as text
            ' through the cast.
            Assert.Equal(1, Convert.ToInt32(db.Scalar("SELECT COUNT(*) FROM ASTHENWNRANDEVOU WHERE IDASTHENI = @p0 AND CAST(SIMIOSEIS AS VARCHAR(100)) = @p1", objAsthenis.ID, "Από την καρτέλα")))
            Assert.Empty(s.Errors)
        End Using
    End Sub
    <Fact>
    Public Sub ATreatmentAddedToTheCatalogueIsStoredListedAndEdited()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarOdontiatrikesErgasies")
            ' Shown waits for the catalogue list, PubFrmLstTreatmentWorks.
            Dim frmList As frmListTreatmentWorks = MeldeRioSession.Shown(s, Function() PubFrmLstTreatmentWorks)
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frmList, "btnAdd").PerformClick())
            ' Add opens frmTreatmentWork as an MDI child of the main window.
            Dim frm As frmTreatmentWork = MeldeRioSession.Shown(s, Function() PubFrmMain.MdiChildren.OfType(Of frmTreatmentWork)().FirstOrDefault())
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of TextBox)(frm, "txtDescription").Text = "Λεύκανση Δοκιμής"
                       ' The category "Γενικές εργασίες" is stored as WORKCATEGORY 10, as the
                       ' query below checks.
                       Pick(MeldeRioSession.Named(Of DevExpress.XtraEditors.ComboBoxEdit)(frm, "cboCategory"), "Γενικές εργασίες")
                       Typed(MeldeRioSession.Named(Of Control)(frm, "txtPrice"), "70")
                   End Sub)
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick())
            ' Exactly one work must have this description, price 70 and category 10.
            Assert.True(s.WaitFor(Function() Convert.ToInt32(db.Scalar("SELECT COUNT(*) FROM TREATMENTWORKS WHERE DESCRIPTION = @p0 AND PRICE = 70 AND WORKCATEGORY = 10", "Λεύκανση Δοκιμής")) = 1),
                        String.Join(" | ", s.Errors.Concat(s.Messages)))
            ' The catalogue list must show the new work as well.
            Assert.True(s.WaitFor(Function() MeldeRioSession.Shows(frmList, "Λεύκανση Δοκιμής")), String.Join(" | ", s.Errors))
            ' Closed, then opened again from its row in the list (Show), its price changed and saved.
            Assert.True(s.CloseWindow(frm))
            s.Post(Sub()
                       Dim objList = MeldeRioSession.Named(Of Infragistics.Win.UltraWinGrid.UltraGrid)(frmList, "DGListTreatmentWorks")
                       ' The row is matched on its Description cell text. First throws if the list
                       ' lacks it.
                       objList.ActiveRow = objList.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().First(Function(r) r.Cells("Description").Text = "Λεύκανση Δοκιμής")
                       MeldeRioSession.Named(Of Button)(frmList, "btnShow").PerformClick()
                   End Sub)
            ' Found again as an MDI child, now the form that Show opened.
            frm = MeldeRioSession.Shown(s, Function() PubFrmMain.MdiChildren.OfType(Of frmTreatmentWork)().FirstOrDefault())
            ' The reopened form has loaded the stored description.
            Assert.Equal("Λεύκανση Δοκιμής", s.OnUI(Function() MeldeRioSession.Named(Of TextBox)(frm, "txtDescription").Text))
            s.OnUI(Sub() Typed(MeldeRioSession.Named(Of Control)(frm, "txtPrice"), "85"))
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick())
            ' The changed price is stored: a row with this description at price 85.
            Assert.True(s.WaitFor(Function() Convert.ToInt32(db.Scalar("SELECT COUNT(*) FROM TREATMENTWORKS WHERE DESCRIPTION = @p0 AND PRICE = 85", "Λεύκανση Δοκιμής")) = 1),
                        String.Join(" | ", s.Errors.Concat(s.Messages)))
            Assert.Empty(s.Errors)
        End Using
    End Sub
    ' Opens the dialog that the button strButton of frm opens (a dialog named strDialog).
    Private Shared Function OpenDialog(ByVal s As MeldeRioSession, ByVal frm As Form, ByVal strButton As String, ByVal strDialog As String) As Form
        ' The button's click is posted, and the dialog is found among open forms by its Name,
        ' strDialog, not by its type.
        s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, strButton).PerformClick())
        Return MeldeRioSession.Shown(s, Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = strDialog))
    End Function

    ' Presses the dialog's Save and waits until it has closed.
    Private Shared Sub Save(ByVal s As MeldeRioSession, ByVal frm As Form)
        ' Save is posted, and the wait ends once the dialog is no longer modal. The failure
        ' message names the dialog and adds the session's errors and messages.
        s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick())
        Assert.True(s.WaitFor(Function()
                                  PubFrmMain.Invalidate()
                                  Return Not frm.Modal
                              End Function), frm.Name & " stayed open: " & String.Join(" | ", s.Errors.Concat(s.Messages)))
    End Sub

    ' A lab (or supplier), added from its list, gets a work (a material), an order of two of it and a
    ' payment, each through its dialog; each is stored and listed, the order's total and the balance shown.
    <Theory>
    <InlineData("Odontotexnitis")>
    <InlineData("Promitheftis")>
    Public Sub ALabsOrSuppliersWorkOrderAndPaymentAreStoredAndListedWithItsBalance(ByVal strKind As String)
        ' strKind is the theory's argument, "Odontotexnitis" or "Promitheftis"; it picks the
        ' names, tables and controls below.
        Dim blnLab As Boolean = strKind = "Odontotexnitis"
        Dim strName As String = If(blnLab, "Εργαστήριο Γάμμα", "Προμηθευτής Δέλτα")
        Dim strWork As String = If(blnLab, "Στεφάνη πορσελάνης", "Γάντια νιτριλίου")
        ' The table prefix, to which ERGASIES, YLIKA, PLIRWMES and the order table names are
        ' appended. For a lab this gives ODONTOTEXNITIERGASIES, and for a supplier
        ' PROMITHEFTIYLIKA.
        Dim strTables As String = If(blnLab, "ODONTOTEXNITI", "PROMITHEFTI")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click(If(blnLab, "BarOdontotexnites", "BarPromitheftes"))
            ' Either list form, cast to Form so that both branches of If share a type.
            Dim frmList As Form = MeldeRioSession.Shown(s, Function() If(blnLab, CType(PubFrmLstOdontotexnites, Form), PubFrmLstPromitheftes))
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frmList, "btnAdd").PerformClick())
            ' The entry form is whichever of the two form types is an MDI child.
            Dim frm As Form = MeldeRioSession.Shown(s, Function() PubFrmMain.MdiChildren.FirstOrDefault(Function(f) TypeOf f Is frmOdontotexitis OrElse TypeOf f Is frmPromitheftis))
            s.OnUI(Sub()
                       ' "txt" & strKind makes txtOdontotexnitis or txtPromitheftis.
                       MeldeRioSession.Named(Of TextBox)(frm, "txt" & strKind).Text = strName
                       MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick()
                   End Sub)
            ' The new entry's ID, looked up by name. Convert.ToString gives "" when no row
            ' matches, which the next assert rejects.
            Dim strID As String = Convert.ToString(db.Scalar("SELECT ID FROM " & If(blnLab, "ODONTOTEXNITES WHERE ODONTOTEXNITIS", "PROMITHEFTES WHERE PROMITHEFTIS") & " = @p0", strName))
            Assert.NotEmpty(strID)
            Dim objTabs As TabControl = s.OnUI(Function() MeldeRioSession.Named(Of TabControl)(frm, "TabControl1"))

            ' The work (material) at 120.
            s.OnUI(Sub() objTabs.SelectedTab = MeldeRioSession.Named(Of TabPage)(frm, "TabPage5"))
            ' On TabPage5 a lab gets a work through btnNeaErgasia and frmOdontotexnitisErgasia. A
            ' supplier gets a material through btnNeoYliko and frmPromitheftisYliko.
            Dim frmDialog As Form = OpenDialog(s, frm, If(blnLab, "btnNeaErgasia", "btnNeoYliko"), If(blnLab, "frmOdontotexnitisErgasia", "frmPromitheftisYliko"))
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of TextBox)(frmDialog, "txtDescription").Text = strWork
                       Typed(MeldeRioSession.Named(Of Control)(frmDialog, "txtPrice"), "120")
                   End Sub)
            Save(s, frmDialog)
            ' The work is stored at 120 under the entry's ID.
            Assert.Equal(120D, Convert.ToDecimal(db.Scalar("SELECT PRICE FROM " & strTables & If(blnLab, "ERGASIES", "YLIKA") & " WHERE IDPROMITHEFTI = @p0 AND DESCRIPTION = @p1", strID, strWork)))
            ' The work is listed in DGErgasies for a lab or DGYlika for a supplier.
            Assert.True(s.WaitFor(Function() MeldeRioSession.Shows(MeldeRioSession.Named(Of Control)(frm, If(blnLab, "DGErgasies", "DGYlika")), strWork)), String.Join(" | ", s.Errors))

            ' An order of two of it.
            s.OnUI(Sub() objTabs.SelectedTab = MeldeRioSession.Named(Of TabPage)(frm, "TabPage2"))
            frmDialog = OpenDialog(s, frm, "btnParageliesAdd", If(blnLab, "frmOdontotexnitisParagelia", "frmPromitheftisParagelia"))
            s.OnUI(Sub()
                       ' The first item of cboYliko is chosen, and the quantity is typed as 2.
                       MeldeRioSession.Named(Of ComboBox)(frmDialog, "cboYliko").SelectedIndex = 0
                       Typed(MeldeRioSession.Named(Of Control)(frmDialog, "txtPosotita"), "2")
                   End Sub)
            Save(s, frmDialog)
            ' The order's SYNOLO is 2 × 120 = 240. The order table names differ by a final S:
            ' PARAGELIESPARALAVE for labs and PARAGELIESPARALAVES for suppliers.
            Assert.Equal(240D, Convert.ToDecimal(db.Scalar("SELECT SYNOLO FROM " & strTables & If(blnLab, "PARAGELIESPARALAVE", "PARAGELIESPARALAVES") & " WHERE IDPROMITHEFTI = @p0 AND POSOTITA = 2", strID)))
            ' The grid is checked for 240.0 as a number, and txtParageliesTotal's text must hold
            ' 240.
            Assert.True(s.WaitFor(Function() MeldeRioSession.Shows(MeldeRioSession.Named(Of Control)(frm, "DGParagelies"), 240.0)), String.Join(" | ", s.Errors))
            Assert.Contains("240", s.OnUI(Function() MeldeRioSession.Named(Of Control)(frm, "txtParageliesTotal").Text))

            ' A payment of 50: the balance owed to it goes down by 50.
            s.OnUI(Sub() objTabs.SelectedTab = MeldeRioSession.Named(Of TabPage)(frm, "TabPage4"))
            ' On TabPage4 the payment dialog is frmOdontotexnitiPlirwmi for a lab or
            ' frmPromitheftiPlirwmi for a supplier.
            frmDialog = OpenDialog(s, frm, "btnNewPayment", If(blnLab, "frmOdontotexnitiPlirwmi", "frmPromitheftiPlirwmi"))
            s.OnUI(Sub() Typed(MeldeRioSession.Named(Of Control)(frmDialog, "txtValue"), "50"))
            Save(s, frmDialog)
            ' The payment is stored under the entry's ID as HOSTID, with POSO 50.
            Assert.Equal(50D, Convert.ToDecimal(db.Scalar("SELECT POSO FROM " & strTables & "PLIRWMES WHERE HOSTID = @p0", strID)))
            Assert.True(s.WaitFor(Function() MeldeRioSession.Shows(MeldeRioSession.Named(Of Control)(frm, "DGPayments"), 50.0)), String.Join(" | ", s.Errors))
            ' The balance box's text must hold 50.
            Assert.Contains("50", s.OnUI(Function() MeldeRioSession.Named(Of Control)(frm, "txtChargesPaymentsSum").Text))
            Assert.Empty(s.Errors)
        End Using
    End Sub
End Class
