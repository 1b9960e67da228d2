''' <summary>
''' Re-raises the inner CtlPerioEpafes1 control's DataChanged with this control as sender.
''' </summary>
Public Class ctlPerioEpafesParemvoles
    Public Event DataChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub CtlPerioEpafes1_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtlPerioEpafes1.DataChanged
        RaiseEvent DataChanged(Me, e)
    End Sub
End Class
