' Edit form for one work item of a caller form: it copies the item's description and price into
' two editors, tracks unsaved edits through DataSaved, and on save or delete writes through the
' item object and asks the caller form to reload its lists. Before showing it, the caller must set
' CallerForm and objOdontotexnitiErgasia, set NewRecord, and call FillFormWithObjectData.
' DataSaved starts True, so an untouched form closes without a prompt. Setting DataSaved to True
' also clears NewRecord, so after one save any later save modifies instead of inserting.
Imports GenLib

Public Class frmOdontotexnitisErgasia

#Region "Member Vars"

    Private mblnNewRecord As Boolean
    Private mblnDataSaved As Boolean = True
    Private mfrmOdontotexnitis As frmOdontotexitis

    Private mobjOdontotexnitiErgasia As MainWrk.cOdontotexnitiErgasia

#End Region

#Region "Properties"

    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mblnNewRecord = Value
            ' True disables delete because nothing is stored yet; False leaves the delete button
            ' as it is, since only a True DataSaved turns it back on.
            If Value = True Then
                Me.Text = rm.GetString("NEW_ACTIVITY")
                btnDelete.Enabled = False
            Else
                Me.Text = rm.GetString("ACTIVITY")
            End If
        End Set
    End Property

    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            ' A saved item can be deleted and is no longer new, so a second save goes to Modify
            ' rather than Insert.
            If Value = True Then
                btnSave.Enabled = False
                btnDelete.Enabled = True
                Me.NewRecord = False
            Else
                btnSave.Enabled = True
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

    Public Property objOdontotexnitiErgasia() As MainWrk.cOdontotexnitiErgasia
        Get
            Return mobjOdontotexnitiErgasia
        End Get
        Set(ByVal Value As MainWrk.cOdontotexnitiErgasia)
            mobjOdontotexnitiErgasia = Value
        End Set
    End Property

#End Region

    '---------------------------------------------------------------------------------------
    ' Purpose	: Marks data as unsaved whenever a change is made
    '---------------------------------------------------------------------------------------
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As EventArgs) Handles txtPrice.ValueChanged, txtDescription.TextChanged
        Me.DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            'validate data fields
            If Me.ValidateStoixeia = Validation.InvalidEntry Then Exit Sub

            Me.FillObjectWithData()

            ' Both branches end by reloading LoadErgasies below; only a modify also reloads
            ' LoadParagelies, LoadParalaves and LoadCharges on the caller.
            If NewRecord = True Then
                objOdontotexnitiErgasia.Insert()
            Else
                objOdontotexnitiErgasia.Modify()
                CallerForm.LoadParagelies()
                CallerForm.LoadParalaves()
                CallerForm.LoadCharges()
            End If
            ' This must come before Close, otherwise the Closing handler would see unsaved data
            ' and ask for confirmation.
            DataSaved = True

            CallerForm.LoadErgasies()

            Me.Close()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
            Exit Sub
        End Try
    End Sub

    Private Function ValidateStoixeia() As Validation
        ' The description is the only required field, and whitespace alone counts as empty; the
        ' price is not checked here.
        If txtDescription.Text.Trim = "" Then
            MsgBox(rm.GetString("ENTER_ACTIVITY_DESC"), MsgBoxStyle.Exclamation, rm.GetString("CANNOT_SAVE"))
            txtDescription.Focus()
            Return Validation.InvalidEntry
        Else
            Return Validation.ValidEntry
        End If
    End Function

    Private Sub FillObjectWithData()
        '---------------------------------------------------------------------------------------
        ' Purpose	: Get all the form data into the Object to be saved
        '---------------------------------------------------------------------------------------
        '
        With objOdontotexnitiErgasia
            .Description = txtDescription.Text
            .Price = txtPrice.Value
        End With

    End Sub

    Public Sub FillFormWithObjectData()
        '---------------------------------------------------------------------------------------
        ' Purpose	: Get all the object data into the form to be displayed
        '---------------------------------------------------------------------------------------
        '
        With objOdontotexnitiErgasia
            txtDescription.Text = .Description
            ' The price goes in through Text rather than Value, so the editor converts it from
            ' text.
            txtPrice.Text = .Price
        End With

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmOdontotexnitisErgasia_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Const Style As Integer = MsgBoxStyle.YesNo + _
                    MsgBoxStyle.Question + _
                    MsgBoxStyle.DefaultButton2

        ' The prompt appears only while there are unsaved edits; No cancels the close, and Yes
        ' lets the form close without saving. The default button is No, so pressing Enter keeps
        ' the form open.
        If Not DataSaved Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), Style, PubAppName)
                Case MsgBoxResult.No : e.Cancel = True : Exit Sub
                Case MsgBoxResult.Yes : e.Cancel = False
            End Select
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click

        ' The default button is No, so pressing Enter does not delete.
        If MessageBox.Show(rm.GetString("Q_DELETE_TREATMENT"), rm.GetString("DELETE_TREATMENT_WORK"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.No Then Return
        '
        Try
            ' Any failure during the delete or the reload shows the same generic message, the
            ' exception detail is dropped, and the form stays open.
            objOdontotexnitiErgasia.Delete(objOdontotexnitiErgasia.ID)
            CallerForm.LoadErgasies()
            '
            DataSaved = True
            Close()

        Catch
            MessageBox.Show(rm.GetString("CANNOT_DELETE_ACTIVITY"), rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End Try
    End Sub

    Private Sub txtPrice_ValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles txtPrice.ValidationError
        ' An invalid price is reset to 0 and focus is allowed to leave, so a bad entry never traps
        ' the user in the field.
        Me.txtPrice.Value = 0
        e.RetainFocus = False
    End Sub

    Private Sub txtPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.GotFocus
        ' Selecting all on focus lets typing replace the current price instead of appending to it.
        txtPrice.SelectAll()
    End Sub

End Class
