' Builds a printable treatment history report for one chosen patient and shows it in a print
' preview window. A patient is picked through a list dialog, which hands the choice back through
' the EpilegmenosAsthenis property. When that property is set by the list form, the report is
' built at once. Building validates the choice, reloads the patient, fills the report with log
' rows and charge totals, and draws up to three tooth charts. Each chart is drawn into the shared
' PicChart box and then copied into the report, so the charts are drawn one after another.
Imports MainWrk
Imports GenLib.modShared
Imports DevExpress.XtraPrinting.Preview
Imports DevExpress.XtraPrinting

Public Class frmReportAsthenisLogTreatΧ
    Inherits DevExpress.XtraPrinting.Preview.PrintPreviewFormEx
    Implements MainWrk.IEpilogiAstheni

    ''' <summary>
    ''' Backing field for the selected patient; Nothing means no patient is chosen, and validation
    ''' then stops any report build.
    ''' </summary>
    Private m_EpilegmenosAsthenis As MainWrk.cAsthenis

    ''' <summary>
    ''' The single report instance this preview shows; LoadReport refills it and rebuilds it each
    ''' time instead of making a new one.
    ''' </summary>
    Private WithEvents Report As New ReportAsthenisLogTreat


    ''' <summary>
    ''' The getter ignores intCaller. The setter uses it only to decide whether to rebuild the
    ''' report, so callers inside this form pass their own source value to avoid a rebuild loop.
    ''' </summary>
    Public Property EpilegmenosAsthenis(ByVal intCaller As modEnums.Source) As MainWrk.cAsthenis Implements MainWrk.IEpilogiAstheni.EpilegmenosAsthenis
        Get
            Return m_EpilegmenosAsthenis
        End Get
        Set(ByVal Value As MainWrk.cAsthenis)
            m_EpilegmenosAsthenis = Value

            Try
                If Value Is Nothing Then
                    txtProepilegmenosAsthenis.Text = rm.GetString("CLICK_HERE_SELECT_PATIENT")
                Else
                    txtProepilegmenosAsthenis.Text = m_EpilegmenosAsthenis.Onoma & " " & m_EpilegmenosAsthenis.Eponimo

                    ' Only a choice coming from the patient list builds the report right away.
                    ' cmdReportClick assigns this property with this form's own source, so it does
                    ' not recurse back into itself.
                    If intCaller = modEnums.Source.frmListAstheneis Then
                        cmdReportClick()
                    End If
                End If

            Catch ex As Exception
                PubObjErr.ShowBadError(ex, "")
            End Try
        End Set
    End Property

    Public Sub Init()

        ' Connects the preview to this report's printing system; without it the pages built by
        ' LoadReport are not shown here.
        Me.PrintControl.PrintingSystem = Me.Report.PrintingSystem

    End Sub

    Public Sub LoadReport()

        ' Stops before any database work when no patient is chosen or the date range is reversed.
        If ValidateFields() = GenLib.modEnums.Validation.Failed Then Exit Sub

        Dim oReportAsthenisLogTreat As New MainWrk.cReportAsthenisLogTreat(PubObjDB)


        'fill treatment data (Log Data)
        If optPliri.Checked = True Then
            ' Full history is asked for as the widest date range, from Date.MinValue to
            ' Date.MaxValue, instead of through a separate query.
            Report.DataSource = oReportAsthenisLogTreat.GetAsthenisLogTreat(EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX).ID, Date.MinValue, Date.MaxValue, PubToothCollection, rm)
        Else
            Report.DataSource = oReportAsthenisLogTreat.GetAsthenisLogTreat(EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX).ID, Me.dateApo.Value, Me.dateEws.Value, PubToothCollection, rm)
        End If

        'select period
        If optPeriod.Checked Then
            ' The period caption is filled only for a chosen range; a blank string hides it for
            ' the full history.
            Me.Report.txtPeriodos.Text = rm.GetString("RPT_PERIOD_FROM") & Me.dateApo.Value.ToLongDateString & rm.GetString("RPT_PERIOD_UNTIL") & Me.dateEws.Value.ToLongDateString
        Else
            Me.Report.txtPeriodos.Text = ""
        End If

        Report.txtName.Text = EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX).Onoma & " " & EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX).Eponimo

        With Me.Report

            Me.PrintControl.Zoom = 1

            ' Hides the preview commands picked by these numeric PrintingSystemCommand values, so
            ' the user cannot reach them from the toolbar.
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
            ' The printed date is the date the report is built, not the end of the chosen period.
            .lblDate.Text = Now.Date.ToLongDateString
            .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")
        End With

        With Me.PrintBarManager
            .AllowCustomization = False
            .AllowMoveBarOnToolbar = False
            .AllowQuickCustomization = False
        End With

        Dim xdtmApoDate As Date
        Dim xdtmHewsDate As Date

        ' The same range rule as the log query, worked out again here for the charges and payments
        ' totals.
        If optPeriod.Checked Then
            xdtmApoDate = Me.dateApo.Value
            xdtmHewsDate = Me.dateEws.Value
        Else
            xdtmApoDate = Date.MinValue
            xdtmHewsDate = Date.MaxValue
        End If

        Dim oReportAstheneisXrewseisPlirwmes As New MainWrk.cReportAstheneisXrewseisPlirwmes(PubObjDB)
        Dim dsRepAstheneisXrewseisPlirwmes As New MainWrk.ReportAstheneisXrewseisPlirwmesDataset

        oReportAstheneisXrewseisPlirwmes.FillAsthenisXrewseisPlirwmesDataset(CInt(EpilegmenosAsthenis(modEnums.Source.frmListAstheneis).ID), xdtmApoDate, xdtmHewsDate, dsRepAstheneisXrewseisPlirwmes, modEnums.LogariasmoiFilter.Synolika)

        ' Only the first row is read, with its cells looked up by column caption. The "C" format
        ' writes the amount in the current culture's currency. With no rows, the three totals show
        ' a plain "0".
        If dsRepAstheneisXrewseisPlirwmes.ReportAstheneisXrewseisPlirwmes.Rows.Count > 0 Then
            Me.Report.totalXrewseis.Text = Format(dsRepAstheneisXrewseisPlirwmes.ReportAstheneisXrewseisPlirwmes.Rows(0)(dsRepAstheneisXrewseisPlirwmes.ReportAstheneisXrewseisPlirwmes.SUMXREWSEISColumn.Caption), "C").ToString
            Me.Report.totalPlirwmes.Text = Format(dsRepAstheneisXrewseisPlirwmes.ReportAstheneisXrewseisPlirwmes.Rows(0)(dsRepAstheneisXrewseisPlirwmes.ReportAstheneisXrewseisPlirwmes.SUMPLIRWMESColumn.Caption), "C").ToString
            Me.Report.totalYpoloipo.Text = Format(dsRepAstheneisXrewseisPlirwmes.ReportAstheneisXrewseisPlirwmes.Rows(0)(dsRepAstheneisXrewseisPlirwmes.ReportAstheneisXrewseisPlirwmes.BALANCEColumn.Caption), "C").ToString
        Else
            Me.Report.totalXrewseis.Text = "0"
            Me.Report.totalPlirwmes.Text = "0"
            Me.Report.totalYpoloipo.Text = "0"
        End If

        'Επιλογή τύπου θεραπείας που θα εμφανίζεται στη κάθε σελίδα του report
        Me.Report.GroupFooterYparxousaKatastasi.Visible = Me.chExistingTreatment.Checked
        Me.Report.GroupFooterSxedioTherapeias.Visible = Me.chTreatmentPlan.Checked
        Me.Report.GroupFooterAllouIatrou.Visible = Me.chOtherDoctorTreatment.Checked

        ' Each checked category redraws PicChart for that category and then copies it. A copy has
        ' to be taken before the next TreatmentInit call, because that call overwrites the shared
        ' image.
        If Me.chExistingTreatment.Checked Then
            TreatmentInit(modEnums.TreatmentCategory.ExistingCondition)
            Dim xSrcImage As Bitmap = Me.PicChart.Image
            ' The image is made 19 pixels smaller than the report picture in each direction; for
            ' example, a 300 by 200 box gets a 281 by 181 image.
            Dim scaledSize As Size = New Size(Me.Report.XrPicChartYparxousa.Width - 19, Me.Report.XrPicChartYparxousa.Height - 19)
            Dim xScaled As Image = GetScaledBitmap(xSrcImage, scaledSize)
            Dim bmpScaled As Bitmap = New Bitmap(xScaled)
            ' The scaled image can be disposed once it has been copied into a new Bitmap, which
            ' the report then owns.
            xScaled.Dispose()
            Dim xOldImage As Image = Me.Report.XrPicChartYparxousa.Image
            Me.Report.XrPicChartYparxousa.Image = bmpScaled
            ' The old image is disposed only after it has been replaced, so the report never
            ' points at a disposed image.
            If xOldImage IsNot Nothing Then xOldImage.Dispose()
        End If

        If Me.chTreatmentPlan.Checked Then
            TreatmentInit(modEnums.TreatmentCategory.TreatmentPlan)
            Dim xSrcImage As Bitmap = Me.PicChart.Image
            Dim scaledSize As Size = New Size(Me.Report.XrPicChartSxedio.Width - 19, Me.Report.XrPicChartSxedio.Height - 19)
            Dim xScaled As Image = GetScaledBitmap(xSrcImage, scaledSize)
            Dim bmpScaled As Bitmap = New Bitmap(xScaled)
            xScaled.Dispose()
            Dim xOldImage As Image = Me.Report.XrPicChartSxedio.Image
            Me.Report.XrPicChartSxedio.Image = bmpScaled
            If xOldImage IsNot Nothing Then xOldImage.Dispose()
        End If

        If Me.chOtherDoctorTreatment.Checked Then
            TreatmentInit(modEnums.TreatmentCategory.OtherDoctorTreatment)
            Dim xSrcImage As Bitmap = Me.PicChart.Image
            Dim scaledSize As Size = New Size(Me.Report.XrPicChartAllouIatrou.Width - 19, Me.Report.XrPicChartAllouIatrou.Height - 19)
            Dim xScaled As Image = GetScaledBitmap(xSrcImage, scaledSize)
            Dim bmpScaled As Bitmap = New Bitmap(xScaled)
            xScaled.Dispose()
            Dim xOldImage As Image = Me.Report.XrPicChartAllouIatrou.Image
            Me.Report.XrPicChartAllouIatrou.Image = bmpScaled
            If xOldImage IsNot Nothing Then xOldImage.Dispose()
        End If

        ' Builds the pages from the data and images set above; passing true lets page building go
        ' on in the background.
        Me.Report.CreateDocument(True)

    End Sub

    Private Function ValidateFields() As GenLib.modEnums.Validation

        ' The property is read here with this form's own source, which the getter ignores.
        If EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX) Is Nothing Then
            MsgBox(rm.GetString("PLEASE_SELECT_PATIENT"), MsgBoxStyle.Exclamation, PubAppName)
            txtProepilegmenosAsthenis.Focus()
            Return GenLib.modEnums.Validation.Failed
        End If

        ' This compares the pickers' text, so only the shown short dates count, and equal dates
        ' pass. The check is skipped when the whole record is chosen and the pickers are disabled.
        If Not optPliri.Checked AndAlso CDate(dateEws.Text) < CDate(dateApo.Text) Then
            MsgBox(rm.GetString("END_BIG_EQUAL_THAN_START_DATE"), MsgBoxStyle.Exclamation, PubAppName)
            Return GenLib.modEnums.Validation.Failed
        End If


        Return GenLib.modEnums.Validation.Succeed

    End Function

    Private Sub txtProepilegmenosAsthenis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProepilegmenosAsthenis.Click
        Try
            txtProepilegmenosAsthenisClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Public Sub txtProepilegmenosAsthenisClick()
        Try

            ' The wait cursor covers the setup of the dialog; Finally restores it even when the
            ' setup throws.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            'Load form listview to make the selection
            Dim frmListAstheneis As New frmListAstheneis
            ' Gives the list form a way back to this form, through the EpilegmenosAsthenis
            ' property, for the chosen patient.
            frmListAstheneis.ICaller = Me
            frmListAstheneis.StartPosition = FormStartPosition.CenterScreen
            frmListAstheneis.CtlListAstheneis1.InitControl(modEnums.ListType.ReportSelection)   'to view pou tha emfanistei 
            frmListAstheneis.ShowDialog()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Try
            cmdReportClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub cmdReportClick()
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' LoadReport validates again. This first check stops the patient reload below from
            ' running with no patient selected.
            If ValidateFields() = GenLib.modEnums.Validation.Failed Then Exit Sub
            ' Reloads the patient's details by ID. If that fails, the selection is cleared, so the
            ' text box shows the selection prompt and LoadReport then stops at validation.
            If Not EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX).LipsiStixeiwn(EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX).ID) Then
                EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX) = Nothing
            Else
                ' Assigning the patient to itself runs the setter again, which refreshes the name
                ' shown in the text box. The form's own source keeps this from starting another
                ' build.
                EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX) = EpilegmenosAsthenis(modEnums.Source.frmReportAsthenisLogTreatX)
            End If
            LoadReport()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub VisibleControls()
        ' The date pickers are usable only for a chosen period. This also lets ValidateFields skip
        ' the date check for the full history.
        If optPliri.Checked = True Then
            dateApo.Enabled = False
            dateEws.Enabled = False
        Else
            dateApo.Enabled = True
            dateEws.Enabled = True
        End If
    End Sub

    Private Sub frmReportAsthenisLogTreat_XLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'auto report apousiazei to print menu

        Me.PrintBarManager.MainMenu.Visible = False
        PubObjFrm.LoadFormPosition(Me)
        LoadOptionsButtons()

    End Sub

    Private Sub LoadOptionsButtons()
        ' Both values are read into locals first. Setting optPliri fires opt_CheckedChanged, which
        ' saves both settings from the current buttons, and reading later could pick up that
        ' overwritten value.
        Dim xPliri As Boolean = My.Settings.frmReportAsthenisLogTreatΧoptPliri
        Dim xPeriod As Boolean = My.Settings.frmReportAsthenisLogTreatXoptPeriod
        optPliri.Checked = xPliri
        optPeriod.Checked = xPeriod
    End Sub

    ''' <summary>
    ''' Runs for both option buttons, so one switch can fire it twice; each run saves both states
    ''' and writes the settings again.
    ''' </summary>
    Private Sub opt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPliri.CheckedChanged, optPeriod.CheckedChanged
        VisibleControls()

        My.Settings.frmReportAsthenisLogTreatΧoptPliri = optPliri.Checked
        My.Settings.frmReportAsthenisLogTreatXoptPeriod = optPeriod.Checked

        PubObjFrm.SaveSettings()
    End Sub

    Private Sub frmReportAsthenisLogTreatX_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    ''' <summary>
    ''' Draws the chosen patient's teeth for one treatment category into PicChart. The order
    ''' matters: maps and canvas are loaded first, then the patient, database and tooth collection
    ''' are set before DrawPatientTreatment uses them.
    ''' </summary>
    Public Sub TreatmentInit(ByVal TreatmentCategory As modEnums.TreatmentCategory)

        Dim oTreatmentDesigner As New cTreatmentDesigner(rm)

        ' The selected tooth section is taken from the patient, so a patient must already be
        ' chosen.
        oTreatmentDesigner.EpilegmenosFragmos = EpilegmenosAsthenis(modEnums.Source.frmListAstheneis).EpilegmenosFragmos

        oTreatmentDesigner.SelectedTreatmentCategory = TreatmentCategory
        oTreatmentDesigner.MapsPath = PubAppPath & "\Maps\"

        oTreatmentDesigner.LoadAllWhole()

        oTreatmentDesigner.PictureBox = Me.PicChart
        oTreatmentDesigner.CanvasFileName = oTreatmentDesigner.MapsPath & "Canvas"
        oTreatmentDesigner.CreateImageObjects()
        oTreatmentDesigner.CreateGraphics()

        'get patient treatment
        oTreatmentDesigner.Asthenis = EpilegmenosAsthenis(modEnums.Source.frmListAstheneis)
        oTreatmentDesigner.oDB = PubObjDB
        oTreatmentDesigner.LoadToothCollection(PubToothCollection)
        oTreatmentDesigner.DrawPatientTreatment()
        ' PicChart takes the drawn image before scaling. LoadReport reads PicChart.Image right
        ' after this call, for each category.
        Me.PicChart.Image = oTreatmentDesigner.ImageWithWorks

        'refresh end results
        oTreatmentDesigner.ScalePictureBox(Me.PicChart.Width, Me.PicChart.Height, modEnums.TreatmentPlanContainerStyle.Diplaywise)

        'invalidate active image.
        oTreatmentDesigner.DrawActiveImage()

    End Sub

    ''' <summary>
    ''' Ticking or clearing any chart category rebuilds the whole report. With no patient chosen,
    ''' this shows the selection message instead.
    ''' </summary>
    Private Sub chTreatment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chExistingTreatment.CheckedChanged, chTreatmentPlan.CheckedChanged, chOtherDoctorTreatment.CheckedChanged
        Try

            cmdReportClick()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

End Class
