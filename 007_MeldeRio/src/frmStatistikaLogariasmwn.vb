' Builds a statistics form that charts charges, payments and balance per year or per month,
' reading its data through cStatistikaLogariasmwn and drawing it on an Infragistics UltraChart.
' InitCombos fills the five selector combos. Each selection change in any of them calls
' LoadStatistics, which does nothing until all five have a selected item. LoadStatistics then sets
' the chart type, binds the data for the chosen period and account type, and applies a colour
' palette that matches the series order. The print button sends the current chart to the printer,
' and the form's position is restored on load and saved on close.
Imports MainWrk
Imports DataWrk
Imports GenLib.DateTimeLib
Imports System.Drawing.Printing
Public Class frmStatistikaLogariasmwn

  ''' <summary>
  ''' The call order matters because every SelectionChanged reloads the chart. cboGrafima is filled
  ''' last, so LoadStatistics exits early on each earlier change and draws the chart once, when the
  ''' last combo receives its selection.
  ''' </summary>
  Sub InitCombos()

    FillMonthsCombo()
    FillYearsCombo()
    FillPeriodosCombo()
    LoadLogariasmoi()
    FillGrafimaCombo()

  End Sub

  ''' <summary>
  ''' The DataValue strings "Etisia" and "Miniaia" are the keys that cboPeriodos_SelectionChanged
  ''' and LoadStatistics compare against. Index 1 makes "Miniaia" the default.
  ''' </summary>
  Private Sub FillPeriodosCombo()
    With cboPeriodos
      .Items.Clear()
      .BeginUpdate()
      .Items.Add("Etisia", rm.GetString("YEARLY"))
      .Items.Add("Miniaia", rm.GetString("MONTHLY"))
      .SelectedIndex = 1
      .EndUpdate()
    End With
  End Sub

  ''' <summary>
  ''' Lists every year from the first to the last stored by cStatistikaLogariasmwn. It selects the
  ''' current year if that year is in the range, and otherwise the last year.
  ''' </summary>
  Private Sub FillYearsCombo()

    Dim objStats As New cStatistikaLogariasmwn(PubObjDB)
    Dim i As Integer
    Dim intStartYear, intEndYear As Integer
    Dim intSelectedYear As Integer

    cboEtos.Items.Clear()

    ' Read all the years from the database
    intStartYear = objStats.GetYearOfFirstLogariasmo
    intEndYear = objStats.GetYearOfLastLogariasmo


    cboEtos.BeginUpdate()
    intSelectedYear = -1
    For i = intStartYear To intEndYear
      cboEtos.Items.Add(i.ToString, i.ToString)
      intSelectedYear += 1
      If i = Now.Year Then
        cboEtos.SelectedIndex = intSelectedYear
      End If
    Next

    If cboEtos.SelectedIndex < 0 Then
      cboEtos.SelectedIndex = intSelectedYear
    End If

    cboEtos.EndUpdate()

  End Sub

  ''' <summary>
  ''' The DataValue is the month number from "1" to "12" as a string, and this is what the monthly
  ''' queries in LoadStatistics receive. The display text is the culture's month name, which the
  ''' monthly chart titles reuse.
  ''' </summary>
  Private Sub FillMonthsCombo()

    Dim i As Int16

    Try
      With cboMinas
        .BeginUpdate()
        '>> This is needed to avoid the duplication of items
        .Items.Clear()
        For i = 0 To 11
          .Items.Add((i + 1).ToString, My.Application.Culture.DateTimeFormat.MonthNames(i))
        Next

        ' Now.Month runs from 1 to 12, so subtracting 1 gives the matching zero-based item, and
        ' the current month is preselected.
        .SelectedIndex = Now.Month - 1
        .EndUpdate()
      End With

    Catch ex As Exception
      PubObjErr.ShowBadError(ex, "")
    End Try

  End Sub

  ''' <summary>
  ''' The DataValue strings "Column", "Bar" and "Line" are matched by the Select Case blocks in both
  ''' LoadStatistics and Button1_Click.
  ''' </summary>
  Private Sub FillGrafimaCombo()
    With cboGrafima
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
  ''' Each item's DataValue encodes the account type: 2 is overall, 0 is charges and 1 is payments.
  ''' The item colours are the same ones that cboKatastRandev_SelectionChanged gives the combo text
  ''' and that LoadStatistics uses for the series.
  ''' </summary>
  Private Sub LoadLogariasmoi()

    cboLogariasmoi.BeginUpdate()

    Dim vAllListItem As New Infragistics.Win.ValueListItem
    Dim vChargeListItem As Infragistics.Win.ValueListItem
    Dim vPaymentListItem As Infragistics.Win.ValueListItem

    With vAllListItem
      .DataValue = 2
      .Appearance.ForeColor = Drawing.Color.Blue
      .DisplayText = rm.GetString("OVERALL")
    End With

    cboLogariasmoi.Items.Add(vAllListItem)

    'CHARGES STATS
    vChargeListItem = New Infragistics.Win.ValueListItem
    With vChargeListItem
      .DataValue = 0
      .Appearance.ForeColor = Drawing.Color.Red
      .DisplayText = rm.GetString("CHARGES")
    End With

    cboLogariasmoi.Items.Add(vChargeListItem)

    'PAYMENT STATS
    vPaymentListItem = New Infragistics.Win.ValueListItem
    With vPaymentListItem
      .DataValue = 1
      .Appearance.ForeColor = Drawing.Color.Green
      .DisplayText = rm.GetString("PAYMENTS")
    End With

    cboLogariasmoi.Items.Add(vPaymentListItem)

    ' Index 0 is the overall item, because it is added first.
    cboLogariasmoi.SelectedIndex = 0
    cboLogariasmoi.EndUpdate()

  End Sub

  ''' <summary>
  ''' For "Etisia" the month combo is only disabled, so it keeps its selection. LoadStatistics still
  ''' requires that selection but ignores it on the yearly path.
  ''' </summary>
  Private Sub cboPeriodos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPeriodos.SelectionChanged

    If CType(cboPeriodos.SelectedItem.DataValue, String) = "Etisia" Then
      cboMinas.Enabled = False
    Else
      cboMinas.Enabled = True
    End If

  End Sub

  ''' <summary>
  ''' One handler covers all five combos, so any selection change redraws the chart. cboPeriodos and
  ''' cboLogariasmoi also each have their own handler for the same event.
  ''' </summary>
  Private Sub CombosIndexChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEtos.SelectionChanged, cboPeriodos.SelectionChanged, cboMinas.SelectionChanged, cboGrafima.SelectionChanged, cboLogariasmoi.SelectionChanged
    Call LoadStatistics()
  End Sub

  ''' <summary>
  ''' Colours the combo's text to match the selected account type, using the same DataValue codes as
  ''' LoadLogariasmoi: blue for 2, red for 0 and green for 1.
  ''' </summary>
  Private Sub cboKatastRandev_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLogariasmoi.SelectionChanged

    If CInt(cboLogariasmoi.SelectedItem.DataValue) = 2 Then
      cboLogariasmoi.ForeColor = Drawing.Color.Blue
    End If

    If CInt(cboLogariasmoi.SelectedItem.DataValue) = 0 Then
      cboLogariasmoi.ForeColor = Drawing.Color.Red
    End If

    If CInt(cboLogariasmoi.SelectedItem.DataValue) = 1 Then
      cboLogariasmoi.ForeColor = Drawing.Color.Green
    End If
  End Sub

  ''' <summary>
  ''' Redraws the chart in a fixed order: reset the data, configure the chart type, shorten the
  ''' month names, bind the data for the chosen period and account type, then apply the palette. The
  ''' palette colours are listed in the same order as the series labels, so each colour lands on its
  ''' series.
  ''' </summary>
  Sub LoadStatistics()

    Dim objStatistika As cStatistikaLogariasmwn
    Dim objAppearanceTitle As Infragistics.UltraChart.Resources.Appearance.TitleAppearance
    Dim strMonth As String
    Dim i As Integer
    Dim stDropDownList() As String

    Dim stSeriesChargeLabels() As String
    Dim stSeriesChargeOnlyLabels() As String
    Dim stSeriesPaymentLabels() As String
    Dim stSeriesMonthAllLabels() As String
    Dim stSeriesMonthChargeLabels() As String
    Dim stSeriesMonthPaymentLabels() As String
    Dim AccessColors() As Color

    Try

      ' The Finally block restores the cursor on every exit, including the early Exit Sub below.
      System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

      ' This guard is what allows InitCombos to fill the combos one at a time without failing on
      ' an unselected combo.
      If cboPeriodos.SelectedItem Is Nothing Or _
      cboEtos.SelectedItem Is Nothing Or _
       cboLogariasmoi.SelectedItem Is Nothing Or _
       cboMinas.SelectedItem Is Nothing Or _
        cboGrafima.SelectedItem Is Nothing Then Exit Sub

      ' Clears the previous binding so that columns and labels from the last selection do not
      ' carry over.
      UltraChart1.ResetData()

      Select Case CType(cboGrafima.SelectedItem.DataValue, String)
        Case "Column"
          UltraChart1.Data.SwapRowsAndColumns = False
          UltraChart1.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.ColumnChart
          UltraChart1.Axis.X.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.Custom
          UltraChart1.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
          UltraChart1.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Bottom
          UltraChart1.Legend.Margins.Bottom = 1
          UltraChart1.Legend.Margins.Left = 80
          UltraChart1.Legend.Margins.Right = 5
          UltraChart1.Legend.Margins.Top = 63
          UltraChart1.Axis.X.Extent = 1
          UltraChart1.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:C>"

        ' In a bar chart the values run along the X axis, so there the currency format goes on the
        ' X labels instead of Y.
        Case "Bar"
          UltraChart1.Data.SwapRowsAndColumns = False
          UltraChart1.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.BarChart
          UltraChart1.Axis.Y.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.Custom
          UltraChart1.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Right
          UltraChart1.Legend.Margins.Left = 5
          UltraChart1.Legend.Margins.Right = 10
          UltraChart1.Legend.Margins.Top = 15
          UltraChart1.Legend.Margins.Bottom = 90
          UltraChart1.Legend.SpanPercentage = 25
          UltraChart1.Axis.X.Extent = 50
          UltraChart1.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
          UltraChart1.Axis.X.Labels.ItemFormatString = "<DATA_VALUE:C>"

        Case "Line"

          ' The line chart is the only type that swaps rows and columns, so its lines run across
          ' the row labels.
          UltraChart1.Data.SwapRowsAndColumns = True
          UltraChart1.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.LineChart
          UltraChart1.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
          UltraChart1.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Bottom
          UltraChart1.Legend.Margins.Bottom = 1
          UltraChart1.Legend.Margins.Left = 80
          UltraChart1.Legend.Margins.Right = 5
          UltraChart1.Legend.Margins.Top = 63
          UltraChart1.Axis.X.Extent = 1
          UltraChart1.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:C>"

      End Select

      objStatistika = New cStatistikaLogariasmwn(PubObjDB)


      objAppearanceTitle = UltraChart1.TitleTop

      UltraChart1.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear

      ' Shortens the month names into row labels. The loop stops at the first empty name, because
      ' the MonthNames array can end with an empty entry. Indices 5 and 6 keep four characters and
      ' all other months keep three.
      stDropDownList = (My.Application.Culture.DateTimeFormat).MonthNames
      i = 0
      For Each strMonth In stDropDownList
        If strMonth = "" Then
          Exit For
        End If
        If i = 5 Or i = 6 Then
          stDropDownList(i) = strMonth.Substring(0, 4)
        Else
          stDropDownList(i) = strMonth.Substring(0, 3)
        End If
        i = i + 1
      Next

      ' The yearly path uses only the year. It binds one row per month and sets the shortened
      ' month names as row labels.
      If CType(cboPeriodos.SelectedItem.DataValue, String) = "Etisia" Then

        If CInt(cboLogariasmoi.SelectedItem.DataValue) = 2 Then

          stSeriesMonthAllLabels = New String(2) {}
          stSeriesMonthAllLabels(0) = rm.GetString("CHARGES")
          stSeriesMonthAllLabels(1) = rm.GetString("PAYMENTS")
          stSeriesMonthAllLabels(2) = rm.GetString("BALANCE")

          'interface with the chart
          AccessColors = New Color(2) {}
          AccessColors(0) = Color.Red
          AccessColors(1) = Color.Green
          AccessColors(2) = Color.Blue

          objAppearanceTitle.Text = String.Format(rm.GetString("PATIENT_ACCOUNT_STATISTICS_YEARLY"), CType(cboEtos.SelectedItem.DataValue, String))
          UltraChart1.Data.DataSource = objStatistika.GetYearlyStatisticsAll(CType(cboEtos.SelectedItem.DataValue, String))
          UltraChart1.Data.DataBind()
          ' Columns 1 to 3 are charges, payments and balance. Each account type switches on only
          ' its own columns, and every branch sets all three, so the result does not depend on the
          ' previous selection.
          UltraChart1.Data.IncludeColumn(1, True) 'Charges
          UltraChart1.Data.IncludeColumn(2, True) 'Payments
          UltraChart1.Data.IncludeColumn(3, True) 'Balance

          UltraChart1.Data.SetColumnLabels(stSeriesMonthAllLabels)
          UltraChart1.Data.SetRowLabels(stDropDownList)

        End If

        If CInt(cboLogariasmoi.SelectedItem.DataValue) = 0 Then
          stSeriesChargeOnlyLabels = New String() {rm.GetString("CHARGES")}
          'interface with the chart
          AccessColors = New Color() {Color.Red}

          objAppearanceTitle.Text = String.Format(rm.GetString("PATIENT_CHARGES_STATISTICS_YEARLY"), CType(cboEtos.SelectedItem.DataValue, String))
          UltraChart1.Data.DataSource = objStatistika.GetYearlyStatisticsCharges(CType(cboEtos.SelectedItem.DataValue, String))
          UltraChart1.Data.DataBind()
          UltraChart1.Data.IncludeColumn(1, True)
          UltraChart1.Data.IncludeColumn(2, False)
          UltraChart1.Data.IncludeColumn(3, False)

          UltraChart1.Data.SetColumnLabels(stSeriesChargeOnlyLabels)

          UltraChart1.Data.SetRowLabels(stDropDownList)

        End If

        If CInt(cboLogariasmoi.SelectedItem.DataValue) = 1 Then
          stSeriesPaymentLabels = New String() {rm.GetString("PAYMENTS")}
          'interface with the chart
          AccessColors = New Color() {Color.Green}

          objAppearanceTitle.Text = String.Format(rm.GetString("PATIENT_PAYMENTS_STATISTICS_YEARLY"), CType(cboEtos.SelectedItem.DataValue, String))
          UltraChart1.Data.DataSource = objStatistika.GetYearlyStatisticsPayments(CType(cboEtos.SelectedItem.DataValue, String))
          UltraChart1.Data.DataBind()
          UltraChart1.Data.IncludeColumn(1, False)
          UltraChart1.Data.IncludeColumn(2, True)
          UltraChart1.Data.IncludeColumn(3, False)

          UltraChart1.Data.SetColumnLabels(stSeriesPaymentLabels)
          UltraChart1.Data.SetRowLabels(stDropDownList)

        End If

      End If

      ' The monthly path passes both the year and the month number. Unlike the yearly path, it
      ' sets no row labels. The title adds the month's display name through the "MONTH" resource
      ' format.
      If CType(cboPeriodos.SelectedItem.DataValue, String) = "Miniaia" Then

        If CInt(cboLogariasmoi.SelectedItem.DataValue) = 2 Then
          stSeriesChargeLabels = New String(2) {}
          stSeriesChargeLabels(0) = rm.GetString("CHARGES")
          stSeriesChargeLabels(1) = rm.GetString("PAYMENTS")
          stSeriesChargeLabels(2) = rm.GetString("BALANCE")

          'interface with the chart
          AccessColors = New Color(2) {}
          AccessColors(0) = Color.Red
          AccessColors(1) = Color.Green
          AccessColors(2) = Color.Blue

          objAppearanceTitle.Text = String.Format(rm.GetString("PATIENT_ACCOUNT_STATISTICS_YEARLY"), CType(cboEtos.SelectedItem.DataValue, String)) & String.Format(rm.GetString("MONTH"), CType(cboMinas.SelectedItem.DisplayText, String))

          UltraChart1.Data.DataSource = objStatistika.GetMonthlyStatisticsAll(CType(cboEtos.SelectedItem.DataValue, String), _
          CType(cboMinas.SelectedItem.DataValue, String))
          UltraChart1.Data.DataBind()
          UltraChart1.Data.IncludeColumn(1, True) 'Charges
          UltraChart1.Data.IncludeColumn(2, True) 'Payments
          UltraChart1.Data.IncludeColumn(3, True) 'Balance
          UltraChart1.Data.SetColumnLabels(stSeriesChargeLabels)

        End If

        If CInt(cboLogariasmoi.SelectedItem.DataValue) = 0 Then
          stSeriesMonthChargeLabels = New String() {rm.GetString("CHARGES")}
          'interface with the chart
          AccessColors = New Color() {Color.Red}

          objAppearanceTitle.Text = String.Format(rm.GetString("PATIENT_CHARGES_STATISTICS_YEARLY"), CType(cboEtos.SelectedItem.DataValue, String)) & String.Format(rm.GetString("MONTH"), CType(cboMinas.SelectedItem.DisplayText, String))

          UltraChart1.Data.DataSource = objStatistika.GetMonthlyStatisticsCharges(CType(cboEtos.SelectedItem.DataValue, String), _
          CType(cboMinas.SelectedItem.DataValue, String))
          UltraChart1.Data.DataBind()
          UltraChart1.Data.IncludeColumn(1, True)
          UltraChart1.Data.IncludeColumn(2, False)
          UltraChart1.Data.IncludeColumn(3, False)
          UltraChart1.Data.SetColumnLabels(stSeriesMonthChargeLabels)

        End If

        If CInt(cboLogariasmoi.SelectedItem.DataValue) = 1 Then
          stSeriesMonthPaymentLabels = New String() {rm.GetString("PAYMENTS")}
          'interface with the chart
          AccessColors = New Color() {Color.Green}
          objAppearanceTitle.Text = String.Format(rm.GetString("PATIENT_PAYMENTS_STATISTICS_YEARLY"), CType(cboEtos.SelectedItem.DataValue, String)) & String.Format(rm.GetString("MONTH"), CType(cboMinas.SelectedItem.DisplayText, String))
          UltraChart1.Data.DataSource = objStatistika.GetMonthlyStatisticsPayments(CType(cboEtos.SelectedItem.DataValue, String), _
          CType(cboMinas.SelectedItem.DataValue, String))
          UltraChart1.Data.DataBind()
          UltraChart1.Data.IncludeColumn(1, False)
          UltraChart1.Data.IncludeColumn(2, True)
          UltraChart1.Data.IncludeColumn(3, False)
          ' Only the monthly payments branch also excludes column 4.
          UltraChart1.Data.IncludeColumn(4, False)

          UltraChart1.Data.SetColumnLabels(stSeriesMonthPaymentLabels)

        End If

      End If
      'Colors for legend
      UltraChart1.Legend.Visible = True
      UltraChart1.TitleBottom.Visible = False


      ' If no branch matched, AccessColors is still unset at this point.
      UltraChart1.ColorModel.CustomPalette = AccessColors

    Catch ex As Exception
      PubObjErr.ShowBadError(ex, "")
    Finally
      System.Windows.Forms.Cursor.Current = Cursors.Default

    End Try


  End Sub

  ''' <summary>
  ''' Prints with the default PrinterSettings. Column and line charts print in landscape and bar
  ''' charts in portrait. An unmatched DataValue prints nothing.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    Try

      Dim objPrinterSettings As PrinterSettings
      Dim objPageSettings As PageSettings

      objPrinterSettings = New PrinterSettings
      objPageSettings = New PageSettings


      Select Case CType(cboGrafima.SelectedItem.DataValue, String)
        Case "Column"
          objPageSettings.Landscape = True
          UltraChart1.PrintChart(objPrinterSettings, objPageSettings)

        Case "Bar"
          objPageSettings.Landscape = False
          UltraChart1.PrintChart(objPrinterSettings, objPageSettings)

        Case "Line"

          objPageSettings.Landscape = True
          UltraChart1.PrintChart(objPrinterSettings, objPageSettings)

      End Select

    Catch ex As Exception
      PubObjErr.ShowBadError(ex, "")
    End Try

  End Sub

  ''' <summary>
  ''' Saves the window position, which the Load handler restores through PubObjFrm.LoadFormPosition.
  ''' </summary>
  Private Sub frmStatistikaLogariasmwn_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

    PubObjFrm.SaveFormPosition(Me)

  End Sub

  Private Sub frmStatistikaLogariasmwn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    PubObjFrm.LoadFormPosition(Me)
  End Sub

End Class
