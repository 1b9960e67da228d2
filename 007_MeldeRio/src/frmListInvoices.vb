''' <summary>
''' Restores the form's saved position on load; on close it saves the position unless the form is an
''' MDI child under UIStyle 0, then clears the shared reference.
''' </summary>
Public Class frmListInvoices

    Private Sub frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A missing UIStyle setting reads as 0, so an MDI child then skips saving.
        If modPublicVariables.PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) <> 0 Or Me.IsMdiChild = False Then
            modPublicVariables.PubObjFrm.SaveFormPosition(Me)
        End If
        modPublicVariables.PubFrmListInvoices = Nothing
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        modPublicVariables.PubObjFrm.LoadFormPosition(Me)
    End Sub

End Class
