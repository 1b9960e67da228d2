''' <summary>
''' Bundles a file with an optional bitmap and an image flag, and extends a vertical grid so outside
''' handlers can paint after it renders.
''' </summary>
Public Class cFileInfo
    Public bmp As Bitmap
    Public File As IO.FileInfo
    Public isImage As Boolean
    Public Asthenis As MainWrk.cAsthenis
End Class

Partial Public Class ctlVGrid

    Inherits DevExpress.XtraVerticalGrid.VGridControl

    Public Event VGridOnPaint(ByRef e As System.Windows.Forms.PaintEventArgs, ByRef BaseViewInfo As DevExpress.XtraVerticalGrid.ViewInfo.BaseViewInfo)

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ' Raised after the base paint finishes, so handlers draw on top of the finished grid using
        ' its current view info.
        RaiseEvent VGridOnPaint(e, ViewInfo)
    End Sub

End Class
