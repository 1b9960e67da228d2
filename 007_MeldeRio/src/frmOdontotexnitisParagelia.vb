' Provides a dialog for entering or editing one dental-technician order, receipt or return, held
' in a cOdontotexnitiParageliaParalavi object whose EgineParalavi flag marks it as a receipt. The
' record object must be assigned before NewRecord is set, and before LoadCboYlika or
' FillFormWithObjectData run, because each of these reads it. User edits go into the object
' through FillObjectWithData when saving, and FillFormWithObjectData copies stored values back
' into the controls. After a save or delete, the calling frmOdontotexitis refreshes its lists. The
' DataSaved flag controls the Save and Delete buttons and whether closing asks for confirmation.
Imports GenLib.modEnums
Imports MainWrk
Imports MainWrk.cOdontotexnitiErgasia
Imports DataWrk.DataFunctions
Imports Infragistics.Win.UltraWinEditors

Public Class frmOdontotexnitisParagelia

    Private mblnNewRecord As Boolean
    Private blnDataSaved As Boolean = True
    Private mfrmOdontotexnitis As frmOdontotexitis
    Private mobjOdontotexnitiParageliaParalavi As MainWrk.cOdontotexnitiParageliaParalavi
    ''' <summary>
    ''' True when the receipt is a return; its prices are then negative and its titles use the
    ''' return wording.
    ''' </summary>
    Private mEpistrofi As Boolean = False

    ''' <summary>
    ''' Gates cboYliko_SelectedIndexChanged so that choosing an item while loading a stored record
    ''' keeps the stored price instead of the catalog price.
    ''' </summary>
    Private blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged As Boolean = False

