' Fills the average-charge cells of a DevExpress report by dividing a total price by a count of
' priced treatments, per data row and in the footer from summaries.
Imports DevExpress.XtraReports.UI

Public Class ReportOdontiatrikesErgasiesSynola

    Private Sub ReportFooter_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles ReportFooter.BeforePrint

        If txtSynolikiXrewsiSum.Summary.GetResult() Is Nothing Then
            txtMesiXrewsiSum.Text = ""

        ElseIf CDbl(txtSynolikiXrewsiSum.Summary.GetResult()) = 0 Then
            txtMesiXrewsiSum.Text = Format(0, "c")

        Else
            ' Example: a summed total of 300 and a summed count of 4 print 75 in currency format.
            txtMesiXrewsiSum.Text = Format(CDbl(txtSynolikiXrewsiSum.Summary.GetResult()) / CInt(txtPlithosMeXrewsiSum.Summary.GetResult()), "c")
        End If

    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub txtMesiXrewsi_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles txtMesiXrewsi.BeforePrint
        ' With no rows there is no current row to read, so the cell keeps its text.
        If Me.RowCount = 0 Then Exit Sub

        Dim synoliki As Double, plithos As Double

        synoliki = CDbl(CType(GetCurrentRow(), DataRowView).Row("PriceTotal"))
        plithos = CDbl(CType(GetCurrentRow(), DataRowView).Row("TreatWithPriceCount"))

        ' Zero or negative totals print blank, which also avoids dividing by a zero count.
        If synoliki > 0 Then
            txtMesiXrewsi.Text = Format(synoliki / plithos, "C").ToString
        Else
            txtMesiXrewsi.Text = ""
        End If
    End Sub
End Class
