''' <summary>
''' Hosts the CtlListAppointmentLabels control. Closing is cancelled until the control reports
''' CtlReady, and otherwise its layout is saved first. On close the window position is saved unless
''' the form is an MDI child with UIStyle 0, and the global PubFrmLstAppointmentLabels reference is
''' cleared. Leaving the form discards a grid row edit that has column errors, and the position is
''' restored on load.
''' </summary>
Public Class frmListAppointmentLabels

    Private Sub frmListAppointmentLabels_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        If PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) <> 0 Or Not Me.IsMdiChild Then
            PubObjFrm.SaveFormPosition(Me)
        End If

        PubFrmLstAppointmentLabels = Nothing

    End Sub

    Private Sub frmListAppointmentLabels_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not CtlListAppointmentLabels.CtlReady Then
            e.Cancel = True
            Exit Sub
        Else
            CtlListAppointmentLabels.SaveControlLayout()
        End If


    End Sub

    Private Sub frmListAppointmentLabels_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

        If CtlListAppointmentLabels.GridViewListAptLabels.HasColumnErrors Then
            CtlListAppointmentLabels.GridViewListAptLabels.CancelUpdateCurrentRow()
        End If


    End Sub

    Private Sub frmListAppointmentLabels_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        PubObjFrm.LoadFormPosition(Me)

    End Sub
End Class
