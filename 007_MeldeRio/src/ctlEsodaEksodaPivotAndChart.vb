' A user control that stacks a pivot grid above a chart and keeps them in step. The embedded pivot
' reports loaded data and date selections through events. This control sizes the pivot to show at
' most four data rows, never more than about half its own height, and gives the remaining space to
' the chart. It then rebinds both chart series to a copy of the totals table. The pivot sizing
' uses row and scroll bar heights measured in Load, and refresh clicks and date changes are passed
' on to the host through this control's own events.
Option Explicit On

Imports DevExpress.XtraCharts
Imports DevExpress.XtraPivotGrid.Data
Imports DevExpress.XtraPivotGrid.ViewInfo
Imports DevExpress.XtraPivotGrid

Public Class ctlEsodaEksodaPivotAndChart
    Public Event PivotRefreshClicked()
    Public Event SelectedDateChanged(ByVal dtEsodaEksodaTotals As MainWrk.dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable, ByVal selectedDate As Nullable(Of Date))
    ''' <summary>
    ''' Set in SetRealPivotHeight and used by SetControlsSize as the height of one pivot row.
    ''' </summary>
    Public Property PivotRowHeight As Integer
    Public Property PivotHScrollBarHeight As Integer
    ''' <summary>
    ''' Nothing means no date is chosen, so the chart shows month totals across all years; otherwise
    ''' it shows the months of this date's year.
    ''' </summary>
    Public Property SelectedDate As Nullable(Of Date)

    Private Sub ctlEsodaEksodaPivotAndChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetRealPivotHeight()
    End Sub

    Private Sub ctlEsodaEksodaPivotAndChart_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        SetControlsSize()
    End Sub

    ''' <summary>
    ''' Worked example: with a row height of 20, a scroll bar of 17 and 6 grid rows, the row count
    ''' is capped at 4, giving 20*(3+4)+17+15 = 172. If the control is 300 high, half is 150, so the
    ''' pivot gets 145, and the chart starts at 150 with a height of 150.
    ''' </summary>
    Private Sub SetControlsSize()
        Dim gridRowsCount As Integer = CtlEsodaEksodaPivot1.Grid.Cells.RowCount
        Dim dataRowsCount = CInt(IIf(gridRowsCount > 4, 4, gridRowsCount))
        Dim topBottomMargin = 15
        Dim pivotRequiredHeight = PivotRowHeight * (3 + dataRowsCount) + PivotHScrollBarHeight + topBottomMargin

        Dim parentHeightHalf As Integer = CInt(Math.Round(Me.Height / 2, 0))
        CtlEsodaEksodaPivot1.Height = CInt(IIf(parentHeightHalf - 5 > pivotRequiredHeight, pivotRequiredHeight, (parentHeightHalf - 5)))
        CtlEsodaEksodaPivot1.Width = Me.Width

        ChartControl1.Top = CtlEsodaEksodaPivot1.Bottom + 5
        ChartControl1.Height = Me.Height - ChartControl1.Top
        ChartControl1.Width = Me.Width
    End Sub

    Private Sub SetRealPivotHeight()
        ' The view info is computed first so that the cells area and scroll bar sizes read below
        ' hold real values rather than defaults.
        CtlEsodaEksodaPivot1.Grid.EnsureViewInfoIsCalculated()

        Dim pivotGridViewInfoData As PivotGridViewInfoData = CType(CtlEsodaEksodaPivot1.Grid, IPivotGridViewInfoDataOwner).DataViewInfo
        Me.PivotRowHeight = pivotGridViewInfoData.ViewInfo.CellsArea.Height
        Me.PivotHScrollBarHeight = pivotGridViewInfoData.ViewInfo.ScrollBarSize.Height
    End Sub

    Public Sub LoadData()
        CtlEsodaEksodaPivot1.LoadData()
    End Sub

    Private Sub CtlEsodaEksodaPivot1_DataLoaded(ByVal dtEsodaEksodaTotals As MainWrk.dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable, ByVal newSelectedDate As Nullable(Of Date)) Handles CtlEsodaEksodaPivot1.DataLoaded
        ' Resizing comes first because the newly loaded rows can change the grid's row count.
        ' SelectedDate is stored before LoadChartData, which reads it to choose its mode.
        SetControlsSize()
        Me.SelectedDate = newSelectedDate
        LoadChartData(dtEsodaEksodaTotals)
    End Sub

    Private Sub LoadChartData(ByVal dtEsodaEksodaTotals As MainWrk.dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable)
        With Me.ChartControl1
            ' The chart works on a merged copy, so the filter and date rewrites below never touch
            ' the pivot's own table.
            Dim datatable = New MainWrk.dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable()
            datatable.Merge(dtEsodaEksodaTotals)
            If Me.SelectedDate.HasValue Then
                ' The filter keeps one year, inclusive at both ends. For example, 2014 keeps dates
                ' from 2014/01/01 00:00:00 through 2014/12/31 23:59:59.
                datatable.DefaultView.RowFilter = String.Format("{0} >= #{1}/01/01 00:00:00# AND {0} <= #{1}/12/31 23:59:59#", dtEsodaEksodaTotals.TRANSACTION_DATEColumn.Caption, Me.SelectedDate.Value.Year)
                Dim intFind = ctlEsodaEksodaPivot.FindByID(datatable, -12)
                If intFind = -1 Then
                    ctlEsodaEksodaPivot.AddAllMonthsToDataset(datatable)
                Else
                    ctlEsodaEksodaPivot.UpdateAllMonthsToDataset(datatable, Me.SelectedDate.Value.Year)
                End If
                CType(.Diagram, XYDiagram).AxisX.DateTimeScaleMode = DateTimeScaleMode.AutomaticIntegral
                CType(.Diagram, XYDiagram).AxisX.DateTimeOptions.Format = DateTimeFormat.MonthAndYear
                ' The summaries are cleared so each filtered row is plotted as its own point on a
                ' month-and-year axis.
                .Series(0).SummaryFunction = Nothing
                .Series(1).SummaryFunction = Nothing
            Else
                ' Every date is moved to the first of its month in one fixed year, so the same
                ' month from different years shares an argument and the SUM summaries add them
                ' together. For example, 2012-03-15 and 2014-03-02 both become 1 March 2013 and
                ' form one March point.
                For Each row As MainWrk.dsEsodaEksoda.ESODA_EKSODA_TOTALSRow In datatable
                    row.TRANSACTION_DATE = New Date(2013, row.TRANSACTION_DATE.Month, 1)
                Next
                CType(.Diagram, XYDiagram).AxisX.DateTimeScaleMode = DateTimeScaleMode.Manual
                CType(.Diagram, XYDiagram).AxisX.DateTimeOptions.Format = DateTimeFormat.Custom
                CType(.Diagram, XYDiagram).AxisX.DateTimeOptions.FormatString = "MMMM"
                CType(.Diagram, XYDiagram).AxisX.DateTimeMeasureUnit = DevExpress.XtraCharts.DateTimeMeasurementUnit.Month
                CType(.Diagram, XYDiagram).AxisX.DateTimeGridAlignment = DevExpress.XtraCharts.DateTimeMeasurementUnit.Month
                .Series(0).SummaryFunction = String.Format("SUM([{0}])", dtEsodaEksodaTotals.ESODA_AMOUNTColumn.Caption)
                .Series(1).SummaryFunction = String.Format("SUM([{0}])", dtEsodaEksodaTotals.EKSODA_AMOUNTColumn.Caption)
            End If
            .Series(0).DataSource = datatable
            .Series(0).ArgumentDataMember = dtEsodaEksodaTotals.TRANSACTION_DATEColumn.Caption
            ' The value members are cleared before adding so repeated loads replace them instead
            ' of piling up.
            .Series(0).ValueDataMembers.Clear()
            .Series(0).ValueDataMembers.AddRange({dtEsodaEksodaTotals.ESODA_AMOUNTColumn.Caption})
            .Series(1).DataSource = datatable
            .Series(1).ArgumentDataMember = dtEsodaEksodaTotals.TRANSACTION_DATEColumn.Caption
            .Series(1).ValueDataMembers.Clear()
            .Series(1).ValueDataMembers.AddRange({dtEsodaEksodaTotals.EKSODA_AMOUNTColumn.Caption})
        End With
    End Sub

    Private Sub CtlEsodaEksodaPivot1_PivotRefreshClicked() Handles CtlEsodaEksodaPivot1.PivotRefreshClicked
        RaiseEvent PivotRefreshClicked()
    End Sub

    Private Sub CtlEsodaEksodaPivot1_PrintChartClicked() Handles CtlEsodaEksodaPivot1.PrintChartClicked
        ' The chart is printed in landscape on A4 with fixed margins, and the margins warning is
        ' switched off before the preview opens.
        With Me.PrintableComponentLink1
            .Landscape = True
            .Margins.Left = 39
            .Margins.Right = 39
            .Margins.Top = 59
            .Margins.Bottom = 59
            .PaperKind = System.Drawing.Printing.PaperKind.A4
            .PrintingSystem.ShowMarginsWarning = False
            .CreateDocument(Me.PrintingSystem1)
            .ShowRibbonPreview(Me.LookAndFeel)
        End With
    End Sub

    Private Sub CtlEsodaEksodaPivot1_SelectedDateChanged(ByVal dtEsodaEksodaTotals As MainWrk.dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable, ByVal newSelectedDate As Date?) Handles CtlEsodaEksodaPivot1.SelectedDateChanged
        RaiseEvent SelectedDateChanged(dtEsodaEksodaTotals, newSelectedDate)

        ' And binds tighter than Or here, so this branch runs only when exactly one of the old and
        ' new dates is Nothing.
        If Me.SelectedDate Is Nothing And Not newSelectedDate Is Nothing Or Not Me.SelectedDate Is Nothing And newSelectedDate Is Nothing Then
            Me.SelectedDate = newSelectedDate
            LoadChartData(dtEsodaEksodaTotals)
        Else
            ' A change within the same year keeps the chart as it is, because it already shows the
            ' whole year. For example, moving from March 2014 to July 2014 causes no rebind, while
            ' moving to January 2015 does.
            If newSelectedDate IsNot Nothing Then
                If Me.SelectedDate.Value.Year <> newSelectedDate.Value.Year Then
                    Me.SelectedDate = newSelectedDate
                    LoadChartData(dtEsodaEksodaTotals)
                End If
            End If
            Me.SelectedDate = newSelectedDate
        End If
    End Sub

    Private Sub ChartControl1_CustomDrawSeries(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.CustomDrawSeriesEventArgs) Handles ChartControl1.CustomDrawSeries
        ' Only the series named Income and Expenses get new legend text; any other series, and
        ' every series when rm is Nothing, keeps its existing legend.
        If rm IsNot Nothing Then
            If e.Series.Name = "Income" Then
                e.Series.LegendText = rm.GetString("INCOME")
            ElseIf e.Series.Name = "Expenses" Then
                e.Series.LegendText = rm.GetString("EXPENSES")
            End If
        End If
    End Sub
End Class
