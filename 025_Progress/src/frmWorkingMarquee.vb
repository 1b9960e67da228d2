Public Class frmWorkingMarquee

    ''' <summary>
    ''' Interval 600000 ms is ten minutes; this closes the whole application.
    ''' </summary>
    Private Sub tmrTimeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimeout.Tick
        'If something went wrong and we just never closed the window through normal means, kill it when the timer hits 0
        Application.Exit()
    End Sub
End Class
