' Edits one payment record held in objPromitheftiPlirwmi and sends changes back through
' CallerForm. The caller sets the record, CallerForm and NewRecord, then calls
' FillFormWithObjectData. Any edit clears DataSaved, which enables Save. Save copies the controls
' into the record, then inserts or modifies it, refreshes the caller's list and closes. The
' closing handler asks before closing only while DataSaved is False.
Imports DataWrk
Imports MainWrk
Imports GenLib.DLL_GeneralFunctions
Imports GenLib.DLL_OpenForms
Imports GenLib.DLL_ObjectPresentation

Public Class frmPromitheftiPlirwmi


#Region "Properties"


    Private mblnNewRecord As Boolean
    Private mblnDataSaved As Boolean = True
    Private mobjPromitheftiPlirwmi As cPromitheftiPlirwmi
    Private mfrmPromitheftis As frmPromitheftis


#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "Form Events"
    ''' <summary>
    ''' Setting this also sets the window title from the resource strings, so it doubles as the
    ''' new-or-existing indicator shown to the user.
    ''' </summary>
    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal value As Boolean)
            mblnNewRecord = value
            If value Then
                Me.Text = rm.GetString("NEW_PAYMENT")
            Else
                Me.Text = rm.GetString("PAYMENT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting True disables Save, enables Delete and clears NewRecord, so a later save updates the
    ''' row instead of inserting it again. Only the setter changes the buttons; the initial True
    ''' field value does not run it.
    ''' </summary>
    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal value As Boolean)
            mblnDataSaved = value
            If value Then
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
        Set(ByVal value As frmPromitheftis)
            mfrmPromitheftis = value
        End Set
    End Property

    Public Property objPromitheftiPlirwmi() As cPromitheftiPlirwmi
        Get
            Return mobjPromitheftiPlirwmi
        End Get
        Set(ByVal value As cPromitheftiPlirwmi)
            mobjPromitheftiPlirwmi = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Shared handler for the amount, date and notes editors, so any edit marks the form unsaved.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtValue.ValueChanged, _
        dtTransactionDate.TextChanged, _
        txtNotes.TextChanged
        DataSaved = False
    End Sub

    ''' <summary>
    ''' NewRecord defaults to False, so this calls Modify unless the caller set NewRecord to True.
    ''' If Insert or Modify throws, the error is shown, DataSaved stays False and the form stays
    ''' open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            FillObjectWithData()
            If NewRecord = True Then
                mobjPromitheftiPlirwmi.Insert()
            Else
                mobjPromitheftiPlirwmi.Modify()
            End If
            ' Must be set before Close so the closing handler does not prompt about unsaved
            ' changes.
            DataSaved = True

            CallerForm.LoadPayments()

            Me.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MessageBox.Show(rm.GetString("Q_DELETE_PAYMENT"), _
              rm.GetString("DELETE_PAYMENT"), _
            MessageBoxButtons.YesNo, MessageBoxIcon.Warning, _
            MessageBoxDefaultButton.Button2) = vbYes Then
                ' DataSaved is set True after the delete so closing skips the unsaved-changes
                ' prompt.
                objPromitheftiPlirwmi.Delete(objPromitheftiPlirwmi.ID)
                CallerForm.LoadPayments()
                DataSaved = True
                Me.Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try


    End Sub

    Private Sub FillObjectWithData()
        With mobjPromitheftiPlirwmi
            .Notes = txtNotes.Text
            ' The picker's date is converted by getMySQLDate before it is stored on the record.
            .ImerominiaKataxwrisis = DataFunctions.getMySQLDate(dtTransactionDate.Value)
            .Poso = txtValue.Value
        End With
    End Sub

    Public Sub FillFormWithObjectData()
        With objPromitheftiPlirwmi
            dtTransactionDate.Value = .ImerominiaKataxwrisis
            txtValue.Text = .Poso
            txtNotes.Text = .Notes
        End With
    End Sub

    ''' <summary>
    ''' An invalid amount is reset to 0, and focus is allowed to leave the editor.
    ''' </summary>
    Private Sub txtValue_ValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles txtValue.ValidationError
        txtValue.Value = 0
        e.RetainFocus = False

    End Sub

    Private Sub frmPromitheftiPlirwmi_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Const STYLE As MsgBoxStyle = MsgBoxStyle.YesNo Or _
        MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
        If DataSaved = False Then
            ' Yes lets the form close without saving. No cancels the close. The prompt appears
            ' only when DataSaved is False.
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), STYLE, PubAppName)
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Selecting all the text means typing replaces the whole amount.
    ''' </summary>
    Private Sub txtValue_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.GotFocus
        txtValue.SelectAll()
    End Sub

End Class
