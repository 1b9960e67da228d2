''' <summary>
''' Restores this form's saved position when it loads, and on close saves the position again and
''' clears the shared reference to the form.
''' </summary>
Public Class frmUserPermissions

    Private Sub frmUserPermissions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The position is not saved only when UIStyle is 0 (also the value used if the key is
        ' missing) and the form is an MDI child.
        If (Not (PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) = 0) Or Not Me.IsMdiChild) Then PubObjFrm.SaveFormPosition(Me)
        PubFrmUserPermissions = Nothing
    End Sub

    Private Sub frmUserPermissions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub
End Class
