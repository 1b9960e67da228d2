' Builds and previews a printable report of one patient's appointments. The report is filtered by
' appointment status and by either the whole history or a chosen date range, and it carries
' practice details, totals and optional dental chart images. Init fills the status combo, binds
' the preview control to the report's printing system and runs LoadReport. After that, changing
' the status, toggling a treatment checkbox or pressing the report button goes through
' cmdReportClick, which validates and rebuilds the report. The patient behind the
' EpilegmenosAsthenis property must be set before Init, because both the query and the header read
' it.
Option Strict On
Option Explicit On
Imports System.Drawing
Public Class frmReportListAstheniRandevouX
    Implements MainWrk.IEpilogiAstheni
    ''' <summary>
    ''' Backing store for EpilegmenosAsthenis. LoadReport and TreatmentInit read it through the
    ''' property, passing Nothing as the caller.
    ''' </summary>
    Dim m_EpilegmenosAsthenis As MainWrk.cAsthenis

    ''' <summary>
    ''' Declared WithEvents so that Report_DetailBeforePrint can recolor each detail row while the
    ''' document is generated.
    ''' </summary>
    Private WithEvents Report As New ReportAsthenisRandevou
    ''' <summary>
    ''' Runs the appointment query and keeps the totals of its last run, which LoadReport copies
    ''' into the report footer.
    ''' </summary>
    Private objData As New MainWrk.cReportAstheneisRandevou(PubObjDB)
    ''' <summary>
    ''' Gate that keeps LoadReport from running before Init has finished filling the combo and
    ''' binding the preview.
    ''' </summary>
    Private AllowLoadReport As Boolean = False

    Public Sub Init()
        Application.DoEvents()
        LoadKatastaseisRandevouStoCombo()
        ' Set only after the combo is filled. Selecting the default item raises SelectionChanged,
        ' which calls cmdReportClick, and the early exit in LoadReport stops that call from
        ' building a half-initialised report.
        AllowLoadReport = True
        Me.PrintControl.PrintingSystem = Report.PrintingSystem
        LoadReport()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole report from the current form state: clears and refills the dataset, sets
    ''' the header label, practice and patient details, chart images and totals, then generates the
    ''' document. It validates again itself because Init calls it directly rather than through
    ''' cmdReportClick.
    ''' </summary>
    Public Sub LoadReport()
        Dim RandevouColor As Color
        Dim bmp As Bitmap
        If Me.AllowLoadReport = False Then
            Exit Sub
        End If
        If ValidateFields() = GenLib.modEnums.Validation.Failed Then
            Exit Sub
        End If
        ' Clears the dataset first, so rows from the previous run do not stay mixed with the new
        ' result.
        Report.ReportAstheneisRandevouDataset1.Clear()
        ' In full mode the range is Date.MinValue to Date.MaxValue, so the pickers are ignored and
        ' only the status and patient ID filter the rows.
        If optPliri.Checked = True Then
            Call objData.GetAsthenisRandevou(Date.MinValue, Date.MaxValue, CInt(cboKatastRandev.Value), Report.ReportAstheneisRandevouDataset1, EpilegmenosAsthenis(Nothing).ID)
        Else
            Call objData.GetAsthenisRandevou(dateApo.Value, dateEws.Value, CInt(cboKatastRandev.Value), Report.ReportAstheneisRandevouDataset1, EpilegmenosAsthenis(Nothing).ID)
        End If
        ' The period label is filled only when optPeriod is checked. If neither radio is checked,
        ' the query above still uses the pickers but the label is blanked.
        If optPeriod.Checked = True Then
            'Αν ζητήθηκε εύρος ημερομηνιών
            'Τότε προσθέτω στο στοιχείο Label της αναφοράς τις 
            'αντίστοιχες ημερομηνίες και το είδος του Ραντεβού
            Report.txtPeriodos.Text = modPublicVariables.rm.GetString("RPT_PERIOD_FROM") & dateApo.Value.ToLongDateString & modPublicVariables.rm.GetString("RPT_PERIOD_UNTIL") & dateEws.Value.ToLongDateString & modPublicVariables.rm.GetString("RPT_APOINTMENT") & cboKatastRandev.SelectedItem.ToString()
            ' Colors the period label with the same color as the matching combo item, so the
            ' printed header shows which status was chosen.
            If CInt(cboKatastRandev.Value) = MainWrk.modEnums.KatastasiRandevou.ParastathikeAllaDenIrthe Then
                RandevouColor = Color.Orange
            ElseIf CInt(cboKatastRandev.Value) = MainWrk.modEnums.KatastasiRandevou.DenHlthe Then
                RandevouColor = Color.Red
            ElseIf CInt(cboKatastRandev.Value) = MainWrk.modEnums.KatastasiRandevou.Ekremei Then
                RandevouColor = Color.Green
            ElseIf CInt(cboKatastRandev.Value) = CInt(MainWrk.modEnums.KatastasiRandevou.Olos) Then
                RandevouColor = Color.Blue
            End If
            Report.txtPeriodos.ForeColor = RandevouColor
        Else
            Report.txtPeriodos.Text = ""
        End If
        With Report
            ' Runs one preview command and hides a fixed set of preview toolbar commands, given by
            ' their numeric enum values. This is repeated on every rebuild.
            .PrintingSystem.ExecCommand(CType(48, DevExpress.XtraPrinting.PrintingSystemCommand), Nothing)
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
            .lblDate.Text = Now.Date.ToLongDateString
            .lblPageInfo.Format = modPublicVariables.rm.GetString("PAGE_NUMBER_OF")
            ' Practice details are reloaded from the database on every rebuild, so edits made
            ' elsewhere appear the next time the report is built.
            Dim objInfo As New MainWrk.cPracticeInfo(PubObjDB)
            objInfo.LoadPracticeInfoData()
            'Στοιχεία Ιατρού
            .lblIatros.Text = objInfo.Onoma & " " & objInfo.Eponimo
            .lblEidikotita.Text = objInfo.Eidikotita
            'Στοιχεία Διεύθυνσης Ιατρείου
            Dim strFields() As String = {objInfo.Dieftinsi, objInfo.Poli, objInfo.TK, objInfo.NomosPerioxi}
            ' Titles pair with fields by position, so only the postcode (third field) gets a label
            ' before its value.
            Dim strTitles() As String = {"", "", modPublicVariables.rm.GetString("POSTCODE"), ""}
            .lblDieftinsi.Text = GenLib.modShared.MakeSearatedString(strFields, strTitles, " : ", " - ")
            .lblEpikoinwnia.Text = objInfo.Alla
            Dim strFields1() As String = {objInfo.EMail, objInfo.Istoselida}
            Dim strTitles1() As String = {"E-Mail", modPublicVariables.rm.GetString("WEBPAGE")}
            .lblInternet.Text = GenLib.modShared.MakeSearatedString(strFields1, strTitles1, " : ", " - ")

            'Στοιχεία Ασθενή
            .lblPatientName.Text = String.Format("{0} {1}", Me.EpilegmenosAsthenis(Nothing).Onoma, Me.EpilegmenosAsthenis(Nothing).Eponimo)

        End With

        With Me.PrintBarManager
            .AllowCustomization = False
            .AllowMoveBarOnToolbar = False
            .AllowQuickCustomization = False
        End With


        ' The footer bands follow the three checkboxes. A hidden band keeps its last image,
        ' because images are only refreshed for checked boxes below.
        Report.GroupFooterYparxousaKatastasi.Visible = Me.chExistingTreatment.Checked
        Report.GroupFooterSxedioTherapeias.Visible = Me.chTreatmentPlan.Checked
        Report.GroupFooterAllouIatrou.Visible = Me.chOtherDoctorTreatment.Checked

        ' All three blocks render into the same PicChart. Each block must scale and copy the image
        ' before the next TreatmentInit call overwrites PicChart.Image.
        If Me.chExistingTreatment.Checked = True Then
            TreatmentInit(MainWrk.modEnums.TreatmentCategory.ExistingCase)
            ' Scales to the report control size minus 19 in each direction. For example, a 300×200
            ' control gets a 281×181 image. The scaled result is copied into a new Bitmap so the
            ' Using block can dispose the intermediate image.
            Using scaled As Image = GenLib.modShared.GetScaledBitmap(CType(Me.PicChart.Image, Bitmap), New Size(Report.XrPicChartYparxousa.Width - 19, Report.XrPicChartYparxousa.Height - 19))
                bmp = New Bitmap(scaled)
            End Using
            ' Disposes the image from the previous rebuild before replacing it, so repeated
            ' reloads do not keep old bitmaps alive.
            If Report.XrPicChartYparxousa.Image IsNot Nothing Then Report.XrPicChartYparxousa.Image.Dispose()
            Report.XrPicChartYparxousa.Image = bmp
        End If
        If Me.chTreatmentPlan.Checked = True Then
            TreatmentInit(MainWrk.modEnums.TreatmentCategory.TheraphyPlan)
            Using scaled As Image = GenLib.modShared.GetScaledBitmap(CType(Me.PicChart.Image, Bitmap), New Size(Report.XrPicChartSxedio.Width - 19, Report.XrPicChartSxedio.Height - 19))
                bmp = New Bitmap(scaled)
            End Using
            If Report.XrPicChartSxedio.Image IsNot Nothing Then Report.XrPicChartSxedio.Image.Dispose()
            Report.XrPicChartSxedio.Image = bmp
        End If
        If Me.chOtherDoctorTreatment.Checked = True Then
            TreatmentInit(MainWrk.modEnums.TreatmentCategory.TheraphyOfOthers)
            Using scaled As Image = GenLib.modShared.GetScaledBitmap(CType(Me.PicChart.Image, Bitmap), New Size(Report.XrPicChartAllouIatrou.Width - 19, Report.XrPicChartAllouIatrou.Height - 19))
                bmp = New Bitmap(scaled)
            End Using
            If Report.XrPicChartAllouIatrou.Image IsNot Nothing Then Report.XrPicChartAllouIatrou.Image.Dispose()
            Report.XrPicChartAllouIatrou.Image = bmp
        End If

        ' These totals come from objData as filled by the GetAsthenisRandevou call above, so this
        ' block must stay after the query.
        Report.txtTotalAstheneis.Text = objData.TotalAstheneis.ToString
        Report.txtTotalRandevou.Text = objData.SumTotalRandevou.ToString
        Report.txtTotalPragm.Text = objData.TotalPragmatopoiithikan.ToString
        Report.txtTotalEkk.Text = objData.TotalEkkremoun.ToString
        Report.txtTotalDen.Text = objData.TotalDenProsilthan.ToString
        'Δημιουργούμε το Document για να εμφανιστεί
        Report.CreateDocument(True)

    End Sub
    ''' <summary>
    ''' Adds four status items in a fixed order: all appointments, Ekremei, DenHlthe, then
    ''' ParastathikeAllaDenIrthe. Each item has its own text color. BeginUpdate and EndUpdate
    ''' bracket the additions.
    ''' </summary>
    Private Sub LoadKatastaseisRandevouStoCombo()
        Me.cboKatastRandev.BeginUpdate()

        Dim itmAllRandevou As New Infragistics.Win.ValueListItem
        With itmAllRandevou
            ' Only this value is wrapped in CInt. The others are stored as enum values, but every
            ' reader converts with CInt, so both kinds compare the same.
            .DataValue = CInt(MainWrk.modEnums.KatastasiRandevou.Olos)
            .Appearance.ForeColor = Color.Blue
            .DisplayText = modPublicVariables.rm.GetString("RPT_ALL_APPOINTMENTS")
        End With
        Me.cboKatastRandev.Items.Add(itmAllRandevou)

        Dim itmYeristheKalws As New Infragistics.Win.ValueListItem
        With itmYeristheKalws
            .DataValue = MainWrk.modEnums.KatastasiRandevou.Ekremei
            .Appearance.ForeColor = Color.Green
            .DisplayText = modPublicVariables.rm.GetString("RPT_COMPLETED")
        End With
        Me.cboKatastRandev.Items.Add(itmYeristheKalws)


        Dim itmDenHlthe As New Infragistics.Win.ValueListItem
        With itmDenHlthe
            .DataValue = MainWrk.modEnums.KatastasiRandevou.DenHlthe
            .Appearance.ForeColor = Color.Red
            .DisplayText = modPublicVariables.rm.GetString("RPT_PENDING")
        End With
        Me.cboKatastRandev.Items.Add(itmDenHlthe)

        Dim ItemParastathikeAllaDenIrthe As New Infragistics.Win.ValueListItem
        With ItemParastathikeAllaDenIrthe
            .DataValue = MainWrk.modEnums.KatastasiRandevou.ParastathikeAllaDenIrthe
            .Appearance.ForeColor = Color.Orange
            .DisplayText = modPublicVariables.rm.GetString("RPT_NO_ARRIVE")
        End With
        Me.cboKatastRandev.Items.Add(ItemParastathikeAllaDenIrthe)

        ' Index 2 is the third item added, DenHlthe, which becomes the default status filter.
        cboKatastRandev.SelectedIndex = 2

        Me.cboKatastRandev.EndUpdate()

    End Sub
    ''' <summary>
    ''' Matches the combo's text color to the selected status, then rebuilds the report. Before Init
    ''' sets the gate, the rebuild stops at the check at the top of LoadReport.
    ''' </summary>
    Private Sub cboKatastRandev_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKatastRandev.SelectionChanged
        If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = CInt(MainWrk.modEnums.KatastasiRandevou.Olos) Then
            Me.cboKatastRandev.ForeColor = Color.Blue
        End If
        If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = MainWrk.modEnums.KatastasiRandevou.DenHlthe Then
            Me.cboKatastRandev.ForeColor = Color.Red
        End If
        If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = MainWrk.modEnums.KatastasiRandevou.Ekremei Then
            Me.cboKatastRandev.ForeColor = Color.Green
        End If
        If CInt(Me.cboKatastRandev.SelectedItem.DataValue) = MainWrk.modEnums.KatastasiRandevou.ParastathikeAllaDenIrthe Then
            Me.cboKatastRandev.ForeColor = Color.Orange
        End If
        Me.cmdReportClick()
    End Sub
    Private Function ValidateFields() As GenLib.modEnums.Validation
        ' The pickers' text is compared, not their values. With the short format the time is
        ' dropped, so equal days pass. This is skipped in full-history mode, where the pickers are
        ' disabled and unused.
        If Not optPliri.Checked AndAlso (CDate(dateEws.Text) < CDate(dateApo.Text)) Then
            MsgBox(modPublicVariables.rm.GetString("END_BIG_EQUAL_THAN_START_DATE"), MsgBoxStyle.Exclamation, PubAppName)
            Return GenLib.modEnums.Validation.Failed
        End If
        Return GenLib.modEnums.Validation.Success
    End Function
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Try
            cmdReportClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Shared entry point for the button, the combo and the checkboxes. It shows a wait cursor,
    ''' validates the dates, then calls LoadReport, and it reports any exception itself.
    ''' </summary>
    Private Sub cmdReportClick()
        Try
            Cursor.Current = Cursors.WaitCursor
            If ValidateFields() = GenLib.modEnums.Validation.Failed Then
                Exit Sub
            End If
            Call LoadReport()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' Restores the cursor on every path, including the early exit after a failed
            ' validation.
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The date pickers are editable only when optPliri is unchecked, which matches the mode where
    ''' LoadReport passes their values to the query.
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
    Private Sub frmReportListAstheniRandevouX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PrintBarManager.MainMenu.Visible = False
        PubObjFrm.LoadFormPosition(Me)
        LoadOptionsButtons()
    End Sub
    Private Sub LoadOptionsButtons()
        ' Restores the radio choice from My.Settings. Setting Checked fires opt_CheckedChanged,
        ' which updates the pickers and writes both settings back.
        Dim blnPliri As Boolean = My.Settings.frmReportListAsthenwnRandevouXPliri
        Dim blnPeriod As Boolean = My.Settings.frmReportListAsthenwnRandevouPeriod
        optPliri.Checked = blnPliri
        optPeriod.Checked = blnPeriod
    End Sub
    ''' <summary>
    ''' Handles both radios. After every change it saves the current pair to My.Settings, so the
    ''' next form load restores the same mode.
    ''' </summary>
    Private Sub opt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPliri.CheckedChanged, optPeriod.CheckedChanged
        VisibleControls()
        My.Settings.frmReportListAsthenwnRandevouXPliri = Me.optPliri.Checked
        My.Settings.frmReportListAsthenwnRandevouPeriod = Me.optPeriod.Checked
    End Sub
    Private Sub frmReportListAstheniRandevouX_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub
    ''' <summary>
    ''' Runs for each detail row while the document is built. It colors start, notes and end text by
    ''' the row's Katastasi value, using the same status colors as the combo.
    ''' </summary>
    Private Sub Report_DetailBeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Report.DetailBeforePrint
        Dim RandevouColor As Color
        ' A non-numeric Katastasi, such as a database null, skips the row, and the three fields
        ' keep whatever color they already had.
        If Not IsNumeric(Report.GetCurrentColumnValue("Katastasi")) Then
            Exit Sub
        End If
        If CInt(Report.GetCurrentColumnValue("Katastasi")) = MainWrk.modEnums.KatastasiRandevou.ParastathikeAllaDenIrthe Then
            RandevouColor = Color.Orange
        ElseIf CInt(Report.GetCurrentColumnValue("Katastasi")) = MainWrk.modEnums.KatastasiRandevou.DenHlthe Then
            RandevouColor = Color.Red
        ElseIf CInt(Report.GetCurrentColumnValue("Katastasi")) = MainWrk.modEnums.KatastasiRandevou.Ekremei Then
            RandevouColor = Color.Green
        End If
        Report.txtEnarksi.ForeColor = RandevouColor
        Report.txtSimeioseis.ForeColor = RandevouColor
        Report.txtLiksi.ForeColor = RandevouColor
    End Sub
    ''' <summary>
    ''' The intCaller argument is not used. The setter also copies the patient into
    ''' modPublicVariables.PubEpilegmenosAsthenis, so other code sees the same selection.
    ''' </summary>
    Public Property EpilegmenosAsthenis(ByVal intCaller As MainWrk.modEnums.Source) As MainWrk.cAsthenis Implements MainWrk.IEpilogiAstheni.EpilegmenosAsthenis
        Get
            Return m_EpilegmenosAsthenis
        End Get
        Set(ByVal Value As MainWrk.cAsthenis)
            modPublicVariables.PubEpilegmenosAsthenis = Value
            m_EpilegmenosAsthenis = Value
        End Set
    End Property
    ''' <summary>
    ''' Draws the patient's work for one treatment category onto PicChart. The steps run in a fixed
    ''' order: load the chart data, attach the picture box and canvas, create images and graphics,
    ''' set patient and database, load the teeth, then draw the treatments.
    ''' </summary>
    Public Sub TreatmentInit(ByVal TreatmentCategory As MainWrk.modEnums.TreatmentCategory)
        Dim obj As New MainWrk.cTreatmentDesigner(modPublicVariables.rm)
        obj.SelectedTreatmentCategory = TreatmentCategory
        obj.MapsPath = modPublicVariables.PubAppPath & "\Maps\"
        'Φορτώνουμε όλα τα στοιχεία του οδοντογράμματος.
        obj.LoadAllWhole()
        obj.PictureBox = Me.PicChart
        'Φορτώνουμε από το αρχείο image του καμβά.
        obj.CanvasFileName = obj.MapsPath & "Canvas"
        'Δημιουργούμε το εικονίδια
        obj.CreateImageObjects()
        'Δημιουργουμε τα graphics
        obj.CreateGraphics()
        obj.Asthenis = Me.EpilegmenosAsthenis(Nothing)
        obj.oDB = PubObjDB
        'Επιστρέφει τον πίνακα με τα δόντια
        obj.LoadToothCollection(PubToothCollection)
        'Σχεδιάζει εργασίες στο οδοντγράμμα
        obj.DrawPatientTreatment()
        ' PicChart.Image is set before scaling and drawing the active image. LoadReport reads
        ' PicChart.Image right after this method returns, to copy it into the report.
        Me.PicChart.Image = obj.ImageWithWorks
        obj.ScalePictureBox(Me.PicChart.Width, Me.PicChart.Height, MainWrk.modEnums.TreatmentPlanContainerStyle.AllTeeth)
        'Εδώ επιλέγουμε το σύνολο των δοντιών
        obj.DrawActiveImage()

    End Sub
    ''' <summary>
    ''' Toggling any of the three treatment checkboxes rebuilds the report, so the footer bands and
    ''' chart images follow the boxes at once.
    ''' </summary>
    Private Sub chTreatment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chExistingTreatment.CheckedChanged, chOtherDoctorTreatment.CheckedChanged, chTreatmentPlan.CheckedChanged
        Try
            cmdReportClick()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub
End Class
