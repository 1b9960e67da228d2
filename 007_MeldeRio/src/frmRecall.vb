' Edits, saves and deletes a single recall record, and asks a caller form to reload its recall
' list after any change. The caller sets CallerForm and objRecall, and either sets NewRecord to
' True or calls FillFormWithObjectData before showing the form. The NewRecord and DataSaved
' setters drive each other and the button states: any edit enables Save, and a save or delete
' marks the data saved so the closing prompt is skipped.
Imports MainWrk
Imports DataWrk
Public Class frmRecall
    Inherits System.Windows.Forms.Form
    Private mblnNewRecord As Boolean

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting True starts an empty record. The title reads as new, and both Save and Delete are
    ''' disabled. Setting False only changes the title back.
    ''' </summary>
    Public Property NewRecord() As Boolean
        Get
            NewRecord = mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mblnNewRecord = Value
            If Value = True Then
                ' Writing the field directly afterwards keeps the record counted as saved. Going
                ' through DataSaved = True would reset NewRecord to False.
                Me.DataSaved = False
                Me.Text = rm.GetString("NEW_RECALL")
                Me.btnSave.Enabled = False
                Me.btnDelete.Enabled = False
                Me.mblnDataSaved = True
            Else
                Me.Text = rm.GetString("RECALL")
            End If
        End Set
    End Property

    Dim mblnDataSaved As Boolean
    ''' <summary>
    ''' Setting True disables Save and switches the form out of new-record mode. Setting False
    ''' enables Save.
    ''' </summary>
    Public Property DataSaved() As Boolean
        Get
            DataSaved = mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            If Value = True Then
                Me.btnSave.Enabled = False
                Me.NewRecord = False
            Else
                Me.btnSave.Enabled = True
            End If
        End Set
    End Property
    Dim mIRecalls As IRecalls
    Public Property CallerForm() As IRecalls
        Get
            CallerForm = mIRecalls
        End Get
        Set(ByVal Value As IRecalls)
            mIRecalls = Value
        End Set
    End Property
    Dim mobjRecall As cRecall
    Public Property objRecall() As cRecall
        Get
            objRecall = mobjRecall
        End Get
        Set(ByVal Value As cRecall)
            mobjRecall = Value
        End Set
    End Property

    ''' <summary>
    ''' Any change to the date, notes or recalled check marks the form unsaved, which enables Save.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRecallNotes.TextChanged, chkRecalled.CheckStateChanged, dtRecall.TextChanged
        Me.DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try
            FillObjectWithData()
            ' NewRecord must be read before DataSaved is set to True, because that setter clears
            ' it.
            If NewRecord Then
                Me.objRecall.Insert()
            Else
                Me.objRecall.Modify()
            End If
            ' Marking the data saved before Close keeps the Closing handler from asking to save.
            ' If Insert or Modify throws, the error is shown and the form stays open.
            DataSaved = True
            CallerForm.LoadRecalls(True)
            Me.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub FillObjectWithData()
        ' The picker date passes through DataFunctions.getMySQLDateAndTime. FillFormWithObjectData
        ' turns it back into a date with CDate.
        Me.objRecall.RecallDate = DataFunctions.getMySQLDateAndTime(dtRecall.Value)
        Me.objRecall.RecallNotes = txtRecallNotes.Text
        Me.objRecall.Recalled = chkRecalled.Checked
    End Sub

    Public Sub FillFormWithObjectData()

        dtRecall.Value = CDate(Me.objRecall.RecallDate)
        txtRecallNotes.Text = Me.objRecall.RecallNotes
        chkRecalled.Checked = Me.objRecall.Recalled
    End Sub


    Private Sub frmRecall_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim Answer As MsgBoxResult
        Dim MyStyle As MsgBoxStyle
        MyStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
        ' Only unsaved data triggers the prompt, and No is the default button. Answering No
        ' cancels the close so the user can still save. Answering Yes closes without saving.
        If Not Me.DataSaved Then
            Answer = MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), MyStyle, PubAppName)
            Select Case Answer
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            ' Nothing happens unless the user confirms, and No is the default button.
            If MessageBox.Show(rm.GetString("Q_DELETE_RECALL"), rm.GetString("DELETE_RECALL"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Me.objRecall.Delete(objRecall.ID)
                Me.objRecall = Nothing
                CallerForm.LoadRecalls(True)
                ' Marking the form saved lets Close run without the save prompt.
                Me.DataSaved = True

                Me.Close()

            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

End Class
