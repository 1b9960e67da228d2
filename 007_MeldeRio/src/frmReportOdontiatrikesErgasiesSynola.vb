' Drives a preview form for a report of treatment totals by treatment category. The user picks a
' category and either the whole history or a date range, and the form fills the report's dataset
' through cReportOdontiatrikesErgasiesSynola and renders it in PrintControl. Init must run first:
' it binds the preview to the report's printing system and fills the category combo. Reports are
' built from the report button or from a category change, both through cmdReportClick, which
' validates and then calls LoadReport. The whole-history or period choice is kept in My.Settings
' and restored on load.
Imports GenLib.modEnums
Imports MainWrk
Imports MainWrk.cReportOdontiatrikesErgasiesSynola
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Text
Imports DevExpress.XtraPrinting.Preview

Public Class frmReportOdontiatrikesErgasiesSynola

    ''' <summary>
    ''' The same report instance is reused on every run: its dataset is refilled in place and its
    ''' header text boxes are rewritten before each CreateDocument.
    ''' </summary>
    Private WithEvents Report As New ReportOdontiatrikesErgasiesSynola
    ''' <summary>
    ''' Built on the shared PubObjDB connection; it fills the report dataset handed to it rather
    ''' than returning one.
    ''' </summary>
    Private objData As New cReportOdontiatrikesErgasiesSynola(PubObjDB)

    Public Sub Init()

        System.Windows.Forms.Application.DoEvents()

        ' Binding the preview to the report's printing system is what makes every later
        ' CreateDocument appear in PrintControl.
        PrintControl.PrintingSystem = Report.PrintingSystem
        LoadKatigoriesStoCombo()

    End Sub

    Public Sub LoadReport()

        ' LoadReport validates again on its own, so a direct call still refuses an end date
        ' earlier than the start date.
        If ValidateFields() = Validation.OK Then
            If optPliri.Checked Then
                Report.txtPeriodos.Text = rm.GetString("CATEGORY") & " : " & cboKatigoria.SelectedItem.ToString
                ' For the whole history the bounds are Date.MinValue and Date.MaxValue, so no date
                ' excludes a row, and the header shows only the category.
                objData.GetOdontiatrikesErgasiesSynola(CShort(cboKatigoria.SelectedItem.DataValue), Date.MinValue, Date.MaxValue, Report.ReportOdontiatrikesErgasiesSynolaDataset1)
            Else
                ' Builds a header such as "<from> <start date> <until> <end date>, <category> :
                ' <name>" from resource strings and the long date format.
                Me.Report.txtPeriodos.Text = rm.GetString("RPT_PERIOD_FROM") & " " & Me.dateApo.Value.ToLongDateString _
                                            & " " & rm.GetString("RPT_PERIOD_UNTIL") & " " & Me.dateEws.Value.ToLongDateString & ", " _
                                            & rm.GetString("CATEGORY") & " : " & Me.cboKatigoria.SelectedItem.ToString
                objData.GetOdontiatrikesErgasiesSynola(CShort(cboKatigoria.SelectedItem.DataValue), dateApo.Value, dateEws.Value, Report.ReportOdontiatrikesErgasiesSynolaDataset1)
                ' In period mode the header text takes the colour given to the chosen category in
                ' LoadKatigoriesStoCombo.
                Report.txtPeriodos.ForeColor = cboKatigoria.SelectedItem.Appearance.ForeColor
            End If

            With Report
                PrintControl.Zoom = 1

                ' Each call casts a raw integer to PrintingSystemCommand and hides that command,
                ' twelve in all.
                .PrintingSystem.SetCommandVisibility(CType(42, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(28, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(39, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(43, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(40, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(46, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(41, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(44, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(58, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(24, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(62, PrintingSystemCommand), CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(CType(63, PrintingSystemCommand), CommandVisibility.None)

                .PrintingSystem.ShowMarginsWarning = False

                ' The date label shows today's date, not the reported period.
                .lblDate.Text = Now.Date.ToLongDateString
                .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")
            End With

            'Supress Some builtin commands for the bar manager
            With PrintBarManager
                .AllowCustomization = False
                .AllowMoveBarOnToolbar = False
                .AllowQuickCustomization = False
            End With

            ' Passing True builds the pages in the background, so the preview fills in as pages
            ' are produced.
            Report.CreateDocument(True)
        End If

    End Sub

    Private Sub frmReportOdontiatrikesErgasiesSynola_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PrintBarManager.MainMenu.Visible = False

        PubObjFrm.LoadFormPosition(Me)
        LoadOptionsButtons()
    End Sub

    Private Sub LoadOptionsButtons()
        ' Setting Checked raises opt_CheckedChanged, which enables or disables the date pickers
        ' and writes these same values back to settings.
        optPliri.Checked = My.Settings.frmReportfrmReportOdontiatrikesErgasiesSynolaPliri
        optPeriod.Checked = My.Settings.frmReportfrmReportOdontiatrikesErgasiesSynolaPeriod
    End Sub

    Private Sub frmReportOdontiatrikesErgasiesSynola_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Function ValidateFields() As Validation

        ' Equal dates pass. The range is not checked when the dates are disabled for the whole
        ' history, since they play no part then.
        If Not optPliri.Checked AndAlso CDate(dateEws.Text) < CDate(dateApo.Text) Then
            ' Returning GenError stops both cmdReportClick and LoadReport from building the
            ' report.
            MsgBox(rm.GetString("END_BIG_EQUAL_THAN_START_DATE"), MsgBoxStyle.Exclamation, PubAppName)
            Return Validation.GenError
        Else
            Return Validation.OK
        End If

    End Function

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Try
            cmdReportClick()
        Catch ex As Exception
            ' Outer guard for anything thrown outside the inner Try of cmdReportClick.
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub cmdReportClick()
        Try
            ' The Finally below restores the cursor even when validation fails or loading throws.
            Cursor.Current = Cursors.WaitCursor

            If ValidateFields() = Validation.OK Then
                LoadReport()
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub VisibleControls()

        ' The date pickers matter only in period mode, so they are disabled for the whole history.
        If optPliri.Checked Then
            dateApo.Enabled = False
            dateEws.Enabled = False
        Else
            dateApo.Enabled = True
            dateEws.Enabled = True
        End If

    End Sub

    Private Sub opt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPeriod.CheckedChanged, optPliri.CheckedChanged
        VisibleControls()
        ' Both flags are saved because the handler runs for each radio button; one switch fires it
        ' twice, and the second call stores the final state.
        My.Settings.frmReportfrmReportOdontiatrikesErgasiesSynolaPliri = optPliri.Checked
        My.Settings.frmReportfrmReportOdontiatrikesErgasiesSynolaPeriod = optPeriod.Checked
        PubObjFrm.SaveSettings()
    End Sub

    Private Sub LoadKatigoriesStoCombo()

        'Αποφυγή προβληματικής ταυτόχρονης απεικόνισης για μεγάλους όγκους δεδομένων
        cboKatigoria.BeginUpdate()

        'Θεραπείες που εκκρεμούν
        Dim li1 As New Infragistics.Win.ValueListItem
        With li1
            ' DataValue holds the TreatmentCategory that LoadReport converts to Short for the
            ' query, and the colour here is the one the report header and the combo text reuse.
            .DataValue = TreatmentCategory.NotFinished
            .Appearance.ForeColor = Color.Blue
            .DisplayText = rm.GetString("EXISTING_TREATMENT")
        End With
        cboKatigoria.Items.Add(li1)

        'Σχέδια Θεραπείας
        Dim li2 As New Infragistics.Win.ValueListItem
        With li2
            .DataValue = TreatmentCategory.TreatmentPlan
            .Appearance.ForeColor = Color.Red
            .DisplayText = rm.GetString("TREATMENT_PLAN")
        End With
        cboKatigoria.Items.Add(li2)

        Dim li3 As New Infragistics.Win.ValueListItem
        With li3
            .DataValue = TreatmentCategory.VisitingDoctorTreatment
            .Appearance.ForeColor = Color.Green
            .DisplayText = rm.GetString("OTHER_DOCTOR_TREATMENT")
        End With
        cboKatigoria.Items.Add(li3)

        Dim li33 As New Infragistics.Win.ValueListItem
        With li33
            .DataValue = TreatmentCategory.YpolipaKaiExofliSiresFinished
            .Appearance.ForeColor = Color.Brown
            .DisplayText = rm.GetString("YPARXOUSA_KAI_SXEDIO")
        End With
        cboKatigoria.Items.Add(li33)


        'Ολες
        Dim li4 As New Infragistics.Win.ValueListItem
        With li4
            .DataValue = TreatmentCategory.All
            .Appearance.ForeColor = Color.Gray
            .DisplayText = rm.GetString("ALL_TREATMENTS")
        End With
        cboKatigoria.Items.Add(li4)

        ' The first item, pending treatments, is the default selection.
        cboKatigoria.SelectedIndex = 0
        cboKatigoria.EndUpdate()

    End Sub

    Private Sub cboKatigoria_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKatigoria.SelectionChanged

        ' Each category sets the combo text to the same colour its list item uses, so the closed
        ' combo matches the open list.
        If CInt(cboKatigoria.SelectedItem.DataValue) = TreatmentCategory.All Then
            cboKatigoria.ForeColor = Color.Gray
        End If

        If CInt(cboKatigoria.SelectedItem.DataValue) = TreatmentCategory.NotFinished Then
            cboKatigoria.ForeColor = Color.Blue
        End If

        If CInt(cboKatigoria.SelectedItem.DataValue) = TreatmentCategory.TreatmentPlan Then
            cboKatigoria.ForeColor = Color.Red
        End If

        If CInt(cboKatigoria.SelectedItem.DataValue) = TreatmentCategory.VisitingDoctorTreatment Then
            cboKatigoria.ForeColor = Color.Green
        End If

        If CInt(cboKatigoria.SelectedItem.DataValue) = TreatmentCategory.YpolipaKaiExofliSiresFinished Then
            cboKatigoria.ForeColor = Color.Brown
        End If

        ' Changing the category rebuilds the report at once, with the same validation and cursor
        ' handling as the button.
        cmdReportClick()

    End Sub


End Class
