' Prints a report whose page header is hidden on later pages once the last data row is reached,
' and whose tooth cell is filled from each row's tooth and bridge columns. The report's
' BeforePrint resets a page counter that each page header then increments.
Option Strict On

Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports MainWrk
Public Class ReportProteinomenoSxedioTherapeias

    Private Sub ReportFooter_BeforePrint(ByVal sender As Object, _
ByVal e As System.Drawing.Printing.PrintEventArgs)

    End Sub

    Dim CurrPage As Integer = 0

    Public Sub New()

        InitializeComponent()
    End Sub


    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PageHeader.BeforePrint
        CurrPage += 1

        ' With 5 rows, index 4 counts as the last row; the first header always prints.
        If ((Me.RowCount <= Me.CurrentRowIndex + 1) And _
                (CurrPage > 1)) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ReportProteinomenoSxedioTherapeias_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Resets the count so a reprint starts again from page one.
        CurrPage = 0
    End Sub

    Private Sub XrTableCellTooth_BeforePrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrTableCellTooth.BeforePrint
        Try


            ' PERIOXI_FRAGMOU is read as Integer first, then cast to the enum.
            XrTableCellTooth.Text = cTooth.GetToothDescriptionForPatientTreatment(PubToothCollection, rm, _
                CType(Me.Report.GetCurrentColumnValue("TOOTHNUMBER"), Integer), _
                CType(Me.Report.GetCurrentColumnValue("GEFYRAAPO"), Integer), _
                CType(Me.Report.GetCurrentColumnValue("GEFYRAEWS"), Integer), _
                CType(CType(Me.Report.GetCurrentColumnValue("PERIOXI_FRAGMOU"), Integer), modEnums.PerioxiFragmou), modEnums.PerioxiErgasiasFormatting.Picture, False, True)

        Catch ex As Exception
            ' Errors are shown, not thrown, so the cell keeps its previous text.
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub
End Class
