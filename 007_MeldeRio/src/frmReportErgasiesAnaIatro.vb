' Builds and previews a DevExpress report whose dataset is refilled for a chosen date period, or
' the widest date range, and for a selected provider and confirming provider. Init must be called
' once. It binds the preview control to the report, fills the date defaults and provider combos,
' sets initDone, and then builds the report. After that, every change of dates, combos or period
' option, and the Refresh button, goes through LoadReport. LoadReport refills the dataset through
' the cReportErgasiesAnaIatro object and regenerates the document. The period option and the form
' position persist in user settings.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports MainWrk.modEnums
Imports MainWrk
Imports GenLib

Public Class frmReportErgasiesAnaIatro

    ''' <summary>
    ''' The report instance is shared by the preview control and every load. Its dataset is cleared
    ''' and refilled on each rebuild.
    ''' </summary>
    Private WithEvents Report As New ReportErgasiesAnaIatro
    Dim objData As New cReportErgasiesAnaIatro(modPublicVariables.PubObjDB)
    ''' <summary>
    ''' Stays False until Init has filled the controls. LoadReport checks it, so value-changed
    ''' events raised while dates and combos are being set do not load data early.
    ''' </summary>
    Private Property initDone As Boolean = False

    Public Sub Init()
        PrintControl.PrintingSystem = Report.PrintingSystem
        Report.XrLabelPlithosErgasiwn.Text = ""

        ' Setting dates and combo selections here raises EditValueChanged, which calls LoadReport.
        ' Those calls return at once because initDone is still False, so the report is built only
        ' once, at the end of Init.
        LoadReportPeriodDefaults()
        LoadProvidersCombos()

        SetToolbarControlsState()
        SetControlsVisibility()

        initDone = True
        LoadReport()
    End Sub

    Private Sub SetControlsVisibility()
        ' Only users with write permission on EpikirwsiErgasiwn see the confirmation filter. For
        ' everyone else, LoadReport also blanks that column's header.
        lblConfirmedBy.Visible = HasPermission(PubActiveUserRole.EpikirwsiErgasiwn, Permission.Write)
        cboConfirmationProviders.Visible = HasPermission(PubActiveUserRole.EpikirwsiErgasiwn, Permission.Write)
    End Sub

    Private Sub SetToolbarControlsState()
        ' The dates are editable only in period mode, because full mode passes the widest range
        ' instead of the picker values.
        dtFrom.Enabled = rdPeriod.Checked
        dtUntil.Enabled = rdPeriod.Checked
        lblEws.Enabled = rdPeriod.Checked
    End Sub

    Private Sub LoadReportPeriodDefaults()
        ' From is the first day of the previous month and Until is the last day of the current
        ' month. For example, in a 30-day month DaysInMonth returns 30, so Until is day 30.
        dtFrom.DateTime = New DateTime(Now.Year, Now.Month, 1).AddMonths(-1)
        dtUntil.DateTime = New DateTime(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))
    End Sub

    Private Sub LoadProvidersCombos()
        Dim obj As cGeneralObject

        Dim provierSel As New cProvider
        provierSel.ID = -1
        provierSel.Name = rm.GetString("WITHOUT_SELECTION")
        obj = New cGeneralObject(CStr(provierSel.ID), provierSel.Name)
        ' Items.Add returns the new index, so both combos start on this "without selection" entry
        ' with ID -1. The same object is added to both combos.
        cboProviders.SelectedIndex = cboProviders.Properties.Items.Add(obj)
        cboConfirmationProviders.SelectedIndex = cboConfirmationProviders.Properties.Items.Add(obj)

        For Each pr As cProvider In objData.GetAllProviders(cProvider.ProviderStatus.Active)
            obj = New cGeneralObject(pr.ID.ToString(), pr.GetFullName())

            cboProviders.Properties.Items.Add(obj)
            ' Every active provider goes into the provider combo, but only those with Role 2 are
            ' added to the confirmation combo.
            If pr.Role = 2 Then
                cboConfirmationProviders.Properties.Items.Add(obj)
            End If
        Next

        ' Non-administrators are locked to their own provider, which is matched by its ID string.
        If PubActiveUserRole.IsAdministrator = False Then
            SelectItemInCombo(PubActiveProvider.ID.ToString(), cboProviders)
            cboProviders.Enabled = False
        End If
    End Sub

    Public Sub LoadReport()
        Try
            ' The cursor is set before the initDone check. Finally still restores it when the
            ' method exits early.
            Cursor.Current = Cursors.WaitCursor
            If initDone = False Then Exit Sub

            LoadReportData()

            ' The count is formatted with N0, so 1234 shows as "1,234" in a culture that groups
            ' with commas.
            Report.XrLabelPlithosErgasiwn.Text = String.Format(rm.GetString("PROCEDURES_COUNT"), Report.ReportErgasiesAnaIatroDataset1.ErgasiesAnaIatroDataTable.Count.ToString("N0"))

            With Report
                PrintControl.Zoom = 1.0F
                ' Hides a fixed set of preview commands, given by their numeric enum values, on
                ' every load.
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
                .lblDate.Text = Now.Date.ToLongDateString()
                .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")

                If HasNoPermission(PubActiveUserRole.EpikirwsiErgasiwn, Permission.Write) Then
                    .XrTableCellHeaderConfProviderFullName.Text = ""
                End If
            End With
            PrintBarManager.AllowCustomization = False
            PrintBarManager.AllowMoveBarOnToolbar = False
            PrintBarManager.AllowQuickCustomization = False

            ' Regenerates the pages from the refilled dataset. Any exception in the load is shown
            ' through PubObjErr.ShowBadError.
            Report.CreateDocument(True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub LoadReportData()
        ' Clearing before the fill keeps rows from the previous filter from piling up.
        Report.ReportErgasiesAnaIatroDataset1.Clear()
        ' Full mode passes Date.MinValue and Date.MaxValue. The provider IDs come from the
        ' selected cGeneralObject items, which is -1 for the sentinel entry.
        objData.FillErgasiesAnaIatroDataset(Report.ReportErgasiesAnaIatroDataset1,
                                            If(rdPliri.Checked = True, Date.MinValue, dtFrom.DateTime),
                                            If(rdPliri.Checked = True, Date.MaxValue, dtUntil.DateTime),
                                            CType(cboProviders.EditValue, cGeneralObject).Id,
                                            CType(cboConfirmationProviders.EditValue, cGeneralObject).Id)
    End Sub


    Private Sub frmReportErgasiesAnaIatro_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        PrintBarManager.MainMenu.Visible = False
        PubObjFrm.LoadFormPosition(Me)
        ' Setting rdPeriod here raises its CheckedChanged handler, which saves the settings and
        ' calls LoadReport. That call returns early if Init has not run yet.
        LoadOptionsButtons()
    End Sub

    Private Sub LoadOptionsButtons()
        rdPliri.Checked = My.Settings.frmReportErgasiesAnaIatro_rdPliri
        rdPeriod.Checked = My.Settings.frmReportErgasiesAnaIatro_rdPeriodos
    End Sub

    Private Sub frmReportErgasiesAnaIatroClosed(sender As Object, e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadReport()
    End Sub

    Private Sub rdPeriod_CheckedChanged(sender As Object, e As EventArgs) Handles rdPeriod.CheckedChanged
        ' Both flags are saved so that the next open restores the same mode.
        My.Settings.frmReportErgasiesAnaIatro_rdPliri = rdPliri.Checked
        My.Settings.frmReportErgasiesAnaIatro_rdPeriodos = rdPeriod.Checked
        PubObjFrm.SaveSettings()

        SetToolbarControlsState()
        LoadReport()
    End Sub

    ''' <summary>
    ''' A single handler covers all four filter controls, so any change rebuilds the report
    ''' immediately.
    ''' </summary>
    Private Sub dtFromUntil_EditValueChanged(sender As Object, e As EventArgs) Handles dtFrom.EditValueChanged, dtUntil.EditValueChanged, cboProviders.EditValueChanged, cboConfirmationProviders.EditValueChanged
        LoadReport()
    End Sub
End Class
