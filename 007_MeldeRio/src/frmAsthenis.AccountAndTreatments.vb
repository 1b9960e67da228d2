' Drives a patient form's account tab (charges, payments, invoices) and its treatment-plan canvas,
' all for the patient held in objAsthenis. Grids are filled from PubObjDB, and add or edit actions
' open modal dialogs that receive CallerForm = Me, which gives them a route back to this form. The
' canvas is run by objTreat: TreatmentInit connects it to PicCanvas and the patient, and the
' category and work combos choose the work it applies through SelectedTreatmentWork. Events raised
' by objTreat and CtlPatientTreatment1 call back here to reload charges, reload the treatment grid
' or redraw. Settings read from PubObjNINI restore the last category, the display mode and the
' container style.
Imports MainWrk
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports MeldeRio.modPublicVariables
Imports MeldeRio.modPublicMethods
Imports Updater
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.Utils.Menu
Imports System.Drawing.Printing
Imports System.Drawing
Imports Google.Apis.Calendar.v3.Data

Partial Public Class frmAsthenis
    Inherits System.Windows.Forms.Form
    Implements MainWrk.IRecalls
    Implements MainWrk.IChargesAndPatientTreatment
    Implements MainWrk.IPayments
    Implements MainWrk.ITreatmentWork
    Implements MainWrk.IRandevou


    ''' <summary>
    ''' Rebuilds the payments view for the current patient. It clears the bound dataset, recomputes
    ''' the two currency totals and reloads rows newest first. Delete is enabled only when the grid
    ''' has rows. When ReloadAllRecalls is True, the patient has PaymentRemind set and the recalls
    ''' form is open, that form is refreshed too. Pass False when the recalls form must not be
    ''' updated.
    ''' </summary>
    Public Sub LoadPayments(ByVal ReloadAllRecalls As Boolean) Implements MainWrk.IPayments.LoadPayments
        Dim rsPayments As DataSet
        Dim strSQL As String
        Dim objPayment As New MainWrk.cPayment(PubObjDB)


        ' Clearing first means the merge below starts from an empty table, so rows from the
        ' previous load are not combined with the new ones.
        PaymentsDataset1.Clear()

        ' The "C" format shows both totals as currency in the current culture.
        txtPaymentsSum.Text = Format(CDbl(objPayment.Sum(MainWrk.modEnums.Hosts.Patient, objAsthenis.ID)), "C")

        txtChargesPaymentsSum.Text = Format(CDbl(objPayment.GetChargesPaymentsTotal(MainWrk.modEnums.Hosts.Patient, objAsthenis.ID)), "C")

        ' The HOST column name goes through the database layer's reserved-keyword helper, so it is
        ' written in the form the active database expects.
        strSQL = "SELECT * FROM Payments WHERE " & PubObjDB.DBFace.UseReservedKeywordForSQL("HOST") & "=" & MainWrk.modEnums.Hosts.Patient & " AND HostID=" & objAsthenis.ID & " ORDER BY TransactionDate Desc"

        rsPayments = PubObjDB.GetDataSet(strSQL)

        ' DataSet.Merge matches tables by name, so the result is renamed to Payments to land in
        ' the typed dataset's Payments table instead of being added as a new table.
        rsPayments.Tables(0).TableName = "Payments"

        Me.PaymentsDataset1.Merge(rsPayments.Tables(0))

        ' RowCount is read after the merge, so it reflects the rows just loaded.
        If GridPaymentsView.RowCount > 0 Then
            btnDeletePayment.Enabled = True
        Else
            btnDeletePayment.Enabled = False
        End If

        ' AndAlso stops evaluation early, so PubFrmRecalls is only touched when it is not Nothing.
        If ReloadAllRecalls AndAlso objAsthenis.PaymentRemind AndAlso Not PubFrmRecalls Is Nothing Then
            PubFrmRecalls.UpdateGridData(False)
        End If

    End Sub

    
    ''' <summary>
    ''' The two grid layouts are restored when the tab's handle is first created and saved each time
    ''' focus leaves the tab.
    ''' </summary>
    Private Sub TabPage4_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.HandleCreated
        modPublicMethods.LoadGridLayout(GridChargesView)
        modPublicMethods.LoadGridLayout(GridPaymentsView)
    End Sub

    Private Sub TabPage4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Leave
        modPublicMethods.SaveGridLayout(GridChargesView)
        modPublicMethods.SaveGridLayout(GridPaymentsView)
    End Sub

    Private Sub btnNewCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCharge.Click
        ShowPatientChargeForm(MainWrk.modEnums.ChargeType.Charge)
    End Sub

    Private Sub btnDiscount_Click(sender As System.Object, e As System.EventArgs) Handles btnDiscount.Click
        ShowPatientChargeForm(MainWrk.modEnums.ChargeType.Discount)
    End Sub

    ''' <summary>
    ''' Opens frmCharge for a new charge or discount that already belongs to this patient. The
    ''' treatment combo is disabled because a charge created here is not tied to a treatment work.
    ''' The dialog is modal, so this method returns only after it closes.
    ''' </summary>
    Private Sub ShowPatientChargeForm(chargeType As modEnums.ChargeType)
        Dim Forma As New frmCharge

        Dim objCharge As New MainWrk.cCharge(PubObjDB)
        objCharge.Host = MainWrk.modEnums.Hosts.Patient
        objCharge.HostID = objAsthenis.ID

        Forma.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Forma.NewRecord = True
        Forma.objCharge = objCharge
        Forma.CallerForm = Me
        Forma.EnableTreatmentComboAndRelated = False
        Forma.PatientChargeType = chargeType
        Forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works out which row lies under the mouse by converting the cursor position to grid
    ''' coordinates. Only a real data row opens the editor, so double-clicks on group rows or empty
    ''' space are ignored. The charge itself is then read from the focused row.
    ''' </summary>
    Private Sub GridChargesView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridChargesView.DoubleClick
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim nRow As Integer
            Dim ChargesGridView As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

            nRow = getClickedRow(ChargesGridView, GridCharges.PointToClient(Cursor.Position))

            If ChargesGridView.IsDataRow(nRow) Then
                If GridChargesView.SelectedRowsCount <= 0 Then Exit Sub
                Dim Forma As New frmCharge
                Dim objCharge As New MainWrk.cCharge(PubObjDB)

                Dim ChargeID As String
                ChargeID = GridChargesView.GetFocusedRowCellValue(colChragesID)
                objCharge.LipsiStoixeiwnVasiID(ChargeID)

                Forma.objCharge = objCharge

                ' A charge linked to a treatment work (RelatedTreatmentID above 0) opens with the
                ' treatment combo enabled. A value of 0 or less means a standalone charge, so the
                ' combo is disabled.
                If CLng(objCharge.RelatedTreatmentID) <= 0 Then
                    Forma.EnableTreatmentComboAndRelated = False
                Else
                    Forma.EnableTreatmentComboAndRelated = True
                End If

                Forma.FillFormWithObjectData()
                ' Marks the freshly loaded record as unmodified before the dialog opens.
                Forma.DataSaved = True
                Forma.CallerForm = Me
                Forma.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                Forma.ShowDialog()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnDeleteCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCharge.Click
        Try
            DeleteCharge()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the focused charge. A charge linked to a treatment is refused with a message listing
    ''' the other options. Otherwise the user must confirm, with No as the default button. Both
    ''' early exits return the Boolean default, False, so the result is True only when the delete
    ''' ran and the grid was reloaded.
    ''' </summary>
    Private Function DeleteCharge() As Boolean Implements IChargesAndPatientTreatment.DeleteCharge
        Dim objCharge As New MainWrk.cCharge(PubObjDB)
        Dim str, strTitle As String
        Dim mbStyle As MsgBoxStyle
        Dim Response As MsgBoxResult

        Dim ChargeID As String
        ChargeID = GridChargesView.GetFocusedRowCellValue(colChragesID)
        objCharge.LipsiStoixeiwnVasiID(ChargeID)

        If CLng(objCharge.RelatedTreatmentID) > 0 Then
            str = rm.GetString("CANNOT_DELETE_CHARGE") + ControlChars.NewLine + ControlChars.NewLine + rm.GetString("PROPOSED_SOLUTIONS") + ControlChars.NewLine + rm.GetString("SET_CHARGE_TO_ZEO") + ControlChars.NewLine + rm.GetString("DEL_REL_TREAT_WORK")
            strTitle = rm.GetString("DEL_CHARGE")
            mbStyle = MsgBoxStyle.OkOnly + MsgBoxStyle.Information

            MsgBox(str, mbStyle, strTitle)
            objCharge = Nothing
            Exit Function
        Else
            ' DefaultButton2 makes No the default, so pressing Enter does not delete.
            mbStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2
            Response = MsgBox(rm.GetString("Q_DELETE_CHARGE"), mbStyle, rm.GetString("DEL_CHARGE"))
            If Response = MsgBoxResult.No Then
                objCharge = Nothing
                Exit Function
            End If
        End If

        objCharge.Delete(ChargeID)
        LoadCharges()
        Return True

    End Function

    ''' <summary>
    ''' A payment with no INVOICE_ID opens in frmPayment. A payment tied to an invoice opens that
    ''' invoice instead, so such payments are handled through their invoice.
    ''' </summary>
    Private Sub GridPayments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPaymentsView.DoubleClick
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim nRow As Integer
            Dim PaymentsGridView As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

            nRow = getClickedRow(PaymentsGridView, GridPayments.PointToClient(Cursor.Position))

            If PaymentsGridView.IsDataRow(nRow) Then
                If GridPaymentsView.SelectedRowsCount <= 0 Then Exit Sub

                If (IsDBNull(GridPaymentsView.GetFocusedDataRow.Item("INVOICE_ID"))) Then

                    Dim Forma As New frmPayment
                    Dim objPayment As New MainWrk.cPayment(PubObjDB)

                    Dim PaymentID As String
                    PaymentID = GridPaymentsView.GetFocusedRowCellValue(colPaymentsID)
                    objPayment.LoadObjectWithData(PaymentID)
                    Forma.objPayment = objPayment
                    Forma.FillFormWithObjectData()
                    Forma.DataSaved = True
                    Forma.CallerForm = Me
                    Forma.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                    Forma.ShowDialog()
                Else
                    LoadInvoice(Me.FindForm(), GridPaymentsView.GetFocusedDataRow.Item("INVOICE_ID"))
                End If
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    Private Sub btnNewInvoice_Click(sender As System.Object, e As System.EventArgs) Handles btnNewInvoice.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The form is passed as owner so the invoice workflow runs on behalf of this patient
            ' form.
            CreateInvoice(Me, objAsthenis.ID)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Opens a blank payment already assigned to this patient. frmPayment receives CallerForm = Me.
    ''' </summary>
    Private Sub btnNewPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewPayment.Click
        Dim Forma As New frmPayment
        Dim objPayment As New MainWrk.cPayment(PubObjDB)
        objPayment.Host = MainWrk.modEnums.Hosts.Patient
        objPayment.HostID = objAsthenis.ID

        Forma.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Forma.NewRecord = True
        Forma.objPayment = objPayment
        Forma.CallerForm = Me
        Forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' Follows the same invoice rule as the double-click: a payment tied to an invoice is not
    ''' deleted here, and its invoice is opened instead.
    ''' </summary>
    Private Sub btnDeletePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePayment.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            If (IsDBNull(GridPaymentsView.GetFocusedDataRow.Item("INVOICE_ID"))) Then

                Dim objPayment As New MainWrk.cPayment(PubObjDB)
                Dim Response As MsgBoxResult
                Dim mbStyle As MsgBoxStyle
                mbStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2
                Response = MsgBox(rm.GetString("Q_DELETE_PAYMENT"), mbStyle, rm.GetString("DELETE_PAYMENT"))
                If Response = MsgBoxResult.No Then Exit Sub

                Dim PaymentID As String
                PaymentID = GridPaymentsView.GetFocusedRowCellValue(colPaymentsID)
                objPayment.Delete(PaymentID)
                ' Passing True also refreshes the recalls form when the patient has payment
                ' reminders.
                LoadPayments(True)
            Else
                LoadInvoice(Me.FindForm(), GridPaymentsView.GetFocusedDataRow.Item("INVOICE_ID"))
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the related treatment work's description in place of its ID, looked up from the
    ''' database each time a cell's text is requested. For example, a value of "0" means no linked
    ''' treatment and shows as an empty cell.
    ''' </summary>
    Private Sub GridChargesView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridChargesView.CustomColumnDisplayText
        If e.Column Is colChragesRelatedTreatmentID Then
            Dim strPatientTreatmentWorkID As String
            strPatientTreatmentWorkID = e.Value

            If strPatientTreatmentWorkID <> "0" Then
                Dim oPatientTreatment As New MainWrk.cPatientTreatment()
                e.DisplayText = oPatientTreatment.GetPatientTreatmentWorkDescription(strPatientTreatmentWorkID, PubObjDB)
            Else
                e.DisplayText = ""
            End If
        End If
    End Sub



    ''' <summary>
    ''' Mouse moves are not forwarded while the treatment popup menu is open, so hover handling in
    ''' objTreat does not change under the menu.
    ''' </summary>
    Private Sub PicCanvas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicCanvas.MouseMove
        Try
            If PopupMenuTreatment.Opened Then Exit Sub

            objTreat.MouseMove(e.X, e.Y, False)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub PicCanvas_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicCanvas.MouseLeave
        If PopupMenuTreatment.Opened Then Exit Sub

        ' objTreat can suppress leave handling through DoNotRecieveMouseLeave. The tooth label is
        ' cleared only when PlanoPauseFlag is not set.
        If objTreat.DoNotRecieveMouseLeave Then Exit Sub

        objTreat.MouseLeave()

        If Not objTreat.PlanoPauseFlag Then
            lblToothInfo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps the form's copy and objTreat.SelectedWork in step. Set the selection through this
    ''' property, not through the field, or the canvas would apply a different work than the form
    ''' shows.
    ''' </summary>
    Private Property SelectedTreatmentWork As cTreatmentWork Implements ITreatmentWork.SelectedTreatmentWork
        Get
            Return moSelectedTreatmentWork
        End Get
        Set(ByVal value As cTreatmentWork)
            moSelectedTreatmentWork = value
            objTreat.SelectedWork = value
        End Set
    End Property

    ''' <summary>
    ''' Connects objTreat to the canvas, the patient and the settings, then draws the treatment. The
    ''' steps run in order: CanvasFileName is built from MapsPath, so MapsPath must be set first.
    ''' Event handlers call this with both flags False to redraw without reloading the grid or the
    ''' combos.
    ''' </summary>
    Public Sub TreatmentInit(Optional ByVal bLoadTreeTreatment As Boolean = True, Optional ByVal bLoadCombosTreatments As Boolean = True)
        Try

            If bLoadTreeTreatment Then
                LoadPatientTreatmentsInGrid()
            End If

            ' And evaluates both sides. Resetting LoadPerioExams means the perio combo loads only
            ' once until the flag is set again. When no exam is selected, Modified is cleared so
            ' an empty selection does not count as an edit.
            If objAsthenis.ShowPerio And LoadPerioExams Then
                objTreat.PerioDesigner.SelectedPerioExam = LoadPerioExamsInCombo()
                LoadPerioExams = False
                If objTreat.PerioDesigner.SelectedPerioExam Is Nothing Then
                    objTreat.PerioDesigner.Modified = False
                End If
            End If

            objTreat.MapsPath = PubAppPath & "\Maps\"
            objTreat.LoadAllWhole()
            objTreat.PictureBox = PicCanvas
            objTreat.CanvasFileName = objTreat.MapsPath & "Canvas"
            objTreat.CreateImageObjects()
            objTreat.CreateGraphics()

            objTreat.Asthenis = objAsthenis
            objTreat.oDB = PubObjDB

            ' The display mode is stored in settings by its enum name and defaults to the first
            ' named member. An unknown name makes Enum.Parse throw, which the outer handler
            ' reports.
            objTreat.ProvoliOdontiatrikwnPraksewn = System.Enum.Parse(GetType(MainWrk.modEnums.ProvoliOdontiatrikwnPraksewn), PubObjNINI.Configs("Settings").GetString("ProvoliOdontiatrikwnPraksewn", MainWrk.modEnums.ProvoliOdontiatrikwnPraksewn.ProtinomenesApoXamenesKaiThesi.ToString))

            objTreat.LoadToothCollection(PubToothCollection)
            objTreat.DrawPatientTreatment()
            objTreat.rm = rm
            ' The container style comes from the ScrollbarsPlanoy setting and defaults to Resize.
            objTreat.ScalePictureBox(Me.picPanel.Width, Me.picPanel.Height, CType(PubObjNINI.Configs("Settings").GetInt("ScrollbarsPlanoy", CInt(MainWrk.modEnums.TreatmentPlanContainerStyle.Resize)), MainWrk.modEnums.TreatmentPlanContainerStyle))

            If bLoadCombosTreatments Then LoadCombosTreatments(False)
            CtlPatientTreatment1.Focus()

            ResizeTreatmentTabControls()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the category combo. With SelectXwrisEpilogi True, the first category is selected.
    ''' Otherwise the saved index is restored and falls back to 0 when out of range; for example, a
    ''' saved 7 with 5 categories gives 0. Setting SelectedIndex raises SelectedIndexChanged, which
    ''' fills the work combo.
    ''' </summary>
    Private Sub LoadCombosTreatments(ByVal SelectXwrisEpilogi As Boolean)

        Dim objTreatmentWorkCategoryCollection As New cTreatmentWorkCategoryCollection(PubObjDB)
        Dim objTreatmentWorkCategory As cTreatmentWorkCategory
        Dim nSelectedTreatmentCategoryIndex As Integer
        objTreatmentWorkCategoryCollection.LoadCollection(rm)
        Me.cboTreatmentCategory.Properties.Items.Clear()
        For Each objTreatmentWorkCategory In objTreatmentWorkCategoryCollection
            Me.cboTreatmentCategory.Properties.Items.Add(objTreatmentWorkCategory)
        Next

        nSelectedTreatmentCategoryIndex = 0
        If Not SelectXwrisEpilogi Then
            nSelectedTreatmentCategoryIndex = PubObjNINI.Configs("Settings").GetInt("PlanoTherapeiasEpilegmeniKatigoria", 0)
            If nSelectedTreatmentCategoryIndex >= cboTreatmentCategory.Properties.Items.Count Then
                nSelectedTreatmentCategoryIndex = 0
            End If
        End If

        Me.cboTreatmentCategory.SelectedIndex = nSelectedTreatmentCategoryIndex
    End Sub

    Private Sub cboTreatmentCategory_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboTreatmentCategory.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis Then
            LoadListTreatmentCategories(PubFrmMain)
        End If
    End Sub

    Private Sub cboTreatmentCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTreatmentCategory.SelectedIndexChanged
        Try
            Dim objTreatmentWorkCollection As New cTreatmentWorkCollection
            ' Loads the works for the chosen category. The loop does not stop at a match, so if
            ' several works carry LastSelected, the last one stays selected. When none does, the
            ' first item is selected.
            Dim nCategoryID As Integer = CType(cboTreatmentCategory.SelectedItem, cTreatmentWorkCategory).ID
            objTreatmentWorkCollection.LoadCollection(nCategoryID, PubObjDB, rm)
            Me.cboTreatmentWork.Properties.Items.Clear()

            Dim blnThereWasLastSelected = False

            Dim objTreatmentWork As cTreatmentWork
            For Each objTreatmentWork In objTreatmentWorkCollection
                Me.cboTreatmentWork.Properties.Items.Add(objTreatmentWork)
                If objTreatmentWork.LastSelected Then
                    cboTreatmentWork.SelectedItem = objTreatmentWork
                    blnThereWasLastSelected = True
                End If
            Next

            If blnThereWasLastSelected = False Then
                Me.cboTreatmentWork.SelectedIndex = 0
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub cboTreatmentWork_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboTreatmentWork.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis Then
            LoadListTreatmentWorks(PubFrmMain)
        End If
    End Sub

    Private Sub cboTreatmentWork_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTreatmentWork.SelectedIndexChanged
        ' An item with WorkCategory 0 clears the selection, so objTreat has no work to apply.
        If CType(Me.cboTreatmentWork.SelectedItem, cTreatmentWork).WorkCategory = 0 Then
            SelectedTreatmentWork = Nothing
        Else
            SelectedTreatmentWork = CType(Me.cboTreatmentWork.SelectedItem, cTreatmentWork)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both combos while keeping the user's choices. The current category and work are
    ''' stored first, the combos are refilled, and then each choice is found again by ID, because
    ''' the new items are new objects. Selecting the category refills the works, so the work is
    ''' searched among the reloaded works. If it is not found, the default chosen by the category
    ''' handler stays.
    ''' </summary>
    Public Sub ReloadTreatmentCombos()

        If cboTreatmentCategory.SelectedIndex < 0 Then Exit Sub

        Dim oTreatmentCategory As cTreatmentWorkCategory
        oTreatmentCategory = CType(cboTreatmentCategory.SelectedItem, cTreatmentWorkCategory)

        Dim oTreatmentWork As cTreatmentWork
        oTreatmentWork = CType(cboTreatmentWork.SelectedItem, cTreatmentWork)

        LoadCombosTreatments(True)

        Dim oTreatmentCategory2 As cTreatmentWorkCategory
        For Each oTreatmentCategory2 In cboTreatmentCategory.Properties.Items
            If oTreatmentCategory2.ID = oTreatmentCategory.ID Then
                Me.cboTreatmentCategory.SelectedItem = oTreatmentCategory2
                Exit For
            End If
        Next

        Dim oTreatmentWork2 As cTreatmentWork
        For Each oTreatmentWork2 In cboTreatmentWork.Properties.Items
            If oTreatmentWork2.ID = oTreatmentWork.ID Then
                Me.cboTreatmentWork.SelectedItem = oTreatmentWork2
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' When tabPlano is False, the control's default category follows objTreat's current category
    ''' before the control is initialised for this patient.
    ''' </summary>
    Public Sub LoadPatientTreatmentsInGrid() Implements MainWrk.IChargesAndPatientTreatment.LoadPatientTreatmentsInGrid
        If Not tabPlano Then
            CtlPatientTreatment1.DefaultTreatmentCategory = objTreat.SelectedTreatmentCategory
        End If
        CtlPatientTreatment1.InitControl(objAsthenis.ID)
    End Sub

    ''' <summary>
    ''' Charges created from the canvas appear in the charges grid at once.
    ''' </summary>
    Private Sub objTreat_PatientCharged() Handles objTreat.PatientCharged
        LoadCharges()
    End Sub

    ''' <summary>
    ''' The category index is saved so that the next LoadCombosTreatments(False) reopens the
    ''' category the user last worked in.
    ''' </summary>
    Private Sub objTreat_PatientTreatmentAdded() Handles objTreat.PatientTreatmentAdded
        LoadPatientTreatmentsInGrid()
        PubObjNINI.Configs("Settings").Set("PlanoTherapeiasEpilegmeniKatigoria", Me.cboTreatmentCategory.SelectedIndex)
    End Sub


    ''' <summary>
    ''' For a fragment work (ErgasiaFragmou), the label shows the area description for the tooth's
    ''' permanent ID. Otherwise, or with no work selected, it shows the tooth's own description.
    ''' </summary>
    Private Sub objTreat_MouseOverTooth(ByVal strToothNumber As String) Handles objTreat.MouseOverTooth
        If SelectedTreatmentWork Is Nothing OrElse SelectedTreatmentWork.ErgasiaFragmou = False Then
            lblToothInfo.Text = PubToothCollection(strToothNumber).ToothDescription
        Else
            lblToothInfo.Text = cMapsCollection.GetPerioxiFragmouDescription(CStr(cTooth.GetPermamentToothID(strToothNumber)), rm)
        End If
    End Sub


    Private Sub CtlPatientTreatment1_ChargesModified() Handles CtlPatientTreatment1.ChargesModified
        LoadCharges()
    End Sub

    ''' <summary>
    ''' Loads the clicked treatment into the form-level objPatientTreat and shows it modally in
    ''' frmPatientTreatment2. The dialog is disposed once it closes.
    ''' </summary>
    Private Sub CtlPatientTreatment1_DoubleClickOnPatientTreatment(PatientTreatmentID As String) Handles CtlPatientTreatment1.DoubleClickOnPatientTreatment
        Try
            Cursor.Current = Cursors.WaitCursor

            objPatientTreat = New MainWrk.cPatientTreatment
            objPatientTreat.oDB = PubObjDB

            objPatientTreat.LipsiStixeiwn(PatientTreatmentID)

            Dim Forma As New frmPatientTreatment2
            Forma.CtlPatientTreatmentDetails1.CallerFrmAsthenis = Me
            Forma.CtlPatientTreatmentDetails1.objPatientTreatment = objPatientTreat
            Forma.CtlPatientTreatmentDetails1.FillFormWithObjPatientTreatmentData()
            Forma.CtlPatientTreatmentDetails1.DataSaved = True
            Forma.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Forma.ShowDialog()
            Forma.Dispose()


        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Redraws only, without reloading the treatment grid or the combos.
    ''' </summary>
    Private Sub CtlPatientTreatment1_DrawPatientTreatments() Handles CtlPatientTreatment1.DrawPatientTreatments
        TreatmentInit(False, False)
    End Sub

    ''' <summary>
    ''' The new category is passed to objTreat before the redraw, so the canvas shows that
    ''' category's treatments.
    ''' </summary>
    Private Sub CtlPatientTreatment1_SelectedTreatmentCategoryChanged(TreatmentCategory As modEnums.TreatmentCategory) Handles CtlPatientTreatment1.SelectedTreatmentCategoryChanged
        objTreat.SelectedTreatmentCategory = TreatmentCategory
        TreatmentInit(False, False)
    End Sub


    Private Sub CtlPatientTreatment1_SelectedAltTreatDescriptionChanged(SelectedAltTreatDescription As String) Handles CtlPatientTreatment1.SelectedAltTreatDescriptionChanged
        objTreat.SelectedAltTreatDescription = SelectedAltTreatDescription
    End Sub

    Private Sub CtlPatientTreatment1_OnBarButtonItemProepiskopisiSxediouTherapeiasItemClick() Handles CtlPatientTreatment1.OnBarButtonItemProepiskopisiSxediouTherapeiasItemClick
        modPublicMethods.ShowFrmProteinomenoSxedioTherapeias(objAsthenis, objTreat.SelectedAltTreatDescription)
    End Sub

    ''' <summary>
    ''' Returns the chosen picture through the ByRef argument. If the dialog is cancelled, FileName
    ''' stays empty and selectedImage is left unchanged. The Bitmap constructor throws
    ''' ArgumentException for a file that is not a valid image, which gives the friendly message.
    ''' The outer Finally restores the cursor even after these early exits.
    ''' </summary>
    Private Sub objTreat_PatientTreatmentEpilogiEikonas(ByRef selectedImage As System.Drawing.Image) Handles objTreat.PatientTreatmentEpilogiEikonas
        Dim strFileName As String

        Dim objOpenFileDialog As New OpenFileDialog
        Dim bmp As Bitmap

        Try
            objOpenFileDialog.Title = rm.GetString("SELECT_IMAGE")
            objOpenFileDialog.Filter = rm.GetString("IMAGE_FILE_TYPES")
            objOpenFileDialog.ShowDialog()
            strFileName = objOpenFileDialog.FileName

            If strFileName = "" Then
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor

            Try
                bmp = New Bitmap(strFileName)
            Catch ex As ArgumentException
                MessageBox.Show(rm.GetString("FILE_TYPE_NOT_AN_IMAGE"), rm.GetString("SELECT_IMAGE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Catch ex As Exception
                PubObjErr.ShowBadError(ex, "")
                Exit Sub
            End Try
            selectedImage = bmp

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub picPanel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPanel.Resize
        Try
            ' AutoScroll is turned on only when ScrollbarsPlanoy is 1.
            If CType(PubObjNINI.Configs("Settings").GetString("ScrollbarsPlanoy", "0"), Integer) = 1 Then
                picPanel.AutoScroll = True
            Else
                picPanel.AutoScroll = False
            End If

            objTreat.ScalePictureBox(picPanel.Width, picPanel.Height, CType(PubObjNINI.Configs("Settings").GetInt("ScrollbarsPlanoy", CInt(MainWrk.modEnums.TreatmentPlanContainerStyle.Resize)), MainWrk.modEnums.TreatmentPlanContainerStyle))

            ' Changing the canvas height and setting it back makes the picture box take part in
            ' layout again after rescaling, without leaving any lasting change in size.
            Dim origHeight = Me.PicCanvas.Height
            Me.PicCanvas.Height = origHeight + 1
            Me.PicCanvas.Height = origHeight
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

End Class
