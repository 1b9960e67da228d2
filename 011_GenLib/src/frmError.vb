''' <summary>
''' Form that builds its designer controls and closes when Button1 is clicked.
''' </summary>
Public Class frmError

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
