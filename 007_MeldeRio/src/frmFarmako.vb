' Edits one medicine record held in a cFarmako object, copying the three text boxes to and from
' that object. Saving calls Insert or Modify depending on NewRecord. Two flags drive the buttons
' and the title. Any text edit sets DataSaved to false, which enables Save, and setting it true
' disables Save, enables Delete and clears NewRecord. After a save or delete the list form in
' CallerForm refreshes its grid, so CallerForm and objFarmako must be set before those buttons are
' used.
Imports MainWrk.cFarmako

Public Class frmFarmako

    Private mblnNewRecord As Boolean
    Private mblnDataSaved As Boolean = True
    Private mfrmListFarmaka As frmListFarmaka
    Private mobjFarmako As MainWrk.cFarmako

    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mblnNewRecord = Value
            ' Marking the record new disables Delete. Clearing the flag only changes the title,
            ' because Delete is re-enabled by DataSaved and not here.
            If Value Then
                Me.Text = rm.GetString("NEW_MEDICINE")
                btnDelete.Enabled = False
            Else
                Me.Text = rm.GetString("MEDICINE")
            End If
        End Set
    End Property

    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            If Value Then
                btnSave.Enabled = False
                btnDelete.Enabled = True
                ' Once stored, the record is no longer new, so any later save goes through Modify
                ' instead of Insert.
                NewRecord = False
            Else
                btnSave.Enabled = True
            End If
        End Set
    End Property

    Public Property CallerForm() As frmListFarmaka
        Get
            Return mfrmListFarmaka
        End Get
        Set(ByVal Value As frmListFarmaka)
            mfrmListFarmaka = Value
        End Set
    End Property

    Public Property objFarmako() As MainWrk.cFarmako
        Get
            Return mobjFarmako
        End Get
        Set(ByVal Value As MainWrk.cFarmako)
            mobjFarmako = Value
        End Set
    End Property

    ''' <summary>
    ''' Text set by FillFormWithObjectData also raises these events, so loading a record marks the
    ''' data unsaved too.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged, txtSxolia.TextChanged, txtDosologia.TextChanged
        DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try

            Cursor.Current = Cursors.WaitCursor

            FillObjectWithData()


            If NewRecord Then
                objFarmako.Insert()
            Else
                objFarmako.Modify()
            End If

            ' This is set before Close so the Closing handler sees saved data and does not prompt.
            DataSaved = True
            CallerForm.UpdateGridData()
            Me.Close()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub FillObjectWithData()

        With objFarmako
            .Description = txtDescription.Text
            .Sxolia = txtSxolia.Text
            .Dosologia = txtDosologia.Text

        End With

    End Sub

    ''' <summary>
    ''' Writing the boxes fires TextChanged, which sets DataSaved to False. A caller that wants a
    ''' clean form must set DataSaved after this call.
    ''' </summary>
    Public Sub FillFormWithObjectData()

        With objFarmako
            txtDescription.Text = .Description
            txtSxolia.Text = .Sxolia
            txtDosologia.Text = .Dosologia
        End With


    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmAsfalistikoTameio_Closing(ByVal sender As Object, _
                                            ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Dim MsgStyle As MsgBoxStyle = vbYesNo Or vbQuestion Or vbDefaultButton2

        ' Answering No keeps the window open. Answering Yes lets it close without saving anything.
        If Not DataSaved Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), _
            MsgStyle, PubAppName)

                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If MessageBox.Show(rm.GetString("Q_DELETE_MEDICINE"), rm.GetString("DELETE_MEDICINE"), _
            MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) _
            = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            Cursor.Current = Cursors.WaitCursor

            objFarmako.Delete(objFarmako.ID)
            CallerForm.UpdateGridData()
            ' Marking the data saved keeps the Closing prompt from asking about a record that has
            ' just been deleted.
            DataSaved = True
            Me.Close()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
            Cursor.Current = Cursors.Default
        End Try

    End Sub

End Class
