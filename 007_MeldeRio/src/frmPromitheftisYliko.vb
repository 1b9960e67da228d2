' Edits the description and price of one MainWrk.cPromitheftiYliko object, writes it back, and
' makes the calling frmPromitheftis form reload its lists. Before use, the caller must set
' CallerForm and objPromitheftiYliko, because save and delete use both. NewRecord chooses between
' Insert and Modify. Any edit clears DataSaved, which enables Save, and a successful save or
' delete sets it back before closing, so the Closing handler prompts only while edits are pending.
Imports GenLib.modEnums
Imports MeldeRio.modPublicVariables

Public Class frmPromitheftisYliko
    Private mblnNewRecord As Boolean
    ''' <summary>
    ''' Starts True so a form closed before any edit raises no prompt.
    ''' </summary>
    Private mblnDataSaved As Boolean = True
    Private mfrmPromitheftis As frmPromitheftis
    Private mobjPromitheftiYliko As MainWrk.cPromitheftiYliko
#Region "Properties"
    Public Property NewRecord() As Boolean
        Get
            NewRecord = mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mblnNewRecord = Value
            ' A new record has nothing stored yet, so Delete is disabled.
            If Value = True Then
                Me.Text = rm.GetString("NEW_PRODUCT")
                Me.btnDelete.Enabled = False
            Else
                Me.Text = rm.GetString("PRODUCT")
            End If
        End Set
    End Property

    Public Property DataSaved() As Boolean
        Get
            DataSaved = mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            If Value = True Then
                Me.btnSave.Enabled = False
                Me.btnDelete.Enabled = True
                ' For example, saving a new item runs Insert, then this line turns NewRecord
                ' False, which retitles the form, and a second save on the same form calls Modify
                ' instead.
                Me.NewRecord = False
            Else
                Me.btnSave.Enabled = True
            End If
        End Set
    End Property

    Public Property CallerForm() As frmPromitheftis
        Get
            CallerForm = mfrmPromitheftis
        End Get
        Set(ByVal Value As frmPromitheftis)
            mfrmPromitheftis = Value
        End Set

    End Property

    Public Property objPromitheftiYliko() As MainWrk.cPromitheftiYliko
        Get
            objPromitheftiYliko = mobjPromitheftiYliko
        End Get
        Set(ByVal Value As MainWrk.cPromitheftiYliko)
            mobjPromitheftiYliko = Value
        End Set
    End Property
#End Region

#Region "Control Events"
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtDescription.TextChanged, txtPrice.ValueChanged
        DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSave.Click
        Try
            ' Invalid input stops here before the object is touched, leaving the form open with
            ' focus on the description.
            If Me.ValidateStoixeia() = Validation.Invalid Then Exit Sub
            FillObjectWithData()
            If Me.NewRecord = True Then
                Me.objPromitheftiYliko.Insert()
            Else
                Me.objPromitheftiYliko.Modify()
                ' Only an update reloads these three caller lists; an insert reloads just the item
                ' list below.
                Me.CallerForm.LoadParagelies()
                Me.CallerForm.LoadParalaves()
                Me.CallerForm.LoadCharges()
            End If
            ' This must precede Close so the Closing handler sees no pending edits. An exception
            ' in any step above skips it, shows the error and keeps the form open.
            Me.DataSaved = True
            Me.CallerForm.LoadYlika()
            Me.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Function ValidateStoixeia() As Validation
        If Me.txtDescription.Text.Trim = "" Then
            MsgBox(rm.GetString("ENTER_PRODUCT_DESC"), MsgBoxStyle.Exclamation, rm.GetString("CANNOT_SAVE"))
            Me.txtDescription.Focus()
            Return Validation.Invalid
        Else
            Return Validation.Valid
        End If
    End Function

    Private Sub FillObjectWithData()
        With objPromitheftiYliko()
            .Description = Me.txtDescription.Text
            .Price = Me.txtPrice.Value
        End With
    End Sub

    Public Sub FillFormWithObjectData()
        ' Assigning the text boxes can raise their change events, so DataSaved may be False after
        ' this call unless it is set again.
        With objPromitheftiYliko()
            Me.txtDescription.Text = .Description
            Me.txtPrice.Text = .Price
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmPromitheftisYliko_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles Me.Closing
        Dim msgBoxFlags As MsgBoxStyle
        msgBoxFlags = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
        ' Only unsaved edits prompt: Yes lets the window close without writing them, and No
        ' cancels the close.
        If Me.DataSaved = False Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), msgBoxFlags, PubAppName)
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
                Case Else
                    'DoNothing
            End Select
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnDelete.Click
        Dim strAns As MsgBoxResult
        strAns = MessageBox.Show(rm.GetString("Q_DELETE_PRODUCT"), _
                         rm.GetString("DELETE_PRODUCT"), MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        ' Any answer other than No goes on to delete; No is the default button.
        If strAns = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            objPromitheftiYliko.Delete(objPromitheftiYliko.ID)
            Me.CallerForm.LoadYlika()
            ' This is set before Close so no save prompt appears; if Delete throws, a warning is
            ' shown and the form stays open.
            Me.DataSaved = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(rm.GetString("CANNOT_DELETE_PRODUCT"), rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

    Private Sub txtPrice_ValidationError(ByVal sender As Object, _
        ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles txtPrice.ValidationError
        ' A price that fails validation becomes 0, and focus is allowed to leave the field.
        Me.txtPrice.Value = 0
        e.RetainFocus = False
    End Sub

    Private Sub txtPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.GotFocus
        ' Selecting the whole price on entry lets typing replace it.
        Me.txtPrice.SelectAll()
    End Sub


End Class
