' Shows a DevExpress report listing the records that objData loads for a chosen date range and a
' chosen KatastasiRandevou value, with totals and colors that depend on that value. Init must run
' before any report appears: it fills the combo, lifts the AllowLoadReport guard, binds the form's
' PrintControl to the report's PrintingSystem and builds the first document. Later rebuilds go
' through cmdReportClick, which the button or a combo selection change triggers; it validates the
' dates and calls LoadReport. The two option buttons choose between the whole history and the
' picker period, and their state is saved to My.Settings and restored on Load.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Preview
Imports Infragistics.Win.UltraWinEditors
Imports MainWrk.modEnums
Imports GenLib.modEnums
Public Class frmReportListAsthenwnRandevouGroupX
    ''' <summary>
    ''' WithEvents lets Report_DetailBeforePrint handle the detail band's printing. The same report
    ''' instance is reused for every load.
    ''' </summary>
    Private WithEvents Report As New ReportAstheneisRandevouGroup
    Private objData As New MainWrk.cReportAstheneisRandevou(PubObjDB)
    ''' <summary>
    ''' Stays False until Init has filled the combo, so LoadReport returns at once if it is reached
    ''' earlier, for example from a combo selection change.
    ''' </summary>
    Private AllowLoadReport As Boolean = False

    Public Sub Init()
        System.Windows.Forms.Application.DoEvents()
        LoadKatastaseisRandevouStoCombo()
        AllowLoadReport = True
        ' The preview shows whatever the report's PrintingSystem produces, so this binding must
        ' come before LoadReport's CreateDocument.
        MyBase.PrintControl.PrintingSystem = Report.PrintingSystem
        LoadReport()
    End Sub

    Public Sub LoadReport()
        Dim ColorRecalls As Color
        If AllowLoadReport = False Then Exit Sub
        If ValidateFields() = Validation.Invalid Then Exit Sub
        ' The dataset is reused across loads, and clearing it keeps rows from an earlier load out
        ' of the new document.
        Report.ReportAstheneisRandevouDataset1.Clear()

        If optPliri.Checked = True Then
            ' All dates is sent as the widest possible range. The pickers are ignored here, and
            ' ValidateFields skips them.
            objData.GetAsthenisRandevou(Date.MinValue, Date.MaxValue, cboKatastRandev.Value, Report.ReportAstheneisRandevouDataset1, "-1")
        Else
            objData.GetAsthenisRandevou(dateApo.Value, dateEws.Value, cboKatastRandev.Value, Report.ReportAstheneisRandevouDataset1, "-1")
        End If

        If optPeriod.Checked = True Then
            Report.txtPeriodos.Text = rm.GetString("RPT_PERIOD_FROM") & dateApo.Value.ToLongDateString & rm.GetString("RPT_PERIOD_UNTIL") & _
                        dateEws.Value.ToLongDateString & rm.GetString("RPT_APOINTMENT") & cboKatastRandev.SelectedItem.ToString
            If CInt(cboKatastRandev.Value) = KatastasiRandevou.DenProsilthan Then
                ColorRecalls = Color.Orange
            ElseIf CInt(cboKatastRandev.Value) = KatastasiRandevou.Ekkremei Then
                ColorRecalls = Color.Red
            ElseIf CInt(cboKatastRandev.Value) = KatastasiRandevou.Pragmatopoiithike Then
                ColorRecalls = Color.Green
            ElseIf CInt(cboKatastRandev.Value) = KatastasiRandevou.Olos Then
                ColorRecalls = Color.Blue
            End If
            ' If the value matches none of the four branches, ColorRecalls keeps its default,
            ' Color.Empty.
            Report.txtPeriodos.ForeColor = ColorRecalls
        Else
            Report.txtPeriodos.Text = ""
        End If

        With Report
            ' A zoom of 1 means 100 percent, so each reload resets any zoom the user set.
            MyBase.PrintControl.Zoom = 1
            ' These calls hide the preview commands for opening, saving, exporting, sending, page
            ' setup, watermark, background and customizing. Print is not in this list and stays
            ' available.
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Open, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Save, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Background, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.PageSetup, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.FillBackground, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Watermark, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.EditPageHF, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportFile, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendFile, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Customize, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Magnifier, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.StopPageBuilding, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.ShowMarginsWarning = False
            .lblDate.Text = Now.Date.ToLongDateString
            .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")
        End With
        With PrintBarManager
            .AllowCustomization = False
            .AllowMoveBarOnToolbar = False
            .AllowQuickCustomization = False
        End With 'MyBase.PrintBarManager

        ' The totals are read from objData after the fetch above, so they describe the same range
        ' and filter as the rows.
        Report.txtTotalAstheneis.Text = objData.TotalAstheneis.ToString
        Report.txtTotalRandevou.Text = objData.SumTotalRandevou().ToString
        Report.txtTotalPragm.Text = objData.TotalPragmatopoiithikan.ToString
        Report.txtTotalEkk.Text = objData.TotalEkkremoun.ToString
        Report.txtTotalDen.Text = objData.TotalDenProsilthan.ToString

        ' Passing True builds the pages in the background, so the preview can show the first pages
        ' while the rest are still being made.
        Report.CreateDocument(True)
    End Sub

    Private Sub LoadKatastaseisRandevouStoCombo()

        ' BeginUpdate and EndUpdate enclose the four additions. Each item carries a
        ' KatastasiRandevou value and the same color that the class uses for that value elsewhere.
        cboKatastRandev.BeginUpdate()
        Dim itemAkirwto As New Infragistics.Win.ValueListItem
        itemAkirwto.DataValue = CInt(KatastasiRandevou.Olos)
        itemAkirwto.Appearance.ForeColor = Color.Blue
        itemAkirwto.DisplayText = "Όλα τα Ραντεβού"
        cboKatastRandev.Items.Add(itemAkirwto)
        Dim itemPragm As New Infragistics.Win.ValueListItem
        itemPragm.DataValue = KatastasiRandevou.Pragmatopoiithike
        itemPragm.Appearance.ForeColor = Color.Green
        itemPragm.DisplayText = "Πραγματοποιήθηκαν"
        cboKatastRandev.Items.Add(itemPragm)

        Dim itemEkk As New Infragistics.Win.ValueListItem
        itemEkk.DataValue = KatastasiRandevou.Ekkremei
        itemEkk.Appearance.ForeColor = Color.Red
        itemEkk.DisplayText = "Εκκρεμούν"
        cboKatastRandev.Items.Add(itemEkk)

        Dim itemDen As New Infragistics.Win.ValueListItem
        itemDen.DataValue = KatastasiRandevou.DenProsilthan
        itemDen.Appearance.ForeColor = Color.Orange
        itemDen.DisplayText = "Δεν προσήλθαν"
        cboKatastRandev.Items.Add(itemDen)

        ' Index 0 is the Olos item, so the form starts with every status selected.
        cboKatastRandev.SelectedIndex = 0
        cboKatastRandev.EndUpdate()
    End Sub

    Private Sub cboKatastRandev_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKatastRandev.SelectionChanged
        ' Colors the editor's own text to match the selected item, then rebuilds the report so
        ' that a new choice takes effect at once.
        If CInt(cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.Olos Then cboKatastRandev.ForeColor = Color.Blue
        If CInt(cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.Ekkremei Then cboKatastRandev.ForeColor = Color.Red
        If CInt(cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.Pragmatopoiithike Then cboKatastRandev.ForeColor = Color.Green
        If CInt(cboKatastRandev.SelectedItem.DataValue) = KatastasiRandevou.DenProsilthan Then cboKatastRandev.ForeColor = Color.Orange
        cmdReportClick()
    End Sub

    Private Function ValidateFields() As Validation
        ' The Short-format text holds no time, so only the day parts are compared. For example,
        ' the same day at 10:00 and at 09:00 counts as equal and passes. It is skipped for the
        ' whole history, where the pickers are disabled and unused.
        If Not optPliri.Checked AndAlso CDate(dateEws.Text) < CDate(dateApo.Text) Then
            ' Callers stop on Invalid, so the previous document stays in the preview.
            MsgBox(rm.GetString("END_BIG_EQUAL_THAN_START_DATE"), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, PubAppName)
            Return Validation.Invalid
        End If
        Return Validation.Valid
    End Function

    ''' <summary>
    ''' Entry point for the button. An exception is shown through PubObjErr instead of leaving the
    ''' event handler.
    ''' </summary>
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Try
            cmdReportClick()
        Catch ex As Exception : PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub cmdReportClick()
        Try
            ' The Finally block also runs on the early Exit Sub, so the default cursor comes back
            ' even when validation fails.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If ValidateFields() = Validation.Invalid Then Exit Sub
            LoadReport()
        Catch ex As Exception : PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub VisibleControls()
        ' The pickers are disabled for the whole history because LoadReport and ValidateFields
        ' ignore them in that case.
        If optPliri.Checked = True Then
            dateApo.Enabled = False
            dateEws.Enabled = False
        Else
            dateApo.Enabled = True
            dateEws.Enabled = True
        End If
    End Sub

    Private Sub frmReportListAsthenwnRandevouGroupX_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PrintBarManager.MainMenu.Visible = False
        PubObjFrm.LoadFormPosition(Me)
        ' Setting the option buttons raises opt_CheckedChanged, which applies the picker state and
        ' writes the same values back to the settings.
        LoadOptionsButtons()

    End Sub
    Private Sub LoadOptionsButtons()
        optPliri.Checked = My.Settings.frmReportListAsthenwnRandevouGroupXPliri
        optPeriod.Checked = My.Settings.frmReportListAsthenwnRandevouGroupXPeriod
    End Sub

    ''' <summary>
    ''' Shared by both option buttons. It does not call LoadReport, so the preview keeps its old
    ''' contents until the button is pressed or the combo selection changes.
    ''' </summary>
    Private Sub opt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPeriod.CheckedChanged, optPliri.CheckedChanged
        Me.VisibleControls()
        My.Settings.frmReportListAsthenwnRandevouGroupXPliri = optPliri.Checked
        My.Settings.frmReportListAsthenwnRandevouGroupXPeriod = optPeriod.Checked
        ' Saving on every change keeps the choice for the next time the form opens, when
        ' LoadOptionsButtons restores it.
        PubObjFrm.SaveSettings()
    End Sub

    Private Sub frmReportListAsthenwnRandevouGroupX_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Sub Report_DetailBeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Report.DetailBeforePrint
        ' Runs for each detail row. A non-numeric Katastasi, such as a null column, leaves the
        ' colors of the five fields as they were.
        If IsNumeric(Report.GetCurrentColumnValue("Katastasi")) = False Then Exit Sub
        Dim ColorRecalls As Color
        ' For example, a row whose Katastasi equals Ekkremei turns its five text fields red. Olos
        ' has no branch here, so such a value leaves ColorRecalls at Color.Empty.
        If CInt(Report.GetCurrentColumnValue("Katastasi")) = MainWrk.modEnums.KatastasiRandevou.DenProsilthan Then
            ColorRecalls = Color.Orange
        ElseIf CInt(Report.GetCurrentColumnValue("Katastasi")) = MainWrk.modEnums.KatastasiRandevou.Ekkremei Then
            ColorRecalls = Color.Red
        ElseIf CInt(Report.GetCurrentColumnValue("Katastasi")) = MainWrk.modEnums.KatastasiRandevou.Pragmatopoiithike Then
            ColorRecalls = Color.Green
        End If
        Report.txtEnarksi.ForeColor = ColorRecalls
        Report.txtSimeioseis.ForeColor = ColorRecalls
        Report.txtLiksi.ForeColor = ColorRecalls
        Report.txtOnoma.ForeColor = ColorRecalls
        Report.txtEponymo.ForeColor = ColorRecalls
    End Sub

End Class
