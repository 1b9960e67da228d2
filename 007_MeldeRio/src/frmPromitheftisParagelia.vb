' Edits one MainWrk.cPromitheftiParageliaParalavi record in a dialog. The caller assigns the
' record, fills the product list with LoadCboYlika, and then either sets NewRecord or calls
' FillFormWithObjectData; on save the form writes the control values back. The record's
' EgineParalavi flag decides which date field the single date picker maps to and which caller
' refresh and delete methods run. Epistrofi negates product prices and changes the captions. Any
' edit clears DataSaved, which enables Save; saving or deleting sets it again and closes the form.
Imports GenLib.modEnums

Public Class frmPromitheftisParagelia
    Private mblnNewRecord As Boolean
    Private mblnDataSaved As Boolean = True
    Private mfrmPromitheftis As frmPromitheftis
    Private mobjPromitheftiParageliaParalavi As MainWrk.cPromitheftiParageliaParalavi
    ''' <summary>
    ''' While this is False, a product selection does not copy the product's price into txtPrice. It
    ''' starts False and becomes True only through the NewRecord setter with True, or at the end of
    ''' FillFormWithObjectData.
    ''' </summary>
    Private blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged As Boolean = False
    Dim mEpistrofi As Boolean = False

    ''' <summary>
    ''' This also fires while FillFormWithObjectData fills the controls, so loading a record leaves
    ''' DataSaved False unless it is set again afterwards.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles dtDateParagelia.TextChanged, txtSimioseis.TextChanged, _
    txtPosotita.ValueChanged, txtPrice.EditValueChanged, cboYliko.SelectedIndexChanged
        DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            If ValidateStoixeia() = Validation.Text_Is_Not_Complete Then Exit Sub
            FillObjectWithData()
            If NewRecord Then
                objPromitheftiParageliaParalavi.Insert()
                If objPromitheftiParageliaParalavi.EgineParalavi Then
                    ' After Insert, the object's notes are replaced before the charge is created:
                    ' with the RETURN_1 resource text when Epistrofi is set, otherwise with an
                    ' empty string.
                    objPromitheftiParageliaParalavi.Simioseis = IIf(Epistrofi, rm.GetString("RETURN_1"), "")
                    objPromitheftiParageliaParalavi.ChargePromithefti()
                End If
            Else
                objPromitheftiParageliaParalavi.Modify()
                If objPromitheftiParageliaParalavi.EgineParalavi Then
                    objPromitheftiParageliaParalavi.ChargePromitheftiModify()
                End If
            End If
            ' Setting this True also sets NewRecord False, so the Closing handler does not prompt
            ' when Close runs below.
            DataSaved = True
            ' Only LoadParagelies is refreshed when EgineParalavi is False; otherwise
            ' LoadParalaves and LoadCharges run, because only that path created or modified a
            ' charge.
            If objPromitheftiParageliaParalavi.EgineParalavi = False Then
                CallerForm.LoadParagelies()
            Else
                CallerForm.LoadParalaves()
                CallerForm.LoadCharges()
            End If

            Me.Close()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub
    Private Function ValidateStoixeia() As Validation
        If cboYliko.SelectedItem Is Nothing Then
            MsgBox(rm.GetString("Q_PLEASE_SELECT_PRODUCT"), MsgBoxStyle.Exclamation, rm.GetString("CANNOT_SAVE"))
            cboYliko.Focus()
            Return Validation.Text_Is_Not_Complete
        Else
            Return Validation.OK
        End If
    End Function
    Private Sub FillObjectWithData()
        With objPromitheftiParageliaParalavi
            ' ValidateStoixeia has already ensured that something is selected; the cast assumes
            ' every combo item is a cPromitheftiYliko, as LoadCboYlika adds them.
            .IDYlikou = CType(cboYliko.SelectedItem, MainWrk.cPromitheftiYliko).ID
            If objPromitheftiParageliaParalavi.EgineParalavi Then
                ' The one date picker feeds either ImerominiaParalavis or ImerominiaParagelias,
                ' converted through getMySQLDate; the other date property is left as it was.
                .ImerominiaParalavis = DataWrk.DataFunctions.getMySQLDate(dtDateParagelia.Value)
            Else
                .ImerominiaParagelias = DataWrk.DataFunctions.getMySQLDate(dtDateParagelia.Value)
            End If
            .Posotita = txtPosotita.Value
            .Price = txtPrice.EditValue
            .Synolo = txtTotal.EditValue
            .Simioseis = txtSimioseis.Text
        End With
    End Sub
    Public Sub FillFormWithObjectData()
        With objPromitheftiParageliaParalavi
            If objPromitheftiParageliaParalavi.EgineParalavi Then
                dtDateParagelia.Value = .ImerominiaParalavis
            Else
                dtDateParagelia.Value = .ImerominiaParagelias
            End If
            txtPosotita.Text = .Posotita
            txtPrice.EditValue = Convert.ToDecimal(.Price)
            txtSimioseis.Text = .Simioseis
            txtTotal.EditValue = Convert.ToDecimal(.Synolo)
            ' Epistrofi is inferred from a negative stored price: Price -4 gives True, so a later
            ' product change keeps the price negative.
            Epistrofi = (CDec(.Price) < 0)
        End With
        ' The price copy is suppressed while the saved product is reselected, so a stored price
        ' that differs from the product's current price is kept. If no item matches IDYlikou,
        ' nothing is selected, which happens when LoadCboYlika has not run first.
        blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged = False
        For Each obj As Object In cboYliko.Items
            If CType(obj, MainWrk.cPromitheftiYliko).ID = objPromitheftiParageliaParalavi.IDYlikou Then
                cboYliko.SelectedItem = obj
                Exit For
            End If
        Next
        blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged = True
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub frmPromitheftisParagelia_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim MB_STYLE As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
        If DataSaved = False Then
            ' The prompt appears only when DataSaved is False. No cancels the close so the form
            ' stays open; Yes lets it close without saving anything.
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), MB_STYLE, PubAppName)
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If
    End Sub
    Private Sub CalculateTotalPrice()
        Try
            ' The total is quantity times price, computed as a Double. For example, quantity 3 at
            ' price 2.50 gives 7.5, and a return price of -4 with quantity 2 gives -8.
            txtTotal.EditValue = CDbl(txtPosotita.Value) * Convert.ToDouble(CType(txtPrice.EditValue, Decimal))
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub


    Private Sub cboYliko_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYliko.SelectedIndexChanged
        If blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged = False Then Exit Sub
        ' Copies the selected product's price into txtPrice, negated for a return (4 becomes -4);
        ' that change then recalculates the total.
        Dim d As Decimal = CDec(CType(cboYliko.SelectedItem, MainWrk.cPromitheftiYliko).Price)
        txtPrice.EditValue = IIf(Not Epistrofi, d, -d)
    End Sub
    Public Sub LoadCboYlika()
        Dim oPromitheftiYlikaColl As New MainWrk.cPromitheftiYlikaCollection
        Dim objYliko As New MainWrk.cPromitheftiYliko
        oPromitheftiYlikaColl.oDB = PubObjDB
        ' Only products of the record's IDPromithefti are listed, so the record must be assigned
        ' before this call. Items are appended without clearing, so a second call duplicates them.
        oPromitheftiYlikaColl.LoadYlikaInCollection(objPromitheftiParageliaParalavi.IDPromithefti)

        cboYliko.BeginUpdate()
        For Each objYliko In oPromitheftiYlikaColl
            cboYliko.Items.Add(objYliko)
        Next
        cboYliko.EndUpdate()

    End Sub

    ''' <summary>
    ''' This handles the same two events as _DataChanged_, so each change both marks the form dirty
    ''' and refreshes the total.
    ''' </summary>
    Private Sub PosotitaOrPriceChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPosotita.ValueChanged, txtPrice.EditValueChanged
        CalculateTotalPrice()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim blnRet As Boolean = False
            ' The caller form performs the delete; its Boolean result decides whether this form
            ' closes.
            If objPromitheftiParageliaParalavi.EgineParalavi = False Then
                blnRet = CallerForm.DeleteParagelia()
            Else
                blnRet = CallerForm.DeleteParalaviOrEpistrofi()
            End If

            If blnRet Then
                ' Marking the form saved before Close keeps the Closing handler from asking about
                ' unsaved changes.
                DataSaved = True
                Me.Close()
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub txtPosotita_ValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles txtPosotita.ValidationError
        'Sto u/g editor tou u/g grid yparxoun provlimata me to validation kai to pop message.
        'Ara kanoume ayto to validation edw k exei arketa teleies causes.
        txtPosotita.Value = 0
        ' The invalid quantity has just been reset to zero, and focus is released instead of being
        ' held on the editor.
        e.RetainFocus = False
    End Sub

    Private Sub txtPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.GotFocus
        txtPrice.SelectAll()
    End Sub

    Private Sub txtPosotita_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPosotita.GotFocus
        txtPosotita.SelectAll()
    End Sub

