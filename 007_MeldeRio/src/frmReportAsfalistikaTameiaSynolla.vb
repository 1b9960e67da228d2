' Shows a DevExpress report of the insurance funds in a print preview, either for the whole
' history or for a date range chosen by the user. Init binds the preview control to the report's
' printing system and then calls LoadReport. LoadReport checks the range, asks the data object to
' fill the embedded subreport, sets up the toolbar and builds the document. The option buttons
' enable or disable the date pickers and save their state in the user settings.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Public Class frmReportAsfalistikaTameiaSynolla

    ''' <summary>
    ''' Only one report instance is used, so each reload refills the same subreport and rebuilds its
    ''' document.
    ''' </summary>
    Private WithEvents Report As ReportAsfalistikaTameiaSynolla = New ReportAsfalistikaTameiaSynolla
    Private objData As New MainWrk.cReportAsfalistikaTameiaSynolla(PubObjDB)

    Public Sub Init()

        Windows.Forms.Application.DoEvents()
        ' The binding must be set before LoadReport so that the document built there appears in
        ' this control.
        Me.PrintControl.PrintingSystem = Report.PrintingSystem
        LoadReport()
    End Sub

    Public Sub LoadReport()

        ' LoadReport validates on its own, so the call from Init is also checked. An invalid range
        ' leaves the previous document on screen.
        If ValidateFields() = GenLib.modEnums.Validation.FieldMissed Then Exit Sub


        If optPliri.Checked Then
            ' For the whole history the pickers are ignored, and the default Date and a fixed
            ' literal end date are passed as the range.
            objData.GetAsfalistikaTameiaSynolla(CDate(Nothing), #6/6/2079 11:59:00 PM#, Report.ReportAsfalistikaTameiaSynolla1)
        Else
            ' The picker Values keep their time of day, unlike the Text that ValidateFields
            ' compares.
            objData.GetAsfalistikaTameiaSynolla(dateApo.Value, dateEws.Value, Report.ReportAsfalistikaTameiaSynolla1)
        End If

        With Report

            Me.PrintControl.Zoom = 1

            'removes the buttons from the toolbar
            .PrintingSystem.SetCommandVisibility(CType(42, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            ' Each numeric code is cast to PrintingSystemCommand and hidden again on every reload.
            .PrintingSystem.SetCommandVisibility(CType(28, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(39, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(43, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(40, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(46, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(41, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(44, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(58, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(24, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(62, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(63, PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)


            .PrintingSystem.ShowMarginsWarning = False
            ' Only today's date is shown, in the current culture's long format.
            .lblDate.Text = Now().Date.ToLongDateString
            .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")

        End With

        With Me.PrintBarManager
            .AllowCustomization = False
            .AllowMoveBarOnToolbar = False
            .AllowQuickCustomization = False
        End With


        ' Passing True asks DevExpress to build the pages in the background.
        Me.Report.CreateDocument(True)

    End Sub

    Private Sub frmListAsthenwnLogariasmoiX_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.PrintBarManager.MainMenu.Visible = False

        PubObjFrm.LoadFormPosition(Me)

        ' This runs after the saved window position has been restored.
        LoadOptionsButtons()


    End Sub

    Private Sub LoadOptionsButtons()

        ' Setting Checked raises CheckedChanged when the value changes, and that handler sets the
        ' pickers and saves the settings again.
        optPliri.Checked = My.Settings.frmReportListAsthenwnLogariasmoiXPliri
        optPeriod.Checked = My.Settings.frmReportListAsthenwnLogariasmoiXPeriod

    End Sub

    Private Sub frmListAsthenwnLogariasmoiX_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        PubObjFrm.SaveFormPosition(Me)

    End Sub

    Private Function ValidateFields() As GenLib.modEnums.Validation

        ' This compares the parsed picker text, not Value. With the Short format the time of day
        ' takes no part in the check. It is skipped for the whole history, where the pickers are
        ' disabled and unused.
        If Not optPliri.Checked AndAlso CDate(dateEws.Text) < CDate(dateApo.Text) Then
            ' After the message FieldMissed is returned, and the callers stop without reloading.
            MsgBox(rm.GetString("END_BIG_EQUAL_THAN_START_DATE"), MsgBoxStyle.Exclamation, PubAppName)
            Return GenLib.modEnums.Validation.FieldMissed
        End If

        Return GenLib.modEnums.Validation.Success

    End Function

    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        Try

            cmdReportClick()

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        End Try

    End Sub

    Private Sub cmdReportClick()

        Try

            ' The Finally block puts the cursor back, even when the validation below exits early.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            ' The range is checked here and again inside LoadReport.
            If ValidateFields() = GenLib.modEnums.Validation.FieldMissed Then Exit Sub

            LoadReport()

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        Finally
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub VisibleControls()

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

        ' Both option states are stored after every change, and SaveSettings writes them at once.
        My.Settings.frmReportListAsthenwnLogariasmoiXPliri = optPliri.Checked
        My.Settings.frmReportListAsthenwnLogariasmoiXPeriod = optPeriod.Checked

        PubObjFrm.SaveSettings()

    End Sub

End Class
