' Shows appointment statistics as a chart, for a chosen year or a chosen year and month, and for
' all appointment statuses or a single one. InitCombos fills five combos: period, year, month,
' status and chart type. Every selection change reruns LoadStatistics, which does nothing until
' each combo has a selected item. LoadStatistics sets the chart layout for the chosen type, then
' runs one of eight cStatistikaRandevou queries chosen by period and status. It binds the result
' and shows only the columns, legend labels and colors for that status. A button prints the chart,
' and the form's position is restored on load and saved on close.
Imports System.Data.DB_TYPES
Imports MainWrk.modEnums
Imports System.Text


Imports System.Xml.XPath

Public Class frmStatistikaRandevou

    ''' <summary>
    ''' Fills every selector combo. Nothing in this class calls it, so until it runs the combos are
    ''' empty and LoadStatistics returns at its guard without drawing.
    ''' </summary>
    Public Sub InitCombos()

        Call FillMonthsCombo()
        Call FillYearsCombo()
        Call FillPeriodosCombo()
        Call LoadKatastaseisRandevouStoCombo()
        ' LoadStatistics returns until all five combos have a selection, so selection changes
        ' raised while the earlier combos fill do no work. The chart type combo, filled last,
        ' completes the set.
        Call FillGrafimaCombo()

    End Sub

    ''' <summary>
    ''' The DataValue keys "Etisia" and "Miniaia" are compared as strings in
    ''' cboPeriodos_SelectionChanged and LoadStatistics, so renaming one here needs the same change
    ''' in both places. The display text comes from the resource manager.
    ''' </summary>
    Private Sub FillPeriodosCombo()

        With Me.cboPeriodos

            .Items.Clear()

            .BeginUpdate()

            .Items.Add("Etisia", rm.GetString("YEARLY"))
            .Items.Add("Miniaia", rm.GetString("MONTHLY"))
            ' Index 1 makes the monthly period the default.
            .SelectedIndex = 1

            .EndUpdate()
        End With

    End Sub

    ''' <summary>
    ''' Offers each year from the first to the last appointment year reported by
    ''' cStatistikaRandevou. It selects the current year when that year falls in the range, and
    ''' otherwise the last year added.
    ''' </summary>
    Private Sub FillYearsCombo()

        Dim i As Integer

        Dim idx As Integer

        Dim FirstYear As Integer
        Dim LastYear As Integer

        Dim objStatRand As New MainWrk.cStatistikaRandevou(PubObjDB)

        With Me.cboEtos
            .Items.Clear()

            FirstYear = objStatRand.GetYearOfFirstRandevou
            LastYear = objStatRand.GetYearOfLastRandevou

            .BeginUpdate()
            ' idx tracks the index of the item just added, so after the loop it points at the last
            ' year. For example, with four years and the current year not among them, idx ends at
            ' 3 and the check after the loop selects the fourth item.
            idx = -1
            For i = FirstYear To LastYear
                .Items.Add(i.ToString, i.ToString)
                idx += 1
                If i = Now.Year Then
                    .SelectedIndex = idx
                End If
            Next
            ' If the first year is greater than the last, the loop adds nothing and idx stays -1.
            ' The combo is then left with no selection, which keeps LoadStatistics from drawing.
            If .SelectedIndex < 0 Then
                .SelectedIndex = idx
            End If
            .EndUpdate()

        End With

    End Sub

    ''' <summary>
    ''' Item values are the month numbers "1" to "12" as strings, which LoadStatistics passes to the
    ''' monthly queries. The display text is the month name from the application culture.
    ''' </summary>
    Private Sub FillMonthsCombo()

        Dim i As Short

        With Me.cboMinas
            .BeginUpdate()
            .Items.Clear()

            For i = 0 To 11
                .Items.Add((i + 1).ToString, My.Application.Culture.DateTimeFormat.MonthNames(i))
            Next

            ' Now.Month runs from 1 to 12 while the indices run from 0 to 11, so subtracting one
            ' selects the current month; for example, month 3 selects index 2.
            .SelectedIndex = Now.Month - 1
            .EndUpdate()
        End With

    End Sub

    ''' <summary>
    ''' The keys "Column", "Bar" and "Line" drive the Select Case blocks in LoadStatistics and
    ''' Button1_Click. A key matching no case would skip the layout and printing steps there.
    ''' </summary>
    Private Sub FillGrafimaCombo()

        With Me.cboGrafima

            .BeginUpdate()

            .Items.Clear()

            .Items.Add("Column", rm.GetString("COLUMNS"))
            .Items.Add("Bar", rm.GetString("BARS"))
            .Items.Add("Line", rm.GetString("LINES"))

            .SelectedIndex = 0

            .EndUpdate()

        End With


    End Sub

    ''' <summary>
    ''' Item values are KatastasiRandevou members, and LoadStatistics picks a query by comparing the
    ''' selected value with each of them. The item colors (blue, green, red, orange) match the text
    ''' colors set in cboKatastRandev_SelectionChanged and the chart palettes in LoadStatistics.
    ''' </summary>
    Private Sub LoadKatastaseisRandevouStoCombo()

        Dim vli As Infragistics.Win.ValueListItem

        Me.cboKatastRandev.BeginUpdate()

        Dim vl0 As New Infragistics.Win.ValueListItem
        ' KatastasiRandevou.Olos (-1) stands for all statuses and is tested in LoadStatistics and
        ' cboKatastRandev_SelectionChanged.
        vl0.DataValue = CInt(KatastasiRandevou.Olos)
        vl0.Appearance.ForeColor = Drawing.Color.Blue
        vl0.DisplayText = rm.GetString("RPT_ALL_APPOINTMENTS")
        Me.cboKatastRandev.Items.Add(vl0)

        vli = New Infragistics.Win.ValueListItem
        vli.DataValue = KatastasiRandevou.COMPLETED
        vli.Appearance.ForeColor = Drawing.Color.Green
        vli.DisplayText = rm.GetString("RPT_COMPLETED")
        Me.cboKatastRandev.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DataValue = KatastasiRandevou.PENDING
        vli.Appearance.ForeColor = Drawing.Color.Red
        vli.DisplayText = rm.GetString("RPT_PENDING")
        Me.cboKatastRandev.Items.Add(vli)

        vli = New Infragistics.Win.ValueListItem
        vli.DataValue = KatastasiRandevou.NO_ARRIVED
        vli.Appearance.ForeColor = Drawing.Color.Orange
        vli.DisplayText = rm.GetString("RPT_NO_ARRIVE")
        Me.cboKatastRandev.Items.Add(vli)

        ' Selecting index 0 makes all statuses the default.
        Me.cboKatastRandev.SelectedIndex = 0

        Me.cboKatastRandev.EndUpdate()

    End Sub

    ''' <summary>
    ''' Choosing the yearly period disables the month combo but keeps its selection. The guard in
    ''' LoadStatistics still needs that selection, even though the yearly queries do not use the
    ''' month.
    ''' </summary>
    Private Sub cboPeriodos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPeriodos.SelectionChanged

        If CStr(Me.cboPeriodos.SelectedItem.DataValue) = "Etisia" Then
            Me.cboMinas.Enabled = False
        Else
            Me.cboMinas.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' One handler for all five combos, so any selection change redraws the chart. cboPeriodos and
    ''' cboKatastRandev also have their own handlers, which enable the month combo and color the
    ''' text.
    ''' </summary>
    Private Sub CombosIndexChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGrafima.SelectionChanged, cboMinas.SelectionChanged, cboEtos.SelectionChanged, cboKatastRandev.SelectionChanged, cboPeriodos.SelectionChanged
        Call LoadStatistics()
    End Sub

    ''' <summary>
    ''' Sets the combo text to the color of the selected status. Each If tests a different value, so
    ''' at most one applies, and any other value leaves the color unchanged.
    ''' </summary>
    Private Sub cboKatastRandev_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKatastRandev.SelectionChanged
        If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.Olos Then
            Me.cboKatastRandev.ForeColor = Drawing.Color.Blue
        End If
        If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.PENDING Then
            Me.cboKatastRandev.ForeColor = Drawing.Color.Red
        End If
        If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.COMPLETED Then
            Me.cboKatastRandev.ForeColor = Drawing.Color.Green
        End If
        If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.NO_ARRIVED Then
            Me.cboKatastRandev.ForeColor = Drawing.Color.Orange
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the chart from the current selections in order: first the layout for the chart
    ''' type, then the month labels, then the query, columns, legend and palette for the period and
    ''' status.
    ''' </summary>
    Public Sub LoadStatistics()

        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' Returns unless all five combos have a selection. Because this exit is inside Try,
            ' the Finally block still restores the default cursor.
            If Me.cboPeriodos.SelectedItem Is Nothing Or Me.cboEtos.SelectedItem Is Nothing _
                Or Me.cboKatastRandev.SelectedItem Is Nothing Or Me.cboMinas.SelectedItem Is Nothing _
                Or Me.cboGrafima.SelectedItem Is Nothing Then Exit Sub


            Me.UltraChart1.ResetData()

            ' Tooltips show the data value with format "0", so fractional values appear rounded to
            ' whole numbers.
            Me.UltraChart1.Tooltips.Format = Infragistics.UltraChart.Shared.Styles.TooltipStyle.DataValue
            Me.UltraChart1.Tooltips.FormatString = "<DATA_VALUE:0>"

            ' Each case sets SwapRowsAndColumns itself because the chart object keeps the value
            ' from the previous call. Column and Line put the legend on top with a wide left
            ' margin, while Bar puts it at the bottom and lays the labels out for horizontal bars.
            Select Case CStr(Me.cboGrafima.SelectedItem.DataValue)
                Case "Column"
                    Me.UltraChart1.Data.SwapRowsAndColumns = False
                    Me.UltraChart1.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.ColumnChart
                    With Me.UltraChart1.Axis.X
                        .Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.DataValue
                    End With

                    With Me.UltraChart1.Legend
                        .Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Top
                        .Margins.Bottom = 1
                        .Margins.Left = 80
                        .Margins.Right = 5
                        .Margins.Top = 63
                    End With

                    Me.UltraChart1.Axis.X.Extent = 1
                    ' Value axis labels use the "#.#" format, which shows at most one decimal
                    ' place.
                    Me.UltraChart1.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:#.#>"

                Case "Bar"
                    Me.UltraChart1.Data.SwapRowsAndColumns = False
                    Me.UltraChart1.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.BarChart

                    With Me.UltraChart1.Axis.Y
                        .Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.DataValue
                    End With

                    With Me.UltraChart1.Legend
                        .Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Bottom
                        .Margins.Left = 5
                        .Margins.Right = 10
                        .Margins.Top = 15
                        .Margins.Bottom = 90
                        .SpanPercentage = 25
                    End With

                    Me.UltraChart1.Axis.X.Extent = 50
                    Me.UltraChart1.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.HorizontalLeftFacing
                    ' In a bar chart the values run along the X axis, so the value label format
                    ' and tick interval go on X rather than on Y.
                    Me.UltraChart1.Axis.X.Labels.ItemFormatString = "<DATA_VALUE:#.#>"
                    Me.UltraChart1.Axis.X.TickmarkInterval = 1

                Case "Line"
                    ' Only the line chart swaps the rows and columns of the bound data; the column
                    ' and bar charts leave them unswapped.
                    Me.UltraChart1.Data.SwapRowsAndColumns = True
                    Me.UltraChart1.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.LineChart

                    With Me.UltraChart1.Legend
                        .Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Top
                        .Margins.Bottom = 1
                        .Margins.Left = 80
                        .Margins.Right = 5
                        .Margins.Top = 63
                    End With

                    Me.UltraChart1.Axis.X.Extent = 1
                    Me.UltraChart1.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:#.#>"
                    Me.UltraChart1.Axis.Y.TickmarkInterval = 1
            End Select

            ' One cStatistikaRandevou instance, built on PubObjDB as in FillYearsCombo, serves
            ' whichever query runs below.
            Dim objStateRand As New MainWrk.cStatistikaRandevou(PubObjDB)
            Dim TitleTop As Infragistics.UltraChart.Resources.Appearance.TitleAppearance = Me.UltraChart1.TitleTop
            Dim arrColors() As Color

            Me.UltraChart1.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin

            ' Shortens the culture's month names for use as row labels. The sixth and seventh
            ' names (indices 5 and 6) keep four characters and the others keep three, so
            ' "September" becomes "Sep". The loop stops at the first empty name.
            Dim Mines() As String = My.Application.Culture.DateTimeFormat.MonthNames
            Dim Fora As Integer = 0
            For Each mina As String In Mines
                If mina = "" Then Exit For

                If Fora = 5 Or Fora = 6 Then
                    Mines(Fora) = mina.Substring(0, 4)
                Else
                    Mines(Fora) = mina.Substring(0, 3)
                End If

                Fora += 1
            Next

            ' Yearly mode sets the shortened month names as row labels, while monthly mode sets
            ' only column labels.
            If CStr(Me.cboPeriodos.SelectedItem.DataValue) = "Etisia" Then

                ' With all statuses selected, columns 1 to 4 are shown and labeled in legend
                ' order: completed, pending, not arrived, overall. The palette is green, red,
                ' orange, blue in the same order.
                If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.Olos Then
                    Dim Legenda() As String = {rm.GetString("RPT_COMPLETED"), _
                            rm.GetString("RPT_PENDING"), rm.GetString("RPT_NO_ARRIVE"), rm.GetString("OVERALL")}
                    arrColors = New Color(3) {}
                    arrColors(0) = Color.Green : arrColors(1) = Color.Red : arrColors(2) = Color.Orange
                    arrColors(3) = Color.Blue

                    TitleTop.Text = String.Format(rm.GetString("PATIENT_APPOINTMENTS_STATISTICS_YEAR"), CStr(Me.cboEtos.SelectedItem.DataValue))
                    Me.UltraChart1.Data.DataSource = objStateRand.GetYearlyStatisticsAll(CStr(Me.cboEtos.SelectedItem.DataValue))
                    Me.UltraChart1.Data.DataBind()

                    Me.UltraChart1.Data.IncludeColumn(1, True)
                    Me.UltraChart1.Data.IncludeColumn(2, True)
                    Me.UltraChart1.Data.IncludeColumn(3, True)
                    Me.UltraChart1.Data.IncludeColumn(4, True)

                    Me.UltraChart1.Data.SetColumnLabels(Legenda)
                    Me.UltraChart1.Data.SetRowLabels(Mines)
                End If

                ' Each single-status branch binds its own query and includes only that status's
                ' column: 1 for completed, 2 for pending, 3 for not arrived. The legend and
                ' palette each hold a single entry.
                If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.COMPLETED Then
                    Dim Legenda() As String = {rm.GetString("RPT_COMPLETED")}
                    arrColors = New Color(0) {}
                    arrColors(0) = Color.Green

                    ' All three single-status yearly titles share one format string, which takes
                    ' the year and the status name.
                    TitleTop.Text = String.Format(rm.GetString("PATIENT_APPOINTMENTS_STATISTICS_YEAR_COMPLETED"), CStr(Me.cboEtos.SelectedItem.DataValue), rm.GetString("RPT_COMPLETED"))
                    Me.UltraChart1.Data.DataSource = objStateRand.GetYearlyStatisticsPragmatopoiithikan(CStr(Me.cboEtos.SelectedItem.DataValue))
                    Me.UltraChart1.Data.DataBind()
                    Me.UltraChart1.Data.IncludeColumn(1, True)
                    Me.UltraChart1.Data.IncludeColumn(2, False)
                    Me.UltraChart1.Data.IncludeColumn(3, False)
                    Me.UltraChart1.Data.IncludeColumn(4, False)

                    Me.UltraChart1.Data.SetColumnLabels(Legenda)
                    Me.UltraChart1.Data.SetRowLabels(Mines)
                End If

                If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.PENDING Then
                    Dim Legenda() As String = {rm.GetString("RPT_PENDING")}
                    arrColors = New Color(0) {}
                    arrColors(0) = Color.Red

                    TitleTop.Text = String.Format(rm.GetString("PATIENT_APPOINTMENTS_STATISTICS_YEAR_COMPLETED"), CStr(Me.cboEtos.SelectedItem.DataValue), rm.GetString("RPT_PENDING"))
                    Me.UltraChart1.Data.DataSource = objStateRand.GetYearlyStatisticsEkkremoun(CStr(Me.cboEtos.SelectedItem.DataValue))
                    Me.UltraChart1.Data.DataBind()
                    Me.UltraChart1.Data.IncludeColumn(1, False)
                    Me.UltraChart1.Data.IncludeColumn(2, True)
                    Me.UltraChart1.Data.IncludeColumn(3, False)
                    Me.UltraChart1.Data.IncludeColumn(4, False)

                    Me.UltraChart1.Data.SetColumnLabels(Legenda)
                    Me.UltraChart1.Data.SetRowLabels(Mines)
                End If

                If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.NO_ARRIVED Then
                    Dim Legenda() As String = {rm.GetString("RPT_NO_ARRIVE")}
                    arrColors = New Color(0) {}
                    arrColors(0) = Color.Orange

                    TitleTop.Text = String.Format(rm.GetString("PATIENT_APPOINTMENTS_STATISTICS_YEAR_COMPLETED"), CStr(Me.cboEtos.SelectedItem.DataValue), rm.GetString("RPT_NO_ARRIVE"))
                    Me.UltraChart1.Data.DataSource = objStateRand.GetYearlyStatisticsDenProsilthan(CStr(Me.cboEtos.SelectedItem.DataValue))
                    Me.UltraChart1.Data.DataBind()
                    Me.UltraChart1.Data.IncludeColumn(1, False)
                    Me.UltraChart1.Data.IncludeColumn(2, False)
                    Me.UltraChart1.Data.IncludeColumn(3, True)
                    Me.UltraChart1.Data.IncludeColumn(4, False)

                    Me.UltraChart1.Data.SetColumnLabels(Legenda)
                    Me.UltraChart1.Data.SetRowLabels(Mines)
                End If

            End If

            ' Monthly queries take the year and the month number "1" to "12" from cboMinas. The
            ' titles add the month's display name.
            If CStr(Me.cboPeriodos.SelectedItem.DataValue) = "Miniaia" Then

                If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.Olos Then
                    Dim Legenda() As String = {rm.GetString("RPT_COMPLETED"), _
                            rm.GetString("RPT_PENDING"), rm.GetString("RPT_NO_ARRIVE"), rm.GetString("OVERALL")}
                    arrColors = New Color(3) {}
                    arrColors(0) = Color.Green : arrColors(1) = Color.Red : arrColors(2) = Color.Orange
                    arrColors(3) = Color.Blue

                    TitleTop.Text = String.Format(rm.GetString("PATIENT_APPOINTMENTS_STATISTICS_ΜΟΝΤΗ"), CStr(Me.cboEtos.SelectedItem.DataValue), Me.cboMinas.SelectedItem.DisplayText)

                    Me.UltraChart1.Data.DataSource = objStateRand.GetMonthlyStatisticsAll(CStr(Me.cboEtos.SelectedItem.DataValue), CStr(Me.cboMinas.SelectedItem.DataValue))
                    Me.UltraChart1.Data.DataBind()
                    Me.UltraChart1.Data.IncludeColumn(1, True)
                    Me.UltraChart1.Data.IncludeColumn(2, True)
                    Me.UltraChart1.Data.IncludeColumn(3, True)
                    Me.UltraChart1.Data.IncludeColumn(4, True)

                    Me.UltraChart1.Data.SetColumnLabels(Legenda)
                End If

                If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.COMPLETED Then
                    Dim Legenda() As String = {rm.GetString("RPT_COMPLETED")}
                    arrColors = New Color(0) {}
                    arrColors(0) = Color.Green

                    TitleTop.Text = String.Format(rm.GetString("PATIENT_APPOINTMENTS_STATISTICS_MONTH_STATE"), CStr(Me.cboEtos.SelectedItem.DataValue), Me.cboMinas.SelectedItem.DisplayText, rm.GetString("RPT_COMPLETED"))

                    Me.UltraChart1.Data.DataSource = objStateRand.GetMonthlyStatisticsPragmatopoiithikan(CStr(Me.cboEtos.SelectedItem.DataValue), CStr(Me.cboMinas.SelectedItem.DataValue))
                    Me.UltraChart1.Data.DataBind()
                    Me.UltraChart1.Data.IncludeColumn(1, True)
                    Me.UltraChart1.Data.IncludeColumn(2, False)
                    Me.UltraChart1.Data.IncludeColumn(3, False)
                    Me.UltraChart1.Data.IncludeColumn(4, False)

                    Me.UltraChart1.Data.SetColumnLabels(Legenda)
                End If

                If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.PENDING Then
                    Dim Legenda() As String = {rm.GetString("RPT_PENDING")}
                    arrColors = New Color(0) {}
                    arrColors(0) = Color.Red

                    TitleTop.Text = String.Format(rm.GetString("PATIENT_APPOINTMENTS_STATISTICS_MONTH_STATE"), CStr(Me.cboEtos.SelectedItem.DataValue), Me.cboMinas.SelectedItem.DisplayText, rm.GetString("RPT_PENDING"))

                    Me.UltraChart1.Data.DataSource = objStateRand.GetMonthlyStatisticsEkkremoun(CStr(Me.cboEtos.SelectedItem.DataValue), CStr(Me.cboMinas.SelectedItem.DataValue))
                    Me.UltraChart1.Data.DataBind()
                    Me.UltraChart1.Data.IncludeColumn(1, False)
                    Me.UltraChart1.Data.IncludeColumn(2, True)
                    Me.UltraChart1.Data.IncludeColumn(3, False)
                    Me.UltraChart1.Data.IncludeColumn(4, False)

                    Me.UltraChart1.Data.SetColumnLabels(Legenda)
                End If

                If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.NO_ARRIVED Then
                    Dim Legenda() As String = {rm.GetString("RPT_NO_ARRIVE")}
                    arrColors = New Color(0) {}
                    arrColors(0) = Color.Orange

                    TitleTop.Text = String.Format(rm.GetString("PATIENT_APPOINTMENTS_STATISTICS_MONTH_STATE"), CStr(Me.cboEtos.SelectedItem.DataValue), Me.cboMinas.SelectedItem.DisplayText, rm.GetString("RPT_NO_ARRIVE"))

                    Me.UltraChart1.Data.DataSource = objStateRand.GetMonthlyStatisticsDenProsilthan(CStr(Me.cboEtos.SelectedItem.DataValue), CStr(Me.cboMinas.SelectedItem.DataValue))
                    Me.UltraChart1.Data.DataBind()
                    Me.UltraChart1.Data.IncludeColumn(1, False)
                    Me.UltraChart1.Data.IncludeColumn(2, False)
                    Me.UltraChart1.Data.IncludeColumn(3, True)
                    Me.UltraChart1.Data.IncludeColumn(4, False)

                    Me.UltraChart1.Data.SetColumnLabels(Legenda)
                End If

            End If

            ' arrColors holds the colors of whichever status branch ran, in the same order as the
            ' included columns and legend entries.
            Me.UltraChart1.Legend.Visible = True
            Me.UltraChart1.TitleBottom.Visible = False
            Me.UltraChart1.ColorModel.CustomPalette = arrColors

        Catch ex As Exception
            ' Any failure while setting up, querying or binding is reported through PubObjErr, and
            ' the chart keeps whatever state it had reached.
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Prints the chart using newly created PrinterSettings and PageSettings. Column and line
    ''' charts print landscape, and bar charts print portrait. With no chart type selected, reading
    ''' SelectedItem throws, and the error is shown through PubObjErr.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try

            Dim PrintDoc As New System.Drawing.Printing.PrinterSettings
            Dim PrinterSetings As New System.Drawing.Printing.PageSettings

            Select Case CStr(Me.cboGrafima.SelectedItem.DataValue)
                Case "Column"
                    PrinterSetings.Landscape = True
                    Me.UltraChart1.PrintChart(PrintDoc, PrinterSetings)
                Case "Bar"
                    PrinterSetings.Landscape = False
                    Me.UltraChart1.PrintChart(PrintDoc, PrinterSetings)
                Case "Line"
                    PrinterSetings.Landscape = True
                    Me.UltraChart1.PrintChart(PrintDoc, PrinterSetings)
            End Select


        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Saves the window position on close, which LoadFormPosition reads back on the next load.
    ''' </summary>
    Private Sub frmStatistikaRandevou_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Sub frmStatistikaRandevou_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub
End Class
