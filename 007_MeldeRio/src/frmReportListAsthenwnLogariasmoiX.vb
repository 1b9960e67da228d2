' Shows a print preview of a report whose dataset is filled either for the whole history or for a
' date range picked on the form, narrowed by a two-entry filter combo. Init must run first: it
' ties the preview control to the report's printing system, fills the combo and restores its saved
' index, then builds the report. Later rebuilds come from the refresh button or a combo change,
' both going through cmdReportClick. The option states and the combo index are saved to settings,
' and DataLoaded keeps the combo's startup selection from causing a save or a rebuild.
Imports GenLib.modEnums

Public Class frmReportListAsthenwnLogariasmoiX : Inherits DevExpress.XtraPrinting.Preview.PrintPreviewFormEx

    Private WithEvents Report As New ReportListAsthenwnLogariasmoi
    Private objData As New MainWrk.cReportAstheneisXrewseisPlirwmes(PubObjDB)
    ''' <summary>
    ''' Stays False until the first successful LoadReport, so combo changes raised before then
    ''' return early without saving or reloading.
    ''' </summary>
    Private Property DataLoaded As Boolean

    Public Sub Init()

        ' Processes pending window messages before the data load begins.
        Application.DoEvents()
        ' Must come before LoadReport so that the document created there appears in this preview.
        Me.PrintControl.PrintingSystem = Me.Report.PrintingSystem
        LoadFilterCombo()
        LoadReport()

    End Sub

    Private Sub LoadFilterCombo()

        Me.cboFilter.Properties.BeginUpdate()

        Dim obj As GenLib.cGeneralObject

        ' Each item's Id string is converted to the filter enum in LoadReport; this Id 1 entry is
        ' added first, so the default index 0 selects it.
        obj = New GenLib.cGeneralObject(CStr(1), rm.GetString("ONLY_PATIENTS_WHO_OWE"))
        Me.cboFilter.Properties.Items.Add(obj)

        obj = New GenLib.cGeneralObject(CStr(0), rm.GetString("ALL_ACCOUNTS"))
        Me.cboFilter.Properties.Items.Add(obj)

        With PubObjNINI.Configs("Settings")
            ' Restores the last saved index, default 0; any SelectedIndexChanged raised here
            ' returns early because DataLoaded is still False.
            Me.cboFilter.SelectedIndex = .GetInt("frmReportListAsthenwnLogariasmoi_cboFilter", 0)
        End With

        Me.cboFilter.Properties.EndUpdate()

    End Sub

    Public Sub LoadReport()

        ' When validation fails nothing is filled or rebuilt, and the previous document and
        ' DataLoaded stay as they were.
        If ValidateFields() = GenLib.modEnums.Validation.Success Then

            If Me.optPliri.Checked Then
                ' For the whole history the widest DateTime range is passed, so no date bound
                ' applies. The combo needs a selected item: with none, DirectCast gives Nothing
                ' and reading Id throws.
                objData.FillAsthenisXrewseisPlirwmesDataset(0, DateTime.MinValue, DateTime.MaxValue, Me.Report.ReportAstheneisXrewseisPlirwmesDataset1, CType(CInt(DirectCast(Me.cboFilter.SelectedItem, GenLib.cGeneralObject).Id), MainWrk.modEnums.LogariasmoiFilter))
            Else
                ' The pickers' full values are passed, time of day included, while ValidateFields
                ' compares dates only.
                objData.FillAsthenisXrewseisPlirwmesDataset(0, Me.dateApo.Value, Me.dateEws.Value, Me.Report.ReportAstheneisXrewseisPlirwmesDataset1, CType(CInt(DirectCast(Me.cboFilter.SelectedItem, GenLib.cGeneralObject).Id), MainWrk.modEnums.LogariasmoiFilter))
            End If

            Me.DataLoaded = True

            With Me.Report
                Me.PrintControl.Zoom = 1
                ' Hides a fixed set of preview commands by numeric value; they are set to None
                ' again on every load.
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
                .PrintingSystem.ShowMarginsWarning = False
                ' Shows today's date at each load, not the chosen range.
                .lblDate.Text = Now.Date.ToLongDateString
                .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")
            End With

            With Me.PrintBarManager
                .AllowCustomization = False
                .AllowMoveBarOnToolbar = False
                .AllowQuickCustomization = False
            End With

            ' Builds the document from the freshly filled dataset; the preview shows it because it
            ' shares this printing system.
            Me.Report.CreateDocument(True)
        End If

    End Sub

    Private Sub frmListAsthenwnLogariasmoiX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The preview's main menu is hidden on every load.
        DirectCast(Me.PrintBarManager, DevExpress.XtraBars.BarManager).MainMenu.Visible = False
        PubObjFrm.LoadFormPosition(Me)
        LoadOptionsButtons()

    End Sub

    Private Sub LoadOptionsButtons()

        ' Restores the last chosen option, then enables or disables the date pickers to match it.
        Me.optPliri.Checked = My.Settings.frmReportListAsthenwnLogariasmoiXPliri
        Me.optPeriod.Checked = My.Settings.frmReportListAsthenwnLogariasmoiXPeriod
        VisibleControls()

    End Sub

    Private Sub frmListAsthenwnLogariasmoiX_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        PubObjFrm.SaveFormPosition(Me)

    End Sub

    Private Function ValidateFields() As GenLib.modEnums.Validation

        ' This compares the pickers' dates, so the time of day is dropped. For example,
        ' start 5/3 10:00 and end 5/3 09:00 show the same date and pass. It is skipped when the
        ' whole history is chosen, since the disabled pickers play no part then.
        If Not Me.optPliri.Checked AndAlso Me.dateEws.Value.Date < Me.dateApo.Value.Date Then
            MsgBox(rm.GetString("END_BIG_EQUAL_THAN_START_DATE"), MsgBoxStyle.Exclamation, PubAppName)
            Return GenLib.modEnums.Validation.Error
        End If

        Return GenLib.modEnums.Validation.Success

    End Function

    ''' <summary>
    ''' Shows a wait cursor around validation and loading, and the Finally block restores the
    ''' default cursor even when an exception is reported.
    ''' </summary>
    Private Sub cmdReportClick()

        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            If (ValidateFields() = GenLib.modEnums.Validation.Success) Then LoadReport()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Pickers are enabled only in period mode, matching ValidateFields, which skips the date check
    ''' for the whole history.
    ''' </summary>
    Private Sub VisibleControls()

        If Me.optPliri.Checked Then
            Me.dateApo.Enabled = False
            Me.dateEws.Enabled = False
        Else
            Me.dateApo.Enabled = True
            Me.dateEws.Enabled = True
        End If

    End Sub

    Private Sub optPeriod_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPeriod.CheckedChanged

        VisibleControls()
        ' Saves both option states so that LoadOptionsButtons restores them on the next load.
        ' Changing the option does not rebuild the report; that happens on refresh or on a combo
        ' change.
        My.Settings.frmReportListAsthenwnLogariasmoiXPliri = Me.optPliri.Checked
        My.Settings.frmReportListAsthenwnLogariasmoiXPeriod = Me.optPeriod.Checked

        PubObjFrm.SaveSettings()

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Try
            cmdReportClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged

        If (Me.DataLoaded = False) Then Exit Sub
        ' Saved under the same key LoadFilterCombo reads, then the report is rebuilt at once with
        ' the new filter.
        PubObjNINI.Configs("Settings").Set("frmReportListAsthenwnLogariasmoi_cboFilter", Me.cboFilter.SelectedIndex)

        Try
            cmdReportClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

End Class
