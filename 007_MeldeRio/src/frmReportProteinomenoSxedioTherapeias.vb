' Builds a printable treatment-plan report for one selected patient, shows it in a print-preview
' form, and can store the rendered report as an image among that patient's documents. A patient
' arrives through the EpilegmenosAsthenis property, set by the patient list dialog or by outside
' code. cmdReportClick then reloads that patient's data, and LoadReport fills the report's data
' source, header cells, section visibility and up to three dental chart images before rendering
' it. Every chart is drawn by TreatmentInit into the one shared PicChart box, so each must be
' copied out before the next call replaces it. Checkbox choices persist in the INI settings and
' the full/period option in My.Settings; flagDoNotLoadReport stops rebuilds while Init restores
' them.
Imports MainWrk.modEnums
Imports GenLib.modEnums
Imports GenLib.modShared
Imports DevExpress.XtraReports.UI
Imports System.IO
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Preview

Public Class frmReportProteinomenoSxedioTherapeias
    Inherits PrintPreviewFormEx
    Implements MainWrk.IEpilogiAstheni
    ''' <summary>
    ''' Backing store for the selected patient; Nothing means no patient is chosen, and both report
    ''' building and image export check for that.
    ''' </summary>
    Private m_EpilegmenosAsthenis As MainWrk.cAsthenis

    ''' <summary>
    ''' Guard read by LoadReport and cmdReportClick; while True, changes to the checkboxes do not
    ''' trigger a report rebuild.
    ''' </summary>
    Private flagDoNotLoadReport As Boolean = False

    ''' <summary>
    ''' Single report instance reused on every rebuild, so its controls, images and print handler
    ''' carry over between calls and must be reset or replaced each time.
    ''' </summary>
    Private WithEvents Report As New ReportProteinomenoSxedioTherapeias

    Private mSelectedAltTreatDescription As String

    ''' <summary>
    ''' The getter ignores intCaller. The setter also refreshes the patient label and the copy
    ''' button, and it rebuilds the report only when the caller passes Source.External.
    ''' </summary>
    Public Property EpilegmenosAsthenis(ByVal intCaller As Source) As MainWrk.cAsthenis Implements MainWrk.IEpilogiAstheni.EpilegmenosAsthenis
        Get
            Return m_EpilegmenosAsthenis
        End Get
        Set(ByVal Value As MainWrk.cAsthenis)
            m_EpilegmenosAsthenis = Value
            Try
                ' With no patient, the label becomes a prompt to click, and export is disabled
                ' because there is nothing to store the image against.
                If Value Is Nothing Then
                    txtProepilegmenosAsthenis.Text = rm.GetString("CLICK_HERE_SELECT_PATIENT")
                    cmdCopyAsImage.Enabled = False
                Else
                    txtProepilegmenosAsthenis.Text = m_EpilegmenosAsthenis.Onoma & " " & m_EpilegmenosAsthenis.Eponimo
                    ' Internal callers such as cmdReportClick reassign the patient themselves, so
                    ' they skip this branch and avoid rebuilding the report from inside the
                    ' rebuild.
                    If intCaller = Source.External Then
                        cmdReportClick()
                    End If
                    cmdCopyAsImage.Enabled = True
                End If
            Catch ex As Exception
                PubObjErr.ShowBadError(ex, "")
            End Try
        End Set
    End Property

    Public Property SelectedAltTreatDescription() As String
        Get
            Return mSelectedAltTreatDescription
        End Get
        Set(ByVal value As String)
            mSelectedAltTreatDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Must run before the form is used: it binds the preview control to the report's printing
    ''' system and restores the saved checkbox states.
    ''' </summary>
    Public Sub Init()
        ' Restoring the checkboxes fires chTreatment_CheckedChanged once per changed box; the flag
        ' makes each of those calls return at once, so the report is not rebuilt up to eight times
        ' with no patient.
        flagDoNotLoadReport = True
        PrintControl.PrintingSystem = Report.PrintingSystem

        ' Keys match the ones written in the FormClosed handler, and the second argument is the
        ' default used when a key is absent.
        chExistingTreatment.Checked = PubObjNINI.Configs("Settings").GetBoolean("ReportProteinomenoSxedioTherapeias_chExistingTreatment", False)
        chOtherDoctorTreatment.Checked = PubObjNINI.Configs("Settings").GetBoolean("ReportProteinomenoSxedioTherapeias_chOtherDoctorTreatment", False)
        chTreatmentPlan.Checked = PubObjNINI.Configs("Settings").GetBoolean("ReportProteinomenoSxedioTherapeias_chTreatmentPlan", True)

        ChImerominia.Checked = PubObjNINI.Configs("Settings").GetBoolean("ReportProteinomenoSxedioTherapeias_ChImerominia", True)
        ChNote.Checked = PubObjNINI.Configs("Settings").GetBoolean("ReportProteinomenoSxedioTherapeias_ChNote", True)
        ChStoixeiaAstheni.Checked = PubObjNINI.Configs("Settings").GetBoolean("ReportProteinomenoSxedioTherapeias_ChStoixeiaAstheni", True)
        ChStoixeiaIatreiou.Checked = PubObjNINI.Configs("Settings").GetBoolean("ReportProteinomenoSxedioTherapeias_ChStoixeiaIatreiou", True)
        ChYpografiAstheni.Checked = PubObjNINI.Configs("Settings").GetBoolean("ReportProteinomenoSxedioTherapeias_ChYpografiAstheni", True)

        PrintingSystem.ExportDefault = CType(36, PrintingSystemCommand)
        flagDoNotLoadReport = False
    End Sub

    ''' <summary>
    ''' Copies chosen in the spin editor are applied at the moment printing starts, so a change made
    ''' after the preview was built still takes effect.
    ''' </summary>
    Private Sub ReportOnStartPrint(ByVal sender As Object, ByVal e As PrintDocumentEventArgs)
        e.PrintDocument.PrinterSettings.Copies = CShort(Me.SpinEditCopies.Value)
    End Sub

    ''' <summary>
    ''' Fills and renders the report for the current patient. It returns silently while Init is
    ''' running and quietly, after a message, when validation fails.
    ''' </summary>
    Public Sub LoadReport()
        If flagDoNotLoadReport Then
            Exit Sub
        End If

        If ValidateFields() <> Validation.Succeeded Then
            Exit Sub
        End If

        Dim ReportProteinomenoSxedioTherapeias As New MainWrk.cReportProteinomenoSxedioTherapeias(PubObjDB)

        ' Full history passes Date.MinValue and Date.MaxValue as the range, so no date filter
        ' applies; otherwise the two pickers bound the query.
        If optPliri.Checked Then
            Report.DataSource = ReportProteinomenoSxedioTherapeias.GetPatientTreatments(EpilegmenosAsthenis(Source.Internal).ID, TreatmentCategory.Recommended, Date.MinValue, Date.MaxValue, SelectedAltTreatDescription)
        Else
            Report.DataSource = ReportProteinomenoSxedioTherapeias.GetPatientTreatments(EpilegmenosAsthenis(Source.Internal).ID, TreatmentCategory.Recommended, dateApo.Value, dateEws.Value, SelectedAltTreatDescription)
        End If


        With Report
            ' The handler is removed before it is added so that repeated rebuilds of the same
            ' report never attach it twice, which would otherwise set the copy count more than
            ' once per print.
            RemoveHandler .PrintingSystem.StartPrint, AddressOf Me.ReportOnStartPrint
            AddHandler .PrintingSystem.StartPrint, AddressOf Me.ReportOnStartPrint
            .XrTableStoixeiaIatreiou.Visible = Me.ChStoixeiaIatreiou.Checked
            .txtName.Visible = Me.ChStoixeiaAstheni.Checked
            .XrPageInfoDate.Visible = Me.ChImerominia.Checked
            .lblDate.Visible = Me.ChImerominia.Checked
            .XrLineDate.Visible = Me.ChImerominia.Checked

            .XrLineSignature.Visible = Me.ChYpografiAstheni.Checked
            .lblSignature.Visible = Me.ChYpografiAstheni.Checked

            .lblNote1.Visible = Me.ChNote.Checked
            .lblNote2.Visible = Me.ChNote.Checked

            ' Practice details are loaded from the database on every rebuild, so edits to them
            ' appear in the next preview.
            Dim PracticeInfo As New MainWrk.cPracticeInfo(PubObjDB)
            PracticeInfo.LoadPracticeInfoData()
            .XrTableCellIatros.Text = PracticeInfo.Onoma & " " & PracticeInfo.Eponimo
            .XrTableCellEidikotita.Text = PracticeInfo.Eidikotita

            ' Values and labels are paired by position; only the postcode gets a label, and the
            ' other three pass an empty one.
            Dim Values() As String = {PracticeInfo.Dieftinsi, PracticeInfo.Poli, PracticeInfo.TK, PracticeInfo.NomosPerioxi}
            Dim Leptomeries() As String = {"", "", rm.GetString("POSTCODE"), ""}
            .XrTableCellDieftinsi.Text = MakeSearatedString(Values, Leptomeries, " : ", " - ")

            .XrTableCellEpikoinwnia.Text = PracticeInfo.Alla

            Values = {PracticeInfo.EMail, PracticeInfo.Istoselida}
            Leptomeries = {"E-Mail", rm.GetString("WEBPAGE")}
            .XrTableCellInternet.Text = MakeSearatedString(Values, Leptomeries, " : ", " - ")

            ' The patient line is written surname first, while the form's own label shows first
            ' name first.
            Report.txtName.Text = EpilegmenosAsthenis(Source.Internal).Eponimo & " " & EpilegmenosAsthenis(Source.Internal).Onoma

            ' VB string comparison with Nothing also matches an empty string, so both a null and
            ' an empty description produce the recommended-plan title.
            If SelectedAltTreatDescription = Nothing Then
                Report.XrLabelSxedioTherapeias.Text = rm.GetString("RECOMMENDED_TREATMENT_PLAN")
            Else
                Report.XrLabelSxedioTherapeias.Text = rm.GetString("ALTERNATE_TREATMENT_PLAN") & ": " & SelectedAltTreatDescription
            End If
            ' Resets the preview zoom to 100% on each rebuild.
            PrintControl.Zoom = 1.0F
            ' These commands are hidden from the preview toolbar and menus for this report.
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
            .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")
        End With

        ' Locks the preview toolbars so the user cannot rearrange or customise them.
        With PrintBarManager
            .AllowCustomization = False
            .AllowMoveBarOnToolbar = False
            .AllowQuickCustomization = False
        End With

        ' Each chart section is shown only when its checkbox is ticked, and only the ticked
        ' sections below pay for drawing a chart.
        Report.GroupFooterYparxousaKatastasi.Visible = chExistingTreatment.Checked
        Report.GroupFooterSxedioTherapeias.Visible = chTreatmentPlan.Checked
        Report.GroupFooterAllouIatrou.Visible = chOtherDoctorTreatment.Checked

        ' TreatmentInit leaves its drawing in PicChart.Image; that bitmap is read right away,
        ' before the next category overwrites it.
        If chExistingTreatment.Checked Then
            TreatmentInit(TreatmentCategory.Existing)
            Dim BitmapWithWorks As Bitmap = CType(PicChart.Image, Bitmap)
            ' The image is shrunk by 19 pixels in each direction to fit inside the report picture
            ' control; a control of 300 by 200 gets a 281 by 181 image.
            Dim NewSize As New Size(Report.XrPicChartYparxousa.Width - 19, Report.XrPicChartYparxousa.Height - 19)
            Dim bit = GetScaledBitmap(BitmapWithWorks, NewSize)
            ' A separate copy goes to the report so that it never shares a bitmap with PicChart or
            ' with the scaled intermediate.
            Dim bit2 = New Bitmap(bit)
            ' GetScaledBitmap may hand back the original bitmap; only a distinct scaled result is
            ' disposed here, leaving PicChart's image intact.
            If bit IsNot BitmapWithWorks Then bit.Dispose()
            Dim oldImage = Report.XrPicChartYparxousa.Image
            Report.XrPicChartYparxousa.Image = bit2
            ' The previous chart from an earlier rebuild is disposed only after the new one is
            ' assigned, so the control never points at a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If

        ' Same capture, scale and swap sequence as above, for the recommended plan chart.
        If chTreatmentPlan.Checked Then
            TreatmentInit(TreatmentCategory.Recommended)
            Dim BitmapWithWorks As Bitmap = CType(PicChart.Image, Bitmap)
            Dim NewSize As New Size(Report.XrPicChartSxedio.Width - 19, Report.XrPicChartSxedio.Height - 19)
            Dim bit = GetScaledBitmap(BitmapWithWorks, NewSize)
            Dim bit2 = New Bitmap(bit)
            If bit IsNot BitmapWithWorks Then bit.Dispose()
            Dim oldImage = Report.XrPicChartSxedio.Image
            Report.XrPicChartSxedio.Image = bit2
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If

        ' Same sequence again, for treatment by another doctor.
        If chOtherDoctorTreatment.Checked Then
            TreatmentInit(TreatmentCategory.AltDoctor)
            Dim BitmapWithWorks As Bitmap = CType(PicChart.Image, Bitmap)
            Dim NewSize As New Size(Report.XrPicChartAllouIatrou.Width - 19, Report.XrPicChartAllouIatrou.Height - 19)
            Dim bit = GetScaledBitmap(BitmapWithWorks, NewSize)
            Dim bit2 = New Bitmap(bit)
            If bit IsNot BitmapWithWorks Then bit.Dispose()
            Dim oldImage = Report.XrPicChartAllouIatrou.Image
            Report.XrPicChartAllouIatrou.Image = bit2
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If

        ' Renders the report pages into the bound print preview.
        Report.CreateDocument(True)

    End Sub

    ''' <summary>
    ''' Returns Failed, after showing a message, when no patient is selected or when the period end
    ''' comes before its start.
    ''' </summary>
    Private Function ValidateFields() As Validation
        If EpilegmenosAsthenis(Source.Internal) Is Nothing Then
            MsgBox(rm.GetString("PLEASE_SELECT_PATIENT"), vbExclamation, PubAppName)
            ' Moves focus to the patient field so the user can click it to choose a patient.
            txtProepilegmenosAsthenis.Focus()
            Return Validation.Failed
        End If

        ' Both dates are parsed from the picker text. The check is skipped when the full-history
        ' option has disabled the pickers.
        If Not optPliri.Checked AndAlso CDate(dateEws.Text) < CDate(dateApo.Text) Then
            MsgBox(rm.GetString("END_BIG_EQUAL_THAN_START_DATE"), vbExclamation, PubAppName)
            Return Validation.Failed
        End If

        Return Validation.Succeeded
    End Function

    Private Sub txtProepilegmenosAsthenis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProepilegmenosAsthenis.Click
        Try
            txtProepilegmenosAsthenisClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the patient list as a modal dialog with this form as its caller; the chosen patient
    ''' comes back through the EpilegmenosAsthenis property.
    ''' </summary>
    Public Sub txtProepilegmenosAsthenisClick()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Dim fLoadAsthenis As New frmListAstheneis

            fLoadAsthenis.ICaller = Me
            fLoadAsthenis.StartPosition = FormStartPosition.CenterScreen
            fLoadAsthenis.CtlListAstheneis1.InitControl(ListType.EpilegmenosAsthenis)
            fLoadAsthenis.ShowDialog()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Try
            cmdReportClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for every rebuild triggered by the user: the report button, checkbox changes,
    ''' and external patient selection.
    ''' </summary>
    Private Sub cmdReportClick()
        If flagDoNotLoadReport Then Exit Sub

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If ValidateFields() <> Validation.Succeeded Then Exit Sub

            ' Reloads the patient's data by ID before building. If the reload fails, the patient
            ' is cleared, which makes LoadReport's validation show the select-patient message and
            ' stop.
            If Not EpilegmenosAsthenis(Source.Internal).LipsiStixeiwn(EpilegmenosAsthenis(Source.Internal).ID) Then
                EpilegmenosAsthenis(Source.Internal) = Nothing
            Else
                ' Reassigning the same object runs the setter to refresh the displayed name and
                ' enable export; Source.Internal keeps it from calling back into this method.
                EpilegmenosAsthenis(Source.Internal) = EpilegmenosAsthenis(Source.Internal)
            End If
            LoadReport()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The date pickers are usable only in period mode; in full mode their values are ignored by
    ''' LoadReport and ValidateFields.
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

    ''' <summary>
    ''' Writes the checkbox states back under the same keys Init reads, so the next opening restores
    ''' them.
    ''' </summary>
    Private Sub frmReportProteinomenoSxedioTherapeias_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        PubObjNINI.Configs("Settings").Set("ReportProteinomenoSxedioTherapeias_chExistingTreatment", Me.chExistingTreatment.Checked)
        PubObjNINI.Configs("Settings").Set("ReportProteinomenoSxedioTherapeias_chOtherDoctorTreatment", Me.chOtherDoctorTreatment.Checked)
        PubObjNINI.Configs("Settings").Set("ReportProteinomenoSxedioTherapeias_chTreatmentPlan", Me.chTreatmentPlan.Checked)

        PubObjNINI.Configs("Settings").Set("ReportProteinomenoSxedioTherapeias_ChImerominia", Me.ChImerominia.Checked)
        PubObjNINI.Configs("Settings").Set("ReportProteinomenoSxedioTherapeias_ChNote", Me.ChNote.Checked)
        PubObjNINI.Configs("Settings").Set("ReportProteinomenoSxedioTherapeias_ChStoixeiaAstheni", Me.ChStoixeiaAstheni.Checked)
        PubObjNINI.Configs("Settings").Set("ReportProteinomenoSxedioTherapeias_ChStoixeiaIatreiou", Me.ChStoixeiaIatreiou.Checked)
        PubObjNINI.Configs("Settings").Set("ReportProteinomenoSxedioTherapeias_ChYpografiAstheni", Me.ChYpografiAstheni.Checked)

    End Sub

    ''' <summary>
    ''' Restores the saved window position and the full/period option; setting the options fires
    ''' opt_CheckedChanged, which also sets the pickers' enabled state.
    ''' </summary>
    Private Sub frmReportAsthenisLogTreat_XLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PrintBarManager.MainMenu.Visible = False
        PubObjFrm.LoadFormPosition(CType(Me, Form))
        LoadOptionsButtons()
    End Sub

    Private Sub LoadOptionsButtons()
        Me.optPliri.Checked = My.Settings.frmReportAsthenisLogTreatΧoptPliri
        Me.optPeriod.Checked = My.Settings.frmReportAsthenisLogTreatXoptPeriod
    End Sub

    ''' <summary>
    ''' Both option buttons share this handler, so it runs for the one being unchecked and the one
    ''' being checked, saving settings each time.
    ''' </summary>
    Private Sub opt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPliri.CheckedChanged, optPeriod.CheckedChanged
        VisibleControls()

        My.Settings.frmReportAsthenisLogTreatΧoptPliri = optPliri.Checked
        My.Settings.frmReportAsthenisLogTreatXoptPeriod = optPeriod.Checked
        PubObjFrm.SaveSettings()
    End Sub

    Private Sub frmReportProteinomenoSxedioTherapeias_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(CType(Me, Form))
    End Sub

    ''' <summary>
    ''' Draws the patient's chart for one treatment category and leaves the result in PicChart.Image
    ''' for LoadReport to copy. The designer calls follow a fixed order: load the map data, attach
    ''' the picture box and canvas, create the image surfaces, then set the patient, database and
    ''' teeth before drawing.
    ''' </summary>
    Public Sub TreatmentInit(ByVal TreatmentCategory As TreatmentCategory)
        Dim oTreatmentDesigner As New MainWrk.cTreatmentDesigner(rm)
        oTreatmentDesigner.SelectedTreatmentCategory = TreatmentCategory
        oTreatmentDesigner.EpilegmenosFragmos = Me.EpilegmenosAsthenis(Source.External).EpilegmenosFragmos
        oTreatmentDesigner.MapsPath = PubAppPath & "\Maps\"
        oTreatmentDesigner.LoadAllWhole()

        oTreatmentDesigner.PictureBox = PicChart
        oTreatmentDesigner.CanvasFileName = oTreatmentDesigner.MapsPath & "Canvas"
        oTreatmentDesigner.CreateImageObjects()   'creates backgroundimage graphics
        oTreatmentDesigner.CreateGraphics()       'create the g needed to draw the works (works go in tranparent images)

        ' The designer works on a clone, so anything it does to the patient object does not reach
        ' the form's selected patient.
        oTreatmentDesigner.Asthenis = Me.EpilegmenosAsthenis(Source.External).clone
        oTreatmentDesigner.oDB = PubObjDB
        oTreatmentDesigner.LoadToothCollection(PubToothCollection)

        oTreatmentDesigner.DrawPatientTreatment()

        ' The finished drawing is placed in the shared PicChart and then scaled to that box's
        ' size.
        PicChart.Image = oTreatmentDesigner.ImageWithWorks
        oTreatmentDesigner.ScalePictureBox(PicChart.Width, PicChart.Height, TreatmentPlanContainerStyle.ToCallerSize)
        oTreatmentDesigner.DrawActiveImage()

    End Sub

    ''' <summary>
    ''' Every report option triggers a full rebuild, which is skipped while Init holds
    ''' flagDoNotLoadReport.
    ''' </summary>
    Private Sub chTreatment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chExistingTreatment.CheckedChanged, chOtherDoctorTreatment.CheckedChanged, chTreatmentPlan.CheckedChanged, _
            ChStoixeiaIatreiou.CheckedChanged, ChStoixeiaAstheni.CheckedChanged, ChNote.CheckedChanged, ChImerominia.CheckedChanged, ChYpografiAstheni.CheckedChanged

        Try
            cmdReportClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Exports the current report as a JPEG at 120 dpi, with all pages in one image, and stores it
    ''' as an image document of the selected patient.
    ''' </summary>
    Private Sub cmdCopyAsImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyAsImage.Click
        Try
            ' Continues only when a patient is selected; otherwise the click does nothing.
            If EpilegmenosAsthenis(Source.External) Is Nothing = False Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                Dim reportStream As New System.IO.MemoryStream

                Dim imageConfig = New ImageExportOptions()
                With imageConfig
                    .Format = System.Drawing.Imaging.ImageFormat.Jpeg
                    .Resolution = 120
                    .ExportMode = DevExpress.XtraPrinting.ImageExportMode.SingleFilePageByPage
                End With
                Report.ExportToImage(reportStream, imageConfig)

                ' Rewinds the stream after the export has written to it.
                reportStream.Position = 0

                ' The document is saved under the name TreatmentPlan with the default extension
                ' and linked to the selected patient through Insert.
                Dim oDocument As New MainWrk.cDocument
                With oDocument
                    .objDB = PubObjDB
                    .DocumentType = Document.Image
                    .RelatedPatient.ID = EpilegmenosAsthenis(Source.External).ID
                    .DocumentBLOB = reportStream.ToArray()
                    .isImage = True
                    .FileNameWithoutExtension = "TreatmentPlan"
                    .FileExtension = MainWrk.cDocument.GetDefaultFileExtension
                    .RelatedPatient = EpilegmenosAsthenis(Source.External)
                    .Insert()
                End With

                ' The confirmation appears only after Insert returns without an exception; any
                ' failure goes to the error handler instead.
                MessageBox.Show(rm.GetString("SAVED_IN_PATIENT_IMAGES"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
End Class
