Public Class frmSplash

    Public Sub InitC()
        Me.lblVersion.Text = String.Format("{0} {1}", rm.GetString("VERSION"), Application.ProductVersion)
    End Sub

    Public Sub setNomimosKatoxos(ByVal Katoxos As String, ByVal ShowNomimosLabel As Boolean)
        Me.lblNomimos.Visible = ShowNomimosLabel
        lblKatoxos.Text = Katoxos
        ' Pending messages are processed so the new text paints while startup blocks the UI
        ' thread.
        Application.DoEvents()
    End Sub

    Private Sub frmSplash_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The designer text is the format string, with {0} taking the company name.
        lblCopyright.Text = String.Format(lblCopyright.Text, PubCompanyName)
    End Sub
End Class
