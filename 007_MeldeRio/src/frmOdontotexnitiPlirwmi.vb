''' <summary>
''' Edits one payment held in a MainWrk.cOdontotexnitiPlirwmi object and refreshes the caller form's
''' payments after a change. objOdontotexnitiPlirwmi and CallerForm must be set before Save or
''' Delete, since both are used without a check. FillFormWithObjectData copies the object into the
''' controls, and Save copies them back before inserting or modifying. DataSaved drives the buttons
''' and the close prompt: any edit clears it, and a save or delete sets it.
''' </summary>
Public Class frmOdontotexnitiPlirwmi

    Dim mblnNewRecord As Boolean
    ''' <summary>
    ''' Starts True, so an untouched form closes without a prompt.
    ''' </summary>
    Dim mblnDataSaved As Boolean = True
    Dim mobjOdontotexnitiPlirwmi As MainWrk.cOdontotexnitiPlirwmi
    Dim mfrmOdontotexnitis As frmOdontotexitis

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal value As Boolean)
            mblnNewRecord = value
            ' A new record has nothing stored yet, so Delete stays disabled.
            If value = True Then
                Me.btnDelete.Enabled = False
                Me.Text = rm.GetString("NEW_PAYMENT")
            Else
                Me.Text = rm.GetString("PAYMENT")
            End If
        End Set
    End Property

    Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal value As Boolean)
            mblnDataSaved = value
            If value = True Then
                Me.btnSave.Enabled = False
                Me.btnDelete.Enabled = True
                ' Once saved, the record exists, so a later save would call Modify instead of
                ' Insert.
                NewRecord = False
            Else
                Me.btnSave.Enabled = True
            End If
        End Set
    End Property

    Property CallerForm() As frmOdontotexitis
        Get
            Return mfrmOdontotexnitis
        End Get
        Set(ByVal Value As frmOdontotexitis)
            mfrmOdontotexnitis = Value
        End Set
    End Property

    Property objOdontotexnitiPlirwmi() As MainWrk.cOdontotexnitiPlirwmi
        Get
            Return mobjOdontotexnitiPlirwmi
        End Get
        Set(ByVal value As MainWrk.cOdontotexnitiPlirwmi)
            mobjOdontotexnitiPlirwmi = value
        End Set
    End Property

    ''' <summary>
    ''' Setting these controls from code, as FillFormWithObjectData does, can also raise these
    ''' events and mark the form unsaved.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged, txtValue.ValueChanged, dtTransactionDate.TextChanged
        DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The object must hold the current control values before Insert or Modify stores it.
            FillObjectWithData()

            If NewRecord = True Then
                mobjOdontotexnitiPlirwmi.Insert()
            Else
                mobjOdontotexnitiPlirwmi.Modify()
            End If
            ' Set before Close so the Closing handler sees no unsaved edits and does not prompt.
            DataSaved = True
            CallerForm.LoadPayments()
            Me.Close()
        Catch ex As Exception
            ' On failure the form stays open and DataSaved remains False.
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub FillObjectWithData()
        With mobjOdontotexnitiPlirwmi
            .Notes = txtNotes.Text
            ' Stored as a short date string in the current culture's format, so the time of day is
            ' dropped.
            .ImerominiaKataxwrisis = dtTransactionDate.Value.ToShortDateString
            .Poso = txtValue.Value
        End With
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MessageBox.Show(rm.GetString("Q_DELETE_PAYMENT"), rm.GetString("DELETE_PAYMENT"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                objOdontotexnitiPlirwmi.Delete(objOdontotexnitiPlirwmi.ID)
                CallerForm.LoadPayments()
                ' Marked saved before Close so the deleted record does not trigger the
                ' unsaved-changes prompt.
                DataSaved = True
                Me.Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Public Sub FillFormWithObjectData()
        With objOdontotexnitiPlirwmi
            Me.dtTransactionDate.Value = .ImerominiaKataxwrisis
            Me.txtValue.Text = .Poso
            Me.txtNotes.Text = .Notes
        End With
    End Sub

    Private Sub txtValue_ValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles txtValue.ValidationError
        ' Invalid input is replaced by 0 and focus is released, so the user can leave the field.
        txtValue.Value = 0
        e.RetainFocus = False
    End Sub

    Private Sub frmOdontotexnitiPlirwmi_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The flags add together, and DefaultButton2 makes No the default answer.
        Dim d As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
        Dim r As MsgBoxResult

        If DataSaved = False Then
            r = MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), d, PubAppName)
            ' No keeps the form open. Yes lets it close without saving, so the edits are
            ' discarded.
            If r = MsgBoxResult.No Then
                e.Cancel = True
            ElseIf r = MsgBoxResult.Yes Then
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub txtValue_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.GotFocus
        ' Selecting everything lets typing replace the whole amount.
        txtValue.SelectAll()
    End Sub
End Class
