' Builds the printed appointment list as a DevExpress report, filling table cells from the current
' data row just before each one prints. The phone, date and name cells are bound through Handles
' clauses. The provider/operatory column is added at run time instead. On the first detail band
' printed while ProvidersExistInAppointments returns True, a cell is inserted into both the header
' and data tables. The widths are then set so that the two tables stay aligned. The two private
' fields hold these added cells, so the insertion happens once per report instance.
Imports DevExpress.XtraReports.UI
Imports MainWrk.ReportAstheneisRandevouDataset
Imports GenLib.modShared
Imports GenLib.modPublicMethods
Imports MainWrk.cCollProviders
Imports GenLib.modPublicVariables
Public Class ReportAstheneisRandevou
    Inherits XtraReport
    ''' <summary>
    ''' Both stay Nothing until the first qualifying detail print creates them. A non-Nothing value
    ''' is what stops a second column from being inserted.
    ''' </summary>
    Private XrTableCellProviderHeader, XrtableCellProvider As XRTableCell
    ''' <summary>
    ''' Raised at the start of every Detail BeforePrint, before the column check, so outside code
    ''' sees each detail print.
    ''' </summary>
    Public Event DetailBeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs)
    ''' <summary>
    ''' Designer-style constructor: runs the normal initialisation, then registers the report with
    ''' the given container.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        RaiseEvent DetailBeforePrint(sender, e)
        ' The column is added only when this check passes. Otherwise the table keeps its designed
        ' layout.
        If ProvidersExistInAppointments(PubObjDb) Then

            If XrTableCellProviderHeader Is Nothing Then
                ' InsertColumnToRight returns the new cells, and (0) takes the one placed right of
                ' the notes header cell.
                XrTableCellProviderHeader = XrTableHeader.InsertColumnToRight(XrTableCellSimeioseisHeader)(0)
                XrTableCellProviderHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                ' Notes, phone and provider widths are set here, and the data row copies them
                ' below so its cells line up under the header.
                XrTableCellSimeioseisHeader.Width = 130
                XrTableCellPhoneHeader.Width = 147
                XrTableCellProviderHeader.Width = 100
                XrTableCellProviderHeader.Text = rm.GetString("PROVIDER_OPERATORY")

            End If

            If XrtableCellProvider Is Nothing Then
                ' Same insertion on the data table, so every printed row gets a provider cell
                ' under the new header cell.
                XrtableCellProvider = XrTableData.InsertColumnToRight(XrTableCellSimeioseis)(0)
                XrtableCellProvider.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                XrTableCellSimeioseis.Width = XrTableCellSimeioseisHeader.Width
                XrTableCellPhone.Width = XrTableCellPhoneHeader.Width
                XrtableCellProvider.Width = XrTableCellProviderHeader.Width
                XrtableCellProvider.Text = ""


                ' The cell exists only at run time, so a Handles clause cannot bind it. Because
                ' this sits inside the Nothing check, the handler is attached once.
                AddHandler XrtableCellProvider.BeforePrint, AddressOf XrTableCellProvider_BeforePrint
            End If

        End If
    End Sub

    Private Sub XrTableCellPhone_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrTableCellPhone.BeforePrint
        Dim PerTil As String() = { _
                               ConvertDBNull(Of String)(Report.GetCurrentColumnValue("PERTIL1"), ""), _
                               ConvertDBNull(Of String)(Report.GetCurrentColumnValue("PERTIL2"), ""), _
                               ConvertDBNull(Of String)(Report.GetCurrentColumnValue("PERTIL3"), ""), _
                               ConvertDBNull(Of String)(Report.GetCurrentColumnValue("PERTIL4"), "")}

        Dim Til As String() = { _
                               ConvertDBNull(Of String)(Report.GetCurrentColumnValue("TIL1"), ""), _
                               ConvertDBNull(Of String)(Report.GetCurrentColumnValue("TIL2"), ""), _
                               ConvertDBNull(Of String)(Report.GetCurrentColumnValue("TIL3"), ""), _
                               ConvertDBNull(Of String)(Report.GetCurrentColumnValue("TIL4"), "")}

        ' Both four-slot arrays keep their order. A DBNull column becomes "", and " , " is passed
        ' as the separator.
        XrTableCellPhone.Text = MakeSearatedString(Til, PerTil, "", " , ")
    End Sub

    Private Sub XrTableCellDate_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrTableCellDate.BeforePrint
        ' With no rows the cell is blanked and the column reads are skipped.
        If Report.RowCount = 0 Then
            XrTableCellDate.Text = ""
        Else
            Dim IsodosDateTime As DateTime = DirectCast(Report.GetCurrentColumnValue(ReportAstheneisRandevouDataset1.ReportAstheneisRandevou.EnarksiColumn.ColumnName), DateTime)
            Dim LiksisDateTime As DateTime = DirectCast(Report.GetCurrentColumnValue(ReportAstheneisRandevouDataset1.ReportAstheneisRandevou.LiksiColumn.ColumnName), DateTime)
            ' Same calendar day: the end shows time only, e.g. a start of 10:00 and an end of
            ' 10:30 on one day print the full start, then just the end time. Different days put
            ' the full end on a new line.
            If IsodosDateTime.Date = LiksisDateTime.Date Then
                XrTableCellDate.Text = String.Format("{0:G} - {1:T}", IsodosDateTime, LiksisDateTime)
            Else
                XrTableCellDate.Text = String.Format("{0:G} - {1}{2:G}", IsodosDateTime, ControlChars.NewLine, LiksisDateTime)
            End If
        End If

    End Sub

    Private Sub XrTableCellOnoma_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrTableCellOnoma.BeforePrint
        ' LTrim drops the leading space when the surname is empty. A trailing space remains when
        ' the first name is empty.
        XrTableCellOnoma.Text = _
            LTrim(ConvertDBNull(Of String)(Report.GetCurrentColumnValue(ReportAstheneisRandevouDataset1.ReportAstheneisRandevou.EponimoColumn.ColumnName), "") _
                       & " " & ConvertDBNull(Of String)(Report.GetCurrentColumnValue(ReportAstheneisRandevouDataset1.ReportAstheneisRandevou.OnomaColumn.ColumnName), ""))

    End Sub

    Private Sub XrTableCellProvider_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        If Report.RowCount = 0 Then
            DirectCast(sender, XRTableCell).Text = ""
        Else

            Dim ProviderAbbr = Me.Report.GetCurrentColumnValue(ReportAstheneisRandevouDataset1.ReportAstheneisRandevou.PROVIDER_ABBREVIATIONColumn.ColumnName)
            Dim OperatoryAbbr = Me.Report.GetCurrentColumnValue(ReportAstheneisRandevouDataset1.ReportAstheneisRandevou.OPERATORY_ABBREVIATIONColumn.ColumnName)
            ' Text is set through sender, which is always the one data cell this handler was
            ' attached to.
            DirectCast(sender, XRTableCell).Text = GetProvAndOperAbbrString(ProviderAbbr, OperatoryAbbr)

            ' Copies the date cell's colour so the added column matches the row's styling.
            DirectCast(sender, XRTableCell).ForeColor = XrTableCellDate.ForeColor

        End If

    End Sub


End Class