#Region " Make sure User wants to lose changes "

    ''' <summary>
    ''' Any edit to these controls enables Save and makes closing ask for confirmation. Values set
    ''' in code, as in FillFormWithObjectData, also raise these events.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYliko.SelectedIndexChanged, dtDateParagelia.TextChanged, txtPrice.EditValueChanged, txtSimioseis.TextChanged, txtPosotita.ValueChanged
        DataSaved = False
    End Sub

#End Region

#Region " Save & Close Window "

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Validation shows its own message, so the form stays open with nothing saved.
            If ValidateStoixeia() = Validation.InvalidData Then Exit Sub

            FillObjectWithData()

            If NewRecord Then
                objOdontotexnitiParageliaParalavi.Insert()
                If objOdontotexnitiParageliaParalavi.EgineParalavi Then
                    ' For a new receipt, the notes are replaced after Insert and before the charge
                    ' is created: the return label for a return, otherwise an empty string.
                    objOdontotexnitiParageliaParalavi.Simioseis = IIf(Epistrofi, rm.GetString("RETURN_1"), "")
                    objOdontotexnitiParageliaParalavi.ChargeOdontotexniti()
                End If
            Else
                objOdontotexnitiParageliaParalavi.Modify()
                If objOdontotexnitiParageliaParalavi.EgineParalavi Then objOdontotexnitiParageliaParalavi.ChargeOdontotexnitiModify()
            End If

            ' Besides disabling Save, this sets NewRecord to False, so the form is relabelled as
            ' an existing record. It also lets Close below skip the unsaved-changes prompt.
            DataSaved = True

            ' Orders refresh only the caller's order list. Receipts and returns also create
            ' charges, so the caller reloads both receipts and charges.
            If Not objOdontotexnitiParageliaParalavi.EgineParalavi Then
                CallerForm.LoadParagelies()
            Else
                CallerForm.LoadParalaves()
                CallerForm.LoadCharges()
            End If

            Me.Close()
        Catch Exc As Exception
            ' On any failure the error is shown and the form stays open, so the user can retry.
            PubObjErr.ShowBadError(Exc, "")
        End Try
    End Sub

    Private Function ValidateStoixeia() As Validation
        If cboYliko.SelectedItem Is Nothing Then
            MsgBox(rm.GetString("Q_PLEASE_SELECT_ACTIVITY"), MsgBoxStyle.Exclamation, rm.GetString("CANNOT_SAVE"))
            cboYliko.Focus()
            Return Validation.InvalidData
        Else
            Return Validation.ValidData
        End If
    End Function

    Private Sub FillObjectWithData()
        With objOdontotexnitiParageliaParalavi
            ' Assumes validation already guaranteed a selected item.
            .IDYlikou = CType(cboYliko.SelectedItem, cOdontotexnitiErgasia).ID
            If .EgineParalavi Then
                ' The single date picker feeds the receipt date or the order date, depending on
                ' the record kind.
                .ImerominiaParalavis = getMySQLDate(dtDateParagelia.Value)
            Else
                .ImerominiaParagelias = getMySQLDate(dtDateParagelia.Value)
            End If
            .Posotita = CStr(txtPosotita.Value)
            .Price = txtPrice.EditValue.ToString
            .Synolo = txtTotal.EditValue
            .Simioseis = txtSimioseis.Text
        End With
    End Sub

    Public Sub FillFormWithObjectData()
        With objOdontotexnitiParageliaParalavi
            If .EgineParalavi Then
                dtDateParagelia.Value = .ImerominiaParalavis
            Else
                dtDateParagelia.Value = .ImerominiaParagelias
            End If
            txtPosotita.Text = .Posotita
            Me.txtPrice.EditValue = System.Convert.ToDecimal(.Price)
            txtSimioseis.Text = .Simioseis
            Me.txtTotal.EditValue = System.Convert.ToDecimal(.Synolo)
            ' A return is recognized only by a negative stored price, e.g. Price "-12.50" gives
            ' Epistrofi True.
            Epistrofi = (CDec(.Price) < 0)

        End With

        Dim objYliko As Object
        ' Turning the flag off stops the selection below from overwriting the stored price. If no
        ' item ID matches, the combo stays unselected.
        blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged = False
        For Each objYliko In cboYliko.Items
            If CType(objYliko, cOdontotexnitiErgasia).ID = objOdontotexnitiParageliaParalavi.IDYlikou Then
                cboYliko.SelectedItem = objYliko
                Exit For
            End If
        Next
        blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged = True

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmOdontotexnitisParagelia_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Const CntrlsStyle As MsgBoxStyle = MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2

        ' Yes means discard the changes and close. No cancels the close and keeps the form open.
        If Not DataSaved Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), CntrlsStyle, PubAppName)
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
            End Select
        End If
    End Sub

#End Region

#Region " Calculate totalPrice "

    Private Sub CalculateTotalPrice()
        Try
            ' Total is quantity times unit price, e.g. 3 × 12.50 = 37.50. A price that cannot be
            ' converted is reported instead of updating the total.
            Me.txtTotal.EditValue = CDbl(txtPosotita.Value) * CDec(Me.txtPrice.EditValue)
        Catch Exc As Exception
            PubObjErr.ShowBadError(Exc, "")
        End Try
    End Sub

#End Region

    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mblnNewRecord = Value
            ' New records keep Delete disabled until the first save and turn on catalog-price
            ' filling from the item combo. The titles then say order, receipt or return based on
            ' EgineParalavi and Epistrofi.
            If Value Then
                If Not objOdontotexnitiParageliaParalavi.EgineParalavi Then
                    Me.lblDate.Text = rm.GetString("ORDER_DATE")
                    Me.Text = rm.GetString("NEW_ORDER")
                    Me.btnDelete.Enabled = False
                Else
                    If Not Epistrofi Then
                        Me.lblDate.Text = rm.GetString("RECEIPT_DATE")
                        Me.Text = rm.GetString("NEW_RECEIPT")
                    Else
                        Me.lblDate.Text = rm.GetString("RETURN_DATE")
                        Me.Text = rm.GetString("NEW_RETURN")
                    End If
                    Me.btnDelete.Enabled = False
                End If
                Me.blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged = True
            Else
                ' Existing records only change the labels. The combo price flag stays as
                ' FillFormWithObjectData left it.
                If Not objOdontotexnitiParageliaParalavi.EgineParalavi Then
                    Me.lblDate.Text = rm.GetString("ORDER_DATE")
                    Me.Text = rm.GetString("ORDER")
                Else
                    If Not Epistrofi Then
                        Me.lblDate.Text = rm.GetString("RECEIPT_DATE")
                        Me.Text = rm.GetString("RECEIPT")
                    Else
                        Me.lblDate.Text = rm.GetString("RETURN_DATE")
                        Me.Text = rm.GetString("RETURN_1")
                    End If
                End If

            End If
        End Set
    End Property

    Public Property DataSaved() As Boolean
        Get
            Return blnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            blnDataSaved = Value
            ' Saved state enables Delete, because a stored record now exists to remove.
            If Value Then
                Me.btnSave.Enabled = False
                Me.btnDelete.Enabled = True
                NewRecord = False
            Else
                Me.btnSave.Enabled = True
            End If
        End Set
    End Property

    Public Property CallerForm() As frmOdontotexitis
        Get
            Return mfrmOdontotexnitis
        End Get
        Set(ByVal Value As frmOdontotexitis)
            mfrmOdontotexnitis = Value
        End Set
    End Property

    Public Property objOdontotexnitiParageliaParalavi() As cOdontotexnitiParageliaParalavi
        Get
            Return mobjOdontotexnitiParageliaParalavi
        End Get
        Set(ByVal Value As cOdontotexnitiParageliaParalavi)
            mobjOdontotexnitiParageliaParalavi = Value
        End Set
    End Property

    Public Property Epistrofi() As Boolean
        Get
            Return mEpistrofi
        End Get
        Set(ByVal Value As Boolean)
            mEpistrofi = Value
        End Set
    End Property

    Public Sub LoadCboYlika()
        Dim collYlika As New cOdontotexnitiErgasiesCollection
        Dim objYliko As New cOdontotexnitiErgasia
        collYlika.oDB = PubObjDB
        ' Only items of the record's supplier (IDPromithefti) are listed. BeginUpdate/EndUpdate
        ' stop the combo redrawing for each added item.
        collYlika.LoadYlikaInCollection(objOdontotexnitiParageliaParalavi.IDPromithefti)
        cboYliko.BeginUpdate()
        For Each objYliko In collYlika
            cboYliko.Items.Add(objYliko)
        Next

        cboYliko.EndUpdate()
    End Sub

    Private Sub cboYliko_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYliko.SelectedIndexChanged
        If blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged Then
            Dim dbl As Decimal = CType(cboYliko.SelectedItem, MainWrk.cOdontotexnitiErgasia).Price
            ' Returns take the catalog price negated, e.g. item price 20 becomes -20, so the total
            ' is negative too.
            Me.txtPrice.EditValue = IIf(Epistrofi = False, dbl, -dbl)
        End If
    End Sub

    Private Sub PosotitaOrPriceChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.EditValueChanged, txtPosotita.ValueChanged
        CalculateTotalPrice()
    End Sub

    ''' <summary>
    ''' The caller form carries out the actual deletion and reports whether it happened. The dialog
    ''' closes only on success, after marking the data saved to skip the prompt.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim blnDeleted As Boolean = False
            If Not objOdontotexnitiParageliaParalavi.EgineParalavi Then
                blnDeleted = CallerForm.DeleteParagelia()
            Else
                blnDeleted = CallerForm.DeleteParalaviOrEpistrofi()
            End If

            If blnDeleted Then
                DataSaved = True
                Me.Close()
            End If
        Catch Exc As Exception
            PubObjErr.ShowBadError(Exc, "")
        End Try
    End Sub

    Private Sub txtPosotita_ValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles txtPosotita.ValidationError
        ' Invalid quantity input is reset to 0 and focus may leave, which recalculates the total
        ' as 0.
        txtPosotita.Value = 0
        e.RetainFocus = False
    End Sub

    Private Sub txtPosotita_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPosotita.GotFocus
        ' Selecting the whole value lets a typed number replace it instead of being appended.
        txtPosotita.SelectAll()
    End Sub


End Class
