''' <summary>
''' Restores the form's stored position on load; on close, it may store the position and clears the
''' shared PubfrmEsodaEksoda reference.
''' </summary>
Public Class frmEsodaEksoda

    Private Sub frmEsodaEksoda_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves only if UIStyle (0 when unset) is nonzero or the form isn't an MDI child, so an
        ' MDI child under style 0 stores nothing.
        If PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) <> 0 Or Me.IsMdiChild = False Then PubObjFrm.SaveFormPosition(Me)
        PubfrmEsodaEksoda = Nothing
    End Sub

    Private Sub frmEsodaEksoda_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmEsodaEksoda_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub frmEsodaEksoda_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub

End Class