#Region "Public Properties"
    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            ' Besides storing the flag, the setter sets the window caption and date label from
            ' EgineParalavi and Epistrofi, so both must be set before this property. True also
            ' disables Delete and enables the product-price copy; False only relabels the form.
            mblnNewRecord = Value
            If Value Then
                If Not objPromitheftiParageliaParalavi.EgineParalavi Then
                    lblDate.Text = rm.GetString("ORDER_DATE")
                    Me.Text = rm.GetString("NEW_ORDER")
                    btnDelete.Enabled = False
                Else
                    If Epistrofi = False Then
                        lblDate.Text = rm.GetString("RECEIPT_DATE")
                        Me.Text = rm.GetString("NEW_RECEIPT")
                    Else
                        lblDate.Text = rm.GetString("RETURN_DATE")
                        Me.Text = rm.GetString("NEW_RETURN")
                    End If
                    btnDelete.Enabled = False
                End If
                blnFlag_CboYliko_ProcessEvent_SelectedIndexChanged = True
            Else
                If objPromitheftiParageliaParalavi.EgineParalavi = False Then
                    lblDate.Text = rm.GetString("ORDER_DATE")
                    Me.Text = rm.GetString("ORDER")
                Else
                    If Epistrofi = False Then
                        lblDate.Text = rm.GetString("RECEIPT_DATE")
                        Me.Text = rm.GetString("RECEIPT")
                    Else
                        lblDate.Text = rm.GetString("RETURN_DATE")
                        Me.Text = rm.GetString("RETURN_1")
                    End If
                End If
            End If
        End Set
    End Property
    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            ' True disables Save, enables Delete and switches the captions to their
            ' existing-record forms through NewRecord; False only enables Save.
            mblnDataSaved = Value
            If Value Then
                btnSave.Enabled = False
                btnDelete.Enabled = True
                NewRecord = False
            Else
                btnSave.Enabled = True
            End If
        End Set
    End Property
    Public Property CallerForm() As frmPromitheftis
        Get
            Return mfrmPromitheftis
        End Get
        Set(ByVal Value As frmPromitheftis)
            mfrmPromitheftis = Value
        End Set
    End Property
    Public Property objPromitheftiParageliaParalavi() As MainWrk.cPromitheftiParageliaParalavi
        Get
            Return mobjPromitheftiParageliaParalavi
        End Get
        Set(ByVal Value As MainWrk.cPromitheftiParageliaParalavi)
            mobjPromitheftiParageliaParalavi = Value
        End Set
    End Property
    ''' <summary>
    ''' Marks a return. cboYliko_SelectedIndexChanged reads it to negate prices, the NewRecord
    ''' setter reads it for captions, and btnSave_Click reads it for the charge notes.
    ''' </summary>
    Public Property Epistrofi() As Boolean
        Get
            Return mEpistrofi
        End Get
        Set(ByVal Value As Boolean)
            mEpistrofi = Value
        End Set
    End Property
#End Region

End Class
