Partial Public Class ctlPerio

    ''' <summary>
    ''' A value the cell cannot take (say a letter in a depth cell) is dropped with a beep instead of
    ''' the grid's message box, so that fast keyboard charting goes on; the cell keeps its value.
    ''' </summary>
    Private Sub VPerioGrid_InvalidValueException(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles VPerioGrid.InvalidValueException
        e.ExceptionMode = ExceptionMode.NoAction
        Beep()
    End Sub

End Class
