Imports DevExpress.XtraReports.UI
Imports System.ComponentModel

Partial Public Class ReportAsthenisRandevou
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Overriden to insert disposing logic
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'This member is required by the VS designer
    Private components As System.ComponentModel.IContainer

#Region "Declarations"
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtEnarksi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtKatastasi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtPeriodos As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtLiksi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtSimeioseis As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents XrPanel2 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel13 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel15 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel17 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtTotalAstheneis As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtTotalRandevou As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtTotalPragm As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtTotalEkk As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtTotalDen As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents lblPatientName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblInternet As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEpikoinwnia As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDieftinsi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEidikotita As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblIatros As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupFooterYparxousaKatastasi As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents GroupFooterSxedioTherapeias As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents GroupFooterAllouIatrou As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrPicChartYparxousa As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrPicChartSxedio As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine4 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrPicChartAllouIatrou As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLabel18 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine5 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents ReportAstheneisRandevouDataset1 As MainWrk.ReportAstheneisRandevouDataset
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
#End Region

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportAsthenisRandevou))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel
        Me.txtKatastasi = New DevExpress.XtraReports.UI.XRLabel
        Me.txtSimeioseis = New DevExpress.XtraReports.UI.XRLabel
        Me.txtEnarksi = New DevExpress.XtraReports.UI.XRLabel
        Me.txtLiksi = New DevExpress.XtraReports.UI.XRLabel
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel
        Me.txtPeriodos = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.lblInternet = New DevExpress.XtraReports.UI.XRLabel
        Me.lblEpikoinwnia = New DevExpress.XtraReports.UI.XRLabel
        Me.lblDieftinsi = New DevExpress.XtraReports.UI.XRLabel
        Me.lblEidikotita = New DevExpress.XtraReports.UI.XRLabel
        Me.lblIatros = New DevExpress.XtraReports.UI.XRLabel
        Me.lblPatientName = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine
        Me.XrPanel2 = New DevExpress.XtraReports.UI.XRPanel
        Me.txtTotalDen = New DevExpress.XtraReports.UI.XRLabel
        Me.txtTotalEkk = New DevExpress.XtraReports.UI.XRLabel
        Me.txtTotalPragm = New DevExpress.XtraReports.UI.XRLabel
        Me.txtTotalRandevou = New DevExpress.XtraReports.UI.XRLabel
        Me.txtTotalAstheneis = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel17 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel
        Me.GroupFooterYparxousaKatastasi = New DevExpress.XtraReports.UI.GroupFooterBand
        Me.XrPicChartYparxousa = New DevExpress.XtraReports.UI.XRPictureBox
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine
        Me.GroupFooterSxedioTherapeias = New DevExpress.XtraReports.UI.GroupFooterBand
        Me.XrPicChartSxedio = New DevExpress.XtraReports.UI.XRPictureBox
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine4 = New DevExpress.XtraReports.UI.XRLine
        Me.GroupFooterAllouIatrou = New DevExpress.XtraReports.UI.GroupFooterBand
        Me.XrPicChartAllouIatrou = New DevExpress.XtraReports.UI.XRPictureBox
        Me.XrLabel18 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine5 = New DevExpress.XtraReports.UI.XRLine
        Me.ReportAstheneisRandevouDataset1 = New MainWrk.ReportAstheneisRandevouDataset
        CType(Me.ReportAstheneisRandevouDataset1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel1})
        Me.Detail.Height = 30
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPanel1
        '
        resources.ApplyResources(Me.XrPanel1, "XrPanel1")
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.txtKatastasi, Me.txtSimeioseis, Me.txtEnarksi, Me.txtLiksi})
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'txtKatastasi
        '
        Me.txtKatastasi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisRandevou.Katastasi", "")})
        resources.ApplyResources(Me.txtKatastasi, "txtKatastasi")
        Me.txtKatastasi.Name = "txtKatastasi"
        Me.txtKatastasi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtKatastasi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Me.txtKatastasi.Visible = False
        '
        'txtSimeioseis
        '
        Me.txtSimeioseis.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisRandevou.Simioseis", "")})
        resources.ApplyResources(Me.txtSimeioseis, "txtSimeioseis")
        Me.txtSimeioseis.Multiline = True
        Me.txtSimeioseis.Name = "txtSimeioseis"
        Me.txtSimeioseis.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtSimeioseis.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'txtEnarksi
        '
        Me.txtEnarksi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisRandevou.Enarksi", "{0:f}")})
        resources.ApplyResources(Me.txtEnarksi, "txtEnarksi")
        Me.txtEnarksi.Name = "txtEnarksi"
        Me.txtEnarksi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtEnarksi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'txtLiksi
        '
        Me.txtLiksi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisRandevou.Liksi", "{0:f}")})
        resources.ApplyResources(Me.txtLiksi, "txtLiksi")
        Me.txtLiksi.Name = "txtLiksi"
        Me.txtLiksi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtLiksi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel10, Me.XrLabel9, Me.XrLabel8, Me.XrLabel7, Me.XrLabel6, Me.XrLabel5, Me.XrLabel4, Me.XrLabel3, Me.XrLabel2, Me.txtPeriodos, Me.XrLabel1, Me.XrLine3})
        Me.PageHeader.Height = 78
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.PageHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel10
        '
        resources.ApplyResources(Me.XrLabel10, "XrLabel10")
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel9
        '
        resources.ApplyResources(Me.XrLabel9, "XrLabel9")
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel8
        '
        resources.ApplyResources(Me.XrLabel8, "XrLabel8")
        Me.XrLabel8.Multiline = True
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel7
        '
        resources.ApplyResources(Me.XrLabel7, "XrLabel7")
        Me.XrLabel7.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel7.BorderWidth = 1
        Me.XrLabel7.CanGrow = False
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel6
        '
        resources.ApplyResources(Me.XrLabel6, "XrLabel6")
        Me.XrLabel6.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel6.BorderWidth = 1
        Me.XrLabel6.CanGrow = False
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel5
        '
        resources.ApplyResources(Me.XrLabel5, "XrLabel5")
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel4
        '
        resources.ApplyResources(Me.XrLabel4, "XrLabel4")
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel3
        '
        resources.ApplyResources(Me.XrLabel3, "XrLabel3")
        Me.XrLabel3.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel3.BorderWidth = 1
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel2
        '
        resources.ApplyResources(Me.XrLabel2, "XrLabel2")
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'txtPeriodos
        '
        resources.ApplyResources(Me.txtPeriodos, "txtPeriodos")
        Me.txtPeriodos.Name = "txtPeriodos"
        Me.txtPeriodos.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtPeriodos.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel1
        '
        resources.ApplyResources(Me.XrLabel1, "XrLabel1")
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLine3
        '
        Me.XrLine3.BorderWidth = 2
        resources.ApplyResources(Me.XrLine3, "XrLine3")
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblDate, Me.lblPageInfo})
        Me.PageFooter.Height = 19
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.PageFooter.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblPageInfo
        '
        resources.ApplyResources(Me.lblPageInfo, "lblPageInfo")
        Me.lblPageInfo.Name = "lblPageInfo"
        Me.lblPageInfo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblPageInfo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'lblTitle
        '
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTitle.StylePriority.UseFont = False
        Me.lblTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblInternet, Me.lblEpikoinwnia, Me.lblDieftinsi, Me.lblEidikotita, Me.lblIatros, Me.lblPatientName, Me.lblTitle})
        Me.ReportHeader.Height = 176
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.ReportHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'lblInternet
        '
        resources.ApplyResources(Me.lblInternet, "lblInternet")
        Me.lblInternet.Name = "lblInternet"
        Me.lblInternet.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblInternet.StylePriority.UseForeColor = False
        Me.lblInternet.StylePriority.UseTextAlignment = False
        Me.lblInternet.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblEpikoinwnia
        '
        resources.ApplyResources(Me.lblEpikoinwnia, "lblEpikoinwnia")
        Me.lblEpikoinwnia.Name = "lblEpikoinwnia"
        Me.lblEpikoinwnia.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEpikoinwnia.StylePriority.UseForeColor = False
        Me.lblEpikoinwnia.StylePriority.UseTextAlignment = False
        Me.lblEpikoinwnia.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblDieftinsi
        '
        resources.ApplyResources(Me.lblDieftinsi, "lblDieftinsi")
        Me.lblDieftinsi.Name = "lblDieftinsi"
        Me.lblDieftinsi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDieftinsi.StylePriority.UseForeColor = False
        Me.lblDieftinsi.StylePriority.UseTextAlignment = False
        Me.lblDieftinsi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblEidikotita
        '
        resources.ApplyResources(Me.lblEidikotita, "lblEidikotita")
        Me.lblEidikotita.Name = "lblEidikotita"
        Me.lblEidikotita.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEidikotita.StylePriority.UseFont = False
        Me.lblEidikotita.StylePriority.UseForeColor = False
        Me.lblEidikotita.StylePriority.UseTextAlignment = False
        Me.lblEidikotita.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblIatros
        '
        resources.ApplyResources(Me.lblIatros, "lblIatros")
        Me.lblIatros.Name = "lblIatros"
        Me.lblIatros.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblIatros.StylePriority.UseFont = False
        Me.lblIatros.StylePriority.UseForeColor = False
        Me.lblIatros.StylePriority.UseTextAlignment = False
        Me.lblIatros.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblPatientName
        '
        resources.ApplyResources(Me.lblPatientName, "lblPatientName")
        Me.lblPatientName.Name = "lblPatientName"
        Me.lblPatientName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblPatientName.StylePriority.UseFont = False
        Me.lblPatientName.StylePriority.UseForeColor = False
        Me.lblPatientName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine1, Me.XrPanel2})
        Me.ReportFooter.Height = 38
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.ReportFooter.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLine1
        '
        Me.XrLine1.BorderWidth = 2
        resources.ApplyResources(Me.XrLine1, "XrLine1")
        Me.XrLine1.LineWidth = 2
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'XrPanel2
        '
        resources.ApplyResources(Me.XrPanel2, "XrPanel2")
        Me.XrPanel2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.txtTotalDen, Me.txtTotalEkk, Me.txtTotalPragm, Me.txtTotalRandevou, Me.txtTotalAstheneis, Me.XrLabel17, Me.XrLabel16, Me.XrLabel15, Me.XrLabel14, Me.XrLabel13})
        Me.XrPanel2.Name = "XrPanel2"
        Me.XrPanel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'txtTotalDen
        '
        resources.ApplyResources(Me.txtTotalDen, "txtTotalDen")
        Me.txtTotalDen.Name = "txtTotalDen"
        Me.txtTotalDen.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtTotalDen.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'txtTotalEkk
        '
        resources.ApplyResources(Me.txtTotalEkk, "txtTotalEkk")
        Me.txtTotalEkk.Name = "txtTotalEkk"
        Me.txtTotalEkk.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtTotalEkk.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'txtTotalPragm
        '
        resources.ApplyResources(Me.txtTotalPragm, "txtTotalPragm")
        Me.txtTotalPragm.Name = "txtTotalPragm"
        Me.txtTotalPragm.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtTotalPragm.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'txtTotalRandevou
        '
        resources.ApplyResources(Me.txtTotalRandevou, "txtTotalRandevou")
        Me.txtTotalRandevou.Name = "txtTotalRandevou"
        Me.txtTotalRandevou.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtTotalRandevou.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'txtTotalAstheneis
        '
        resources.ApplyResources(Me.txtTotalAstheneis, "txtTotalAstheneis")
        Me.txtTotalAstheneis.Name = "txtTotalAstheneis"
        Me.txtTotalAstheneis.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtTotalAstheneis.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.txtTotalAstheneis.Visible = False
        '
        'XrLabel17
        '
        resources.ApplyResources(Me.XrLabel17, "XrLabel17")
        Me.XrLabel17.Name = "XrLabel17"
        Me.XrLabel17.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel17.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel16
        '
        resources.ApplyResources(Me.XrLabel16, "XrLabel16")
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel16.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel15
        '
        resources.ApplyResources(Me.XrLabel15, "XrLabel15")
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel14
        '
        resources.ApplyResources(Me.XrLabel14, "XrLabel14")
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel13
        '
        resources.ApplyResources(Me.XrLabel13, "XrLabel13")
        Me.XrLabel13.Name = "XrLabel13"
        Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrLabel13.Visible = False
        '
        'GroupFooterYparxousaKatastasi
        '
        Me.GroupFooterYparxousaKatastasi.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPicChartYparxousa, Me.XrLabel11, Me.XrLine2})
        Me.GroupFooterYparxousaKatastasi.Height = 459
        Me.GroupFooterYparxousaKatastasi.KeepTogether = True
        Me.GroupFooterYparxousaKatastasi.Name = "GroupFooterYparxousaKatastasi"
        Me.GroupFooterYparxousaKatastasi.Visible = False
        '
        'XrPicChartYparxousa
        '
        Me.XrPicChartYparxousa.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrPicChartYparxousa.BorderWidth = 0
        resources.ApplyResources(Me.XrPicChartYparxousa, "XrPicChartYparxousa")
        Me.XrPicChartYparxousa.Name = "XrPicChartYparxousa"
        Me.XrPicChartYparxousa.StylePriority.UseBorders = False
        Me.XrPicChartYparxousa.StylePriority.UseBorderWidth = False
        '
        'XrLabel11
        '
        resources.ApplyResources(Me.XrLabel11, "XrLabel11")
        Me.XrLabel11.Name = "XrLabel11"
        Me.XrLabel11.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel11.StylePriority.UseFont = False
        Me.XrLabel11.StylePriority.UseForeColor = False
        '
        'XrLine2
        '
        Me.XrLine2.BorderWidth = 2
        resources.ApplyResources(Me.XrLine2, "XrLine2")
        Me.XrLine2.LineWidth = 2
        Me.XrLine2.Name = "XrLine2"
        Me.XrLine2.StylePriority.UseBorderWidth = False
        Me.XrLine2.StylePriority.UseForeColor = False
        '
        'GroupFooterSxedioTherapeias
        '
        Me.GroupFooterSxedioTherapeias.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPicChartSxedio, Me.XrLabel12, Me.XrLine4})
        Me.GroupFooterSxedioTherapeias.Height = 459
        Me.GroupFooterSxedioTherapeias.KeepTogether = True
        Me.GroupFooterSxedioTherapeias.Level = 1
        Me.GroupFooterSxedioTherapeias.Name = "GroupFooterSxedioTherapeias"
        Me.GroupFooterSxedioTherapeias.Visible = False
        '
        'XrPicChartSxedio
        '
        Me.XrPicChartSxedio.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrPicChartSxedio.BorderWidth = 0
        resources.ApplyResources(Me.XrPicChartSxedio, "XrPicChartSxedio")
        Me.XrPicChartSxedio.Name = "XrPicChartSxedio"
        Me.XrPicChartSxedio.StylePriority.UseBorders = False
        Me.XrPicChartSxedio.StylePriority.UseBorderWidth = False
        '
        'XrLabel12
        '
        resources.ApplyResources(Me.XrLabel12, "XrLabel12")
        Me.XrLabel12.Name = "XrLabel12"
        Me.XrLabel12.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel12.StylePriority.UseFont = False
        Me.XrLabel12.StylePriority.UseForeColor = False
        '
        'XrLine4
        '
        Me.XrLine4.BorderWidth = 2
        resources.ApplyResources(Me.XrLine4, "XrLine4")
        Me.XrLine4.LineWidth = 2
        Me.XrLine4.Name = "XrLine4"
        Me.XrLine4.StylePriority.UseBorderWidth = False
        Me.XrLine4.StylePriority.UseForeColor = False
        '
        'GroupFooterAllouIatrou
        '
        Me.GroupFooterAllouIatrou.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPicChartAllouIatrou, Me.XrLabel18, Me.XrLine5})
        Me.GroupFooterAllouIatrou.Height = 459
        Me.GroupFooterAllouIatrou.KeepTogether = True
        Me.GroupFooterAllouIatrou.Level = 2
        Me.GroupFooterAllouIatrou.Name = "GroupFooterAllouIatrou"
        Me.GroupFooterAllouIatrou.Visible = False
        '
        'XrPicChartAllouIatrou
        '
        Me.XrPicChartAllouIatrou.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrPicChartAllouIatrou.BorderWidth = 0
        resources.ApplyResources(Me.XrPicChartAllouIatrou, "XrPicChartAllouIatrou")
        Me.XrPicChartAllouIatrou.Name = "XrPicChartAllouIatrou"
        Me.XrPicChartAllouIatrou.StylePriority.UseBorders = False
        Me.XrPicChartAllouIatrou.StylePriority.UseBorderWidth = False
        '
        'XrLabel18
        '
        resources.ApplyResources(Me.XrLabel18, "XrLabel18")
        Me.XrLabel18.Name = "XrLabel18"
        Me.XrLabel18.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel18.StylePriority.UseFont = False
        Me.XrLabel18.StylePriority.UseForeColor = False
        '
        'XrLine5
        '
        Me.XrLine5.BorderWidth = 2
        resources.ApplyResources(Me.XrLine5, "XrLine5")
        Me.XrLine5.LineWidth = 2
        Me.XrLine5.Name = "XrLine5"
        Me.XrLine5.StylePriority.UseBorderWidth = False
        Me.XrLine5.StylePriority.UseForeColor = False
        '
        'ReportAstheneisRandevouDataset1
        '
        Me.ReportAstheneisRandevouDataset1.DataSetName = "ReportAstheneisRandevouDataset"
        Me.ReportAstheneisRandevouDataset1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.ReportAstheneisRandevouDataset1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ReportAsthenisRandevou
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportHeader, Me.ReportFooter, Me.GroupFooterYparxousaKatastasi, Me.GroupFooterSxedioTherapeias, Me.GroupFooterAllouIatrou})
        Me.DataMember = "ReportAstheneisRandevou"
        Me.DataSource = Me.ReportAstheneisRandevouDataset1
        Me.Margins = New System.Drawing.Printing.Margins(30, 25, 50, 50)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Version = "8.1"
        CType(Me.ReportAstheneisRandevouDataset1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
