' Builds a preview of patients and their appointments for the whole history or a chosen date
' range, filtered by appointment state. Init fills the state combo, attaches the report's printing
' system to the preview control and runs the first load. Later loads come from the Refresh button
' or a change of state in the combo, both going through cmdReportClick and then LoadReport.
' LoadReport fills the report's dataset through objData and copies its totals into the report.
' While the pages are built, a per-row handler colours each detail row by its state. The option
' buttons' states are kept in My.Settings between sessions.
Imports MainWrk
Public Class frmReportListAsthenwnRandevouX
    
    ''' <summary>
    ''' Declared WithEvents so Report_DetailBeforePrint can handle the report's per-row event.
    ''' </summary>
    Private WithEvents Report As New ReportAstheneisRandevou
    Private objData As New cReportAstheneisRandevou(PubObjDB)

    ''' <summary>
    ''' Stays False until Init has filled the combo. Any SelectionChanged raised while the combo is
    ''' being filled reaches LoadReport and returns at once, before the combo holds a value.
    ''' </summary>
    Private AllowLoadReport As Boolean = False

    Public Sub Init()

        ' Lets pending window messages run before the combo is filled and the first query starts.
        System.Windows.Forms.Application.DoEvents()
        LoadKatastaseisRandevouStoCombo()

        AllowLoadReport = True
        ' The preview control must show this report's printing system before CreateDocument runs
        ' in LoadReport.
        Me.PrintControl.PrintingSystem = Report.PrintingSystem
        LoadReport()
    End Sub

    Public Sub LoadReport()


        ' Repeats the date check, so a direct caller of this public method still gets validation.
        If Not AllowLoadReport Then Exit Sub
        If ValidateFields() <> GenLib.modEnums.Validation.OK Then Exit Sub
        ' Clears rows from the previous run so the new query does not add to them.
        Report.ReportAstheneisRandevouDataset1.Clear()

        ' Whole history is asked for as the widest possible range, DateTime.MinValue to
        ' DateTime.MaxValue, so the pickers are ignored.
        If optPliri.Checked Then
            objData.GetAsthenisRandevou(DateTime.MinValue, DateTime.MaxValue, CInt(cboKatastRandev.Value), Report.ReportAstheneisRandevouDataset1, "-1")

        Else
            objData.GetAsthenisRandevou(dateApo.Value, dateEws.Value, CInt(cboKatastRandev.Value), Report.ReportAstheneisRandevouDataset1, "-1")


        End If

        ' The header line is set only for a date range. With whole history it is blanked so an
        ' earlier range does not linger.
        If optPeriod.Checked Then
            Report.txtPeriodos.Text = rm.GetString("RPT_PERIOD_FROM") & dateApo.Value.ToLongDateString() & rm.GetString("RPT_PERIOD_UNTIL") & dateEws.Value.ToLongDateString() & rm.GetString("RPT_APOINTMENT") & cboKatastRandev.SelectedItem.ToString
            Dim MyColor As System.Drawing.Color

            ' Colours the header to match the chosen state. For example, Gemato gives red, the
            ' same colour as its combo item.
            If CInt(cboKatastRandev.Value) = modEnums.KatastasiRandevou.Eksipiretithike Then
                MyColor = Color.Orange
            ElseIf CInt(cboKatastRandev.Value) = modEnums.KatastasiRandevou.Gemato Then
                MyColor = Color.Red
            ElseIf CInt(cboKatastRandev.Value) = modEnums.KatastasiRandevou.SinditheikeSeEksel Then
                MyColor = Color.Green
            ElseIf CInt(cboKatastRandev.Value) = modEnums.KatastasiRandevou.Olos Then
                MyColor = Color.Blue

            End If

            Report.txtPeriodos.ForeColor = MyColor
        Else
            Report.txtPeriodos.Text = ""
        End If

        With Report
            Me.PrintControl.Zoom = 1.0F
            ' Each of these lines hides one print preview command, chosen by its numeric enum
            ' value. The effect repeats on every load, which does no harm.
            .PrintingSystem.SetCommandVisibility(CType(42, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(28, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(39, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(43, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(40, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(46, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(41, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)

            .PrintingSystem.SetCommandVisibility(CType(44, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(58, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(24, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(62, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(63, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)


            ' Turns off the prompt shown when page margins fall outside the printable area.
            .PrintingSystem.ShowMarginsWarning = False

            .lblDate.Text = Now.Date.ToLongDateString()
            ' Page number text comes from the resource manager, so it follows the UI language.
            .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")

        End With

        With Me.PrintBarManager
            .AllowCustomization = False
            .AllowMoveBarOnToolbar = False
            .AllowQuickCustomization = False
        End With

        ' Totals are read from objData after GetAsthenisRandevou has run, so they describe the
        ' rows just loaded.
        Report.txtTotalAstheneis.Text = objData.TotalAstheneis.ToString
        Report.txtTotalRandevou.Text = objData.SumTotalRandevou().ToString
        Report.txtTotalPragm.Text = objData.TotalPragmatopoiithikan.ToString
        Report.txtTotalEkk.Text = objData.TotalEkkremoun.ToString
        Report.txtTotalDen.Text = objData.TotalDenProsilthan.ToString

        ' The True argument builds the pages in the background, so the preview can show the first
        ' pages while the rest are being built.
        Report.CreateDocument(True)
    End Sub

    ''' <summary>
    ''' Adds four items: all, completed, pending and not arrived. Each stores its state as DataValue
    ''' and has its own colour, which LoadReport and SelectionChanged repeat.
    ''' </summary>
    Private Sub LoadKatastaseisRandevouStoCombo()
        cboKatastRandev.BeginUpdate()

        Dim vlItem As New Infragistics.Win.ValueListItem

        With vlItem
            .DataValue = CInt(KatastasiRandevou.Olos)
            .Appearance.ForeColor = Color.Blue
            .DisplayText = rm.GetString("RPT_ALL_APPOINTMENTS")
        End With

        cboKatastRandev.Items.Add(vlItem)


        Dim vlItemSinditeithike As New Infragistics.Win.ValueListItem

        With vlItemSinditeithike
            .DataValue = KatastasiRandevou.SinditheikeSeEksel
            .Appearance.ForeColor = Color.Green
            .DisplayText = rm.GetString("RPT_COMPLETED")
        End With

        cboKatastRandev.Items.Add(vlItemSinditeithike)

        Dim vlItemGemato As New Infragistics.Win.ValueListItem

        With vlItemGemato
            .DataValue = KatastasiRandevou.Gemato
            .Appearance.ForeColor = Color.Red
            .DisplayText = rm.GetString("RPT_PENDING")
        End With

        cboKatastRandev.Items.Add(vlItemGemato)

        Dim vlItemEks As New Infragistics.Win.ValueListItem

        With vlItemEks
            .DataValue = KatastasiRandevou.Eksipiretithike
            .Appearance.ForeColor = Color.Orange
            .DisplayText = rm.GetString("RPT_NO_ARRIVE")
        End With

        cboKatastRandev.Items.Add(vlItemEks)


        ' Selects the first item, all appointments, as the default filter.
        cboKatastRandev.SelectedIndex = 0

        cboKatastRandev.EndUpdate()
    End Sub

    Private Sub cboKatastRandev_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKatastRandev.SelectionChanged
        ' Gives the combo text the chosen item's colour and then reruns the report. During Init
        ' this reaches LoadReport while AllowLoadReport is still False.
        If CInt(cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.Olos Then
            cboKatastRandev.ForeColor = Color.Blue
        End If
        If CInt(cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.Gemato Then
            cboKatastRandev.ForeColor = Color.Red
        End If
        If CInt(cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.SinditheikeSeEksel Then
            cboKatastRandev.ForeColor = Color.Green
        End If
        If CInt(cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.Eksipiretithike Then
            cboKatastRandev.ForeColor = Color.Orange
        End If

        cmdReportClick()
    End Sub

    Private Function ValidateFields() As GenLib.modEnums.Validation
        ' Parses the pickers' text with the current culture. It is skipped when the whole history
        ' is chosen, since the disabled pickers play no part then.
        If Not optPliri.Checked AndAlso CDate(dateEws.Text) < CDate(dateApo.Text) Then
            MsgBox(rm.GetString("END_BIG_EQUAL_THAN_START_DATE"), MsgBoxStyle.Exclamation, PubAppName)
            Return GenLib.modEnums.Validation.Failed
        End If

        Return GenLib.modEnums.Validation.OK
    End Function

    ''' <summary>
    ''' Handles the Refresh button.
    ''' </summary>
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            cmdReportClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub cmdReportClick()
        Try
            ' The Finally block puts the cursor back even when validation or loading throws.
            Cursor.Current = Cursors.WaitCursor

            If ValidateFields() = GenLib.modEnums.Validation.OK Then
                LoadReport()
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Enables the date pickers only when whole history is not chosen.
    ''' </summary>
    Private Sub VisibleControls()
        If optPliri.Checked Then
            dateApo.Enabled = False
            dateEws.Enabled = False
        Else
            dateApo.Enabled = True
            dateEws.Enabled = True
        End If

    End Sub

   

    Private Sub frmReportListAsthenwnRandevouX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Hides the preview's main menu; the toolbar stays.
        Me.PrintBarManager.MainMenu.Visible = False
        PubObjFrm.LoadFormPosition(Me)
        ' Setting Checked here fires opt_CheckedChanged, so the pickers get the right enabled
        ' state and the settings are written back unchanged.
        LoadOptionsButtons()
    End Sub

    Private Sub LoadOptionsButtons()
        optPliri.Checked = My.Settings.frmReportListAsthenwnRandevouXPliri
        optPeriod.Checked = My.Settings.frmReportListAsthenwnRandevouPeriod
    End Sub

    ''' <summary>
    ''' One handler for both option buttons. It runs for the button being cleared and for the one
    ''' being checked, and each time stores both states.
    ''' </summary>
    Private Sub opt_CheckedChanged(sender As Object, e As EventArgs) Handles optPliri.CheckedChanged, optPeriod.CheckedChanged
        VisibleControls()
        My.Settings.frmReportListAsthenwnRandevouXPliri = optPliri.Checked
        My.Settings.frmReportListAsthenwnRandevouPeriod = optPeriod.Checked
    End Sub

    Private Sub frmReportListAsthenwnRandevouX_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ' Saves the window position for the next opening.
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Sub Report_DetailBeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Report.DetailBeforePrint

        ' Skips rows whose state is missing or not numeric. Those rows keep whatever colour the
        ' cells received last.
        If Not IsNumeric(Report.GetCurrentColumnValue("Katastasi")) Then Exit Sub

        Dim MyColor As System.Drawing.Color
        ' Only three states have a colour here. Any other value leaves MyColor at its default,
        ' Color.Empty.
        If CInt(Report.GetCurrentColumnValue("Katastasi")) = modEnums.KatastasiRandevou.Eksipiretithike Then
            MyColor = Color.Orange
        ElseIf CInt(Report.GetCurrentColumnValue("Katastasi")) = modEnums.KatastasiRandevou.Gemato Then
            MyColor = Color.Red
        ElseIf CInt(Report.GetCurrentColumnValue("Katastasi")) = modEnums.KatastasiRandevou.SinditheikeSeEksel Then
            MyColor = Color.Green
        End If

        ' The same colour goes to all four cells, so each row reads in a single colour.
        Report.XrTableCellDate.ForeColor = MyColor
        Report.XrTableCellOnoma.ForeColor = MyColor
        Report.XrTableCellSimeioseis.ForeColor = MyColor
        Report.XrTableCellPhone.ForeColor = MyColor

    End Sub
End Class
