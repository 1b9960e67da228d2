' Hosts the CtlInvoice control in a window whose position is restored and saved through PubObjFrm.
' Before closing, it asks a question whenever the control reports unsaved changes. Answering No
' cancels the close, and answering Yes closes without saving.
Imports MeldeRio.cTreatments

Public Class frmInvoice

    Private Sub frmInvoice_FormClosing(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                       Handles MyBase.FormClosing
        Dim MsgStyle As MsgBoxStyle = vbYesNo Or vbQuestion Or vbDefaultButton2

        If CtlInvoice.IsDirty Then

            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), _
                    MsgStyle, PubAppName)
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select

        End If

    End Sub

    Private Sub frmInvoice_Load(sender As Object, e As System.EventArgs) _
                Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)

        ' Pressing Escape then activates the control's own Close button.
        Me.CancelButton = CtlInvoice.btnClose

    End Sub


    Private Sub frmInvoice_Closed(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.FormClosed

        PubObjFrm.SaveFormPosition(Me)

    End Sub


End Class
