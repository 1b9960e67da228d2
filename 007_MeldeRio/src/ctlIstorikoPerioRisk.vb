''' <summary>
''' Overrides two base members: the minimum size comes from the main layout's root item, and the
''' table name is the fixed ISTORIKO_PERIO_RISK.
''' </summary>
Public Class ctlIstorikoPerioRisk

    Public Overrides Function GetControllMinSize() As System.Drawing.Size
        Return LayoutControlMain.Root.MinSize
    End Function

    Public Overrides Function GetTableName() As String
        Return "ISTORIKO_PERIO_RISK"
    End Function

End Class
