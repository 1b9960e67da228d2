''' <summary>
''' Hosts the treatment-category control in a window that restores its position on load and blocks
''' closing until the control is ready. Before closing it saves the control's layout; after closing
''' it saves the position and clears the shared form reference. Leaving the form discards a pending
''' row edit with column errors.
''' </summary>
Public Class frmListTreatmentCategories

    Private Sub frmListTreatmentCategories_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Position is saved unless the UI style setting is 0 (the default when absent) and the
        ' form is an MDI child.
        If Not (PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) = 0) Or Not Me.IsMdiChild Then
            PubObjFrm.SaveFormPosition(Me)
        End If
        PubFrmLstTreatmentCategories = Nothing
    End Sub

    Private Sub frmListTreatmentCategories_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not CtlTreatmentCategories1.CtlReady Then
            e.Cancel = True
            Exit Sub
        End If
        CtlTreatmentCategories1.SaveControlLayout()
    End Sub

    Private Sub frmListTreatmentCategories_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

        With CtlTreatmentCategories1.GridViewTreatCat
            If .HasColumnErrors Then
                .CancelUpdateCurrentRow()
            End If
        End With

    End Sub

    Private Sub frmListTreatmentCategories_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub
End Class
