' Part of the frmOdontotexitis form. When the second and fourth tab pages first get a window
' handle, each of their two grids goes to LoadGridSort with 0 and True. The return button calls
' NewPromitheftiParageliaParalaviEpistrofi with True.
Partial Public Class frmOdontotexitis
    Inherits System.Windows.Forms.Form

    Private Sub TabPage2_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.HandleCreated
        LoadGridSort(Me, DGParagelies, 0, True)
        LoadGridSort(Me, DGParalaves, 0, True)
    End Sub

    Private Sub TabPage4_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.HandleCreated
        LoadGridSort(Me, DGCharges, 0, True)
        LoadGridSort(Me, DGPayments, 0, True)
    End Sub

    Private Sub btnParalavesEpistrofi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParalavesEpistrofi.Click
        NewPromitheftiParageliaParalaviEpistrofi(True)
    End Sub
End Class
