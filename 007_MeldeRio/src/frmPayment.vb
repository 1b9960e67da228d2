' Edits one payment record in a dialog: the caller sets objPayment and CallerForm, marks
' NewRecord, and for an existing record calls FillFormWithObjectData. Any edit clears DataSaved,
' which enables Save. Saving copies the fields into the object, inserts or modifies it, asks the
' caller to reload its payment list and closes. Delete takes the same path after a confirmation.
' The NewRecord and DataSaved setters drive each other and the button states, and the Closing
' handler uses DataSaved to decide whether to ask before closing.
Imports MainWrk

Public Class frmPayment
    Private mblnNewRecord As Boolean
    Private mblnDataSaved As Boolean
    Private mObjPayment As cPayment
    Private mIPayments As IPayments
    Private mblnEnableTreatmentComboAndRelated As Boolean

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mblnNewRecord = Value
            ' DataSaved = False first enables Save, and the next line disables it again. The field
            ' is then set directly, bypassing the DataSaved setter, which would reset NewRecord to
            ' False. A blank new form therefore closes without a prompt and cannot be saved until
            ' something is edited.
            If Value = True Then
                DataSaved = False
                Me.Text = rm.GetString("NEW_PAYMENT")
                btnSave.Enabled = False
                btnDelete.Enabled = False
                mblnDataSaved = True
            Else
                Me.Text = rm.GetString("PAYMENT")
            End If
        End Set
    End Property

    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            If Value = True Then
                btnSave.Enabled = False
                ' Once a record is saved it is no longer new, so a later save calls Modify instead
                ' of Insert.
                NewRecord = False
            Else
                btnSave.Enabled = True
            End If
        End Set
    End Property

    Public Property CallerForm() As IPayments
        Get
            Return mIPayments
        End Get
        Set(ByVal value As IPayments)
            mIPayments = value
        End Set
    End Property


    Public Property objPayment() As cPayment
        Get
            Return mObjPayment
        End Get
        Set(ByVal value As cPayment)
            mObjPayment = value
        End Set
    End Property

    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTransactionDate.TextChanged, _
                            txtNotes.TextChanged, txtValue.ValueChanged, txtArithmosApodiksis.EditValueChanged
        ' Any edit in the four bound controls marks the form unsaved, which enables Save and makes
        ' closing ask first.
        DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' On any exception the error is shown and the form stays open, with DataSaved still
            ' False.
            FillObjectWithData()
            If NewRecord = True Then
                objPayment.Insert()
            Else
                objPayment.Modify()
            End If
            ' DataSaved is set before Close so the Closing handler does not ask about unsaved
            ' changes.
            DataSaved = True
            Me.CallerForm.LoadPayments(True)
            Me.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub FillObjectWithData()
        With objPayment
            .Notes = txtNotes.Text
            .TransactionDate = dtTransactionDate.Value
            ' The numeric editor value is stored on the object as text.
            .Value = txtValue.Value.ToString
            .ArithmosApodiksis = txtArithmosApodiksis.Text
        End With
    End Sub

    Public Sub FillFormWithObjectData()
        Me.dtTransactionDate.Value = objPayment.TransactionDate
        Me.txtNotes.Text = objPayment.Notes
        Me.txtValue.Text = objPayment.Value
        Me.txtArithmosApodiksis.Text = objPayment.ArithmosApodiksis
    End Sub


    Private Sub frmPayment_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim style As MsgBoxStyle

        style = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
        If DataSaved = False Then
            ' Yes lets the form close without saving. No cancels the close. No is the default
            ' button.
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), style, PubAppName)
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MessageBox.Show(rm.GetString("Q_DELETE_PAYMENT"), rm.GetString("DELETE_PAYMENT"), _
             MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                objPayment.Delete(objPayment.ID)
                Me.CallerForm.LoadPayments(True)
                ' Marked saved before closing so the deleted record does not trigger the
                ' unsaved-changes prompt.
                DataSaved = True
                Me.Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Ignore any non numeric values.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtValue_ValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles txtValue.ValidationError
        ' Non-numeric input is replaced with 0, and focus may leave the control.
        txtValue.Value = 0
        e.RetainFocus = False
    End Sub

    ''' <summary>
    ''' Select value when cursor enters control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtValue_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.GotFocus
        txtValue.SelectAll()
    End Sub

End Class
