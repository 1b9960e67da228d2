Partial Public Class frmAsthenis

    ''' <summary>
    ''' A right click on a tooth of the treatment chart opens the tooth's menu (PopupMenuTreatment,
    ''' which cancels itself when no tooth is under the pointer); left clicks add treatments in the
    ''' chart itself.
    ''' </summary>
    Private Sub PicCanvas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicCanvas.MouseDown
        Try
            If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
            objTreat.MouseMove(e.X, e.Y, True)
            PopupMenuTreatment.ShowPopup(PicCanvas.PointToScreen(e.Location))
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

End Class
