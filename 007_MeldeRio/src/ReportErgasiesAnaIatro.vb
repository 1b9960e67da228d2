' Fills the cells of a DevExpress report table at print time, one data row at a time, through
' BeforePrint handlers that each read columns of the current row with GetCurrentColumnValue. The
' handlers share no state, so they can run in any order. Whether a confirming provider is named in
' the row decides both the text of that cell and the colour of the whole row.
Imports DevExpress.XtraReports.UI
Imports MainWrk
Imports MainWrk.modEnums
Imports GenLib
Public Class ReportErgasiesAnaIatro
    
    Private Sub XrTableCellToothNumber_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrTableCellToothNumber.BeforePrint
        ' Column values come back as Object and are converted implicitly to Integer and to the
        ' enum.
        Dim intConfToothQuadrant As Integer = Me.Report.GetCurrentColumnValue("TOOTHNUMBER")
        Dim intConfToothFromFyra As Integer = Me.Report.GetCurrentColumnValue("GEFYRAAPO")
        Dim intConfToothToFyra As Integer = Me.Report.GetCurrentColumnValue("GEFYRAEWS")
        Dim eConfToothMeros As PerioxiFragmou = Me.Report.GetCurrentColumnValue("PERIOXI_FRAGMOU")
        ' The formatting mode and the flag are the same for every row; only the four column values
        ' change the tooth text.
        Dim eTreatmentFormatting As PerioxiErgasiasFormatting = PerioxiErgasiasFormatting.AnaGefyra
        Dim fIsBlackDevicedTreatment As Boolean = False
        XrTableCellToothNumber.Text = cTooth.GetToothDescriptionForPatientTreatment(PubToothCollection, rm, intConfToothQuadrant, intConfToothFromFyra, intConfToothToFyra, eConfToothMeros, eTreatmentFormatting, fIsBlackDevicedTreatment, False)
    End Sub

    Private Sub XrTableCellAsthenisFullName_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrTableCellAsthenisFullName.BeforePrint
        ' The result is surname, a space, then first name. LTrim drops the leading space when the
        ' surname is missing, and two missing names give an empty cell.
        XrTableCellAsthenisFullName.Text = LTrim(ConvertDBNull(Of String)(Me.Report.GetCurrentColumnValue("ASTHENIS_EPONIMO"), "") & " " & ConvertDBNull(Of String)(Me.Report.GetCurrentColumnValue("ASTHENIS_ONOMA"), ""))
    End Sub

    Private Sub XrTableCellDateAdded_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrTableCellDateAdded.BeforePrint
        ' Both Nothing and DBNull are ruled out first, because DBNull cannot be converted to Date.
        If Me.Report.GetCurrentColumnValue("DATEADDED") IsNot Nothing AndAlso Not IsDBNull(Me.Report.GetCurrentColumnValue("DATEADDED")) Then
            Dim dteAdded As Date = Me.Report.GetCurrentColumnValue("DATEADDED")
            XrTableCellDateAdded.Text = dteAdded.ToShortDateString
        Else
            XrTableCellDateAdded.Text = ""
        End If
    End Sub

    Private Sub XrTableCellProviderFullName_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrTableCellProviderFullName.BeforePrint
        XrTableCellProviderFullName.Text = LTrim(ConvertDBNull(Of String)(Me.Report.GetCurrentColumnValue("PROVIDER_LAST_NAME"), "") & " " & ConvertDBNull(Of String)(Me.Report.GetCurrentColumnValue("PROVIDER_NAME"), ""))
    End Sub

    Private Sub XrTableCellConfProviderFullName_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrTableCellConfProviderFullName.BeforePrint
        XrTableCellConfProviderFullName.Text = LTrim(ConvertDBNull(Of String)(Me.Report.GetCurrentColumnValue("CONF_PROVIDER_LAST_NAME"), "") & " " & ConvertDBNull(Of String)(Me.Report.GetCurrentColumnValue("CONF_PROVIDER_NAME"), ""))
    End Sub

    Private Sub XrTableRow1_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrTableRow1.BeforePrint
        ' This builds the same name as the cell above. Its length is above zero whenever either
        ' name part is present: green rows have a confirming provider, light blue rows have none.
        Dim strConfProviderFullName As String = LTrim(ConvertDBNull(Of String)(Me.Report.GetCurrentColumnValue("CONF_PROVIDER_LAST_NAME"), "") & " " & ConvertDBNull(Of String)(Me.Report.GetCurrentColumnValue("CONF_PROVIDER_NAME"), ""))
        If strConfProviderFullName.Length > 0 Then
            XrTableRow1.BackColor = Color.FromArgb(99, 191, 105)
        Else
            XrTableRow1.BackColor = Color.FromArgb(206, 228, 255)
        End If
    End Sub
End Class
