' Gives the inherited base class this control's minimum size, read from the main layout's root
' group, and the fixed table name it uses.
Imports DataWrk
Imports MainWrk
Imports MeldeRio.ctlPerioPerio_Pos_Pris
Imports MeldeRio.UC.Periodontology

Partial Public Class ctlIstorikoPerio
    Inherits MeldeRio.ctlIstorikoBase

    Public Overrides Function GetControllMinSize() As System.Drawing.Size
        Return Me.LayoutControlMain.Root.MinSize
    End Function

    Public Overrides Function GetTableName() As String
        Return "ISTORIKO_PERIODONTIKO"
    End Function

End Class
