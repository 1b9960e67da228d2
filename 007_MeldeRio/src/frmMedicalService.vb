''' <summary>
''' Hosts the medical service editor control. On load, the control's save and close buttons become
''' the form's Enter and Escape buttons. On closing with unsaved edits, the user gets a Yes/No
''' question with No as the default: No cancels the close and Yes lets it go ahead.
''' </summary>
Public Class frmMedicalService

    Private Sub frmMedicalService_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim MsgBoxStyle As MsgBoxStyle = Microsoft.VisualBasic.MsgBoxStyle.Question Or Microsoft.VisualBasic.MsgBoxStyle.YesNo Or Microsoft.VisualBasic.MsgBoxStyle.DefaultButton2

        If CtlMedicalService1.IsDirty Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), MsgBoxStyle, PubAppName)
                Case MsgBoxResult.No
                    e.Cancel = True

                Case MsgBoxResult.Yes
                    e.Cancel = False

            End Select
        End If
    End Sub

    Private Sub frmMedicalService_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.AcceptButton = Me.CtlMedicalService1.btnSave
        Me.CancelButton = Me.CtlMedicalService1.btnClose
    End Sub
End Class
