''' <summary>
''' Specializes the inherited base control, supplying its minimum size from the main layout's root
''' group and a fixed table name.
''' </summary>
Public Class ctlIstorikoPeriemfytevmatiko
    Inherits ctlIstorikoBase

    Public Overrides Function GetControllMinSize() As System.Drawing.Size
        Return LayoutControlMain.Root.MinSize
    End Function

    Public Overrides Function GetTableName() As String
        ' The override returns the same constant on every call.
        Return "ISTORIKO_PERIEMFYT"
    End Function
End Class
