''' <summary>
''' Status window that cancels any close request while its public DisableFormClose field is True.
''' </summary>
Public Class frmStatus
    Public DisableFormClose As Boolean

    Private Sub frmStatus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DisableFormClose = True Then
            e.Cancel = True
        End If
    End Sub
End Class
