''' <summary>
''' Error dialog that resizes itself when a layout group expands or collapses: the height becomes
''' the root group's minimum height plus the window frame height.
''' </summary>
Public Class frmError

    Private Sub LayoutControl1_GroupExpandChanged(ByVal sender As Object, ByVal e As DevExpress.XtraLayout.Utils.LayoutGroupEventArgs) Handles LayoutControl1.GroupExpandChanged
        If Me.Visible Then
            Me.Height = (DirectCast(DirectCast(sender, DevExpress.XtraLayout.LayoutControl).Root, DevExpress.XtraLayout.LayoutGroup)).MinSize.Height + (Me.Height - Me.ClientSize.Height)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
