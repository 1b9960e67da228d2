<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportOdontiatrikesErgasiesSynola
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the DevExpress Report Designer
    'It can be modified using the DevExpress Report Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportOdontiatrikesErgasiesSynola))
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary4 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary5 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.txtPlithosMeXrewsi = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtPlithos = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtMesiXrewsi = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtSynolikiXrewsi = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtPeriodos = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSynolikiXrewsi = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrPanel2 = New DevExpress.XtraReports.UI.XRPanel()
        Me.txtMesiXrewsiSum = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtPlithosMeXrewsiSum = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtSynolikiXrewsiSum = New DevExpress.XtraReports.UI.XRLabel()
        Me.totalXrewseis = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSynola = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportOdontiatrikesErgasiesSynolaDataset1 = New MainWrk.ReportOdontiatrikesErgasiesSynolaDataset()
        CType(Me.ReportOdontiatrikesErgasiesSynolaDataset1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel1})
        Me.Detail.Height = 30
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        resources.ApplyResources(Me.Detail, "Detail")
        '
        'XrPanel1
        '
        resources.ApplyResources(Me.XrPanel1, "XrPanel1")
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.txtPlithosMeXrewsi, Me.XrLabel1, Me.txtPlithos, Me.txtMesiXrewsi, Me.txtSynolikiXrewsi})
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'txtPlithosMeXrewsi
        '
        Me.txtPlithosMeXrewsi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportOdontiatrikesErgasiesSynola.TreatWithPriceCount", "")})
        resources.ApplyResources(Me.txtPlithosMeXrewsi, "txtPlithosMeXrewsi")
        Me.txtPlithosMeXrewsi.Multiline = True
        Me.txtPlithosMeXrewsi.Name = "txtPlithosMeXrewsi"
        Me.txtPlithosMeXrewsi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtPlithosMeXrewsi.StylePriority.UseTextAlignment = False
        '
        'XrLabel1
        '
        Me.XrLabel1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportOdontiatrikesErgasiesSynola.Description", "")})
        resources.ApplyResources(Me.XrLabel1, "XrLabel1")
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'txtPlithos
        '
        Me.txtPlithos.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportOdontiatrikesErgasiesSynola.TreatAllCount", "")})
        resources.ApplyResources(Me.txtPlithos, "txtPlithos")
        Me.txtPlithos.Multiline = True
        Me.txtPlithos.Name = "txtPlithos"
        Me.txtPlithos.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtPlithos.StylePriority.UseTextAlignment = False
        '
        'txtMesiXrewsi
        '
        resources.ApplyResources(Me.txtMesiXrewsi, "txtMesiXrewsi")
        Me.txtMesiXrewsi.Name = "txtMesiXrewsi"
        Me.txtMesiXrewsi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtMesiXrewsi.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary1, "XrSummary1")
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.Custom
        XrSummary1.IgnoreNullValues = True
        Me.txtMesiXrewsi.Summary = XrSummary1
        '
        'txtSynolikiXrewsi
        '
        Me.txtSynolikiXrewsi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportOdontiatrikesErgasiesSynola.PriceTotal", "{0:c}")})
        resources.ApplyResources(Me.txtSynolikiXrewsi, "txtSynolikiXrewsi")
        Me.txtSynolikiXrewsi.Name = "txtSynolikiXrewsi"
        Me.txtSynolikiXrewsi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtSynolikiXrewsi.StylePriority.UseTextAlignment = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel3, Me.txtPeriodos, Me.XrLabel7, Me.XrLabel6, Me.lblSynolikiXrewsi, Me.XrLabel4, Me.XrLine1})
        Me.PageHeader.Height = 60
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        resources.ApplyResources(Me.PageHeader, "PageHeader")
        '
        'XrLabel3
        '
        resources.ApplyResources(Me.XrLabel3, "XrLabel3")
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        '
        'txtPeriodos
        '
        resources.ApplyResources(Me.txtPeriodos, "txtPeriodos")
        Me.txtPeriodos.Name = "txtPeriodos"
        Me.txtPeriodos.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel7
        '
        resources.ApplyResources(Me.XrLabel7, "XrLabel7")
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel6
        '
        resources.ApplyResources(Me.XrLabel6, "XrLabel6")
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        '
        'lblSynolikiXrewsi
        '
        resources.ApplyResources(Me.lblSynolikiXrewsi, "lblSynolikiXrewsi")
        Me.lblSynolikiXrewsi.Name = "lblSynolikiXrewsi"
        Me.lblSynolikiXrewsi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSynolikiXrewsi.StylePriority.UseTextAlignment = False
        '
        'XrLabel4
        '
        resources.ApplyResources(Me.XrLabel4, "XrLabel4")
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        '
        'XrLine1
        '
        Me.XrLine1.BorderWidth = 1
        resources.ApplyResources(Me.XrLine1, "XrLine1")
        Me.XrLine1.LineWidth = 2
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblPageInfo, Me.lblDate})
        Me.PageFooter.Height = 20
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        resources.ApplyResources(Me.PageFooter, "PageFooter")
        '
        'lblPageInfo
        '
        resources.ApplyResources(Me.lblPageInfo, "lblPageInfo")
        Me.lblPageInfo.Name = "lblPageInfo"
        Me.lblPageInfo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel2})
        Me.ReportHeader.Height = 47
        Me.ReportHeader.Name = "ReportHeader"
        resources.ApplyResources(Me.ReportHeader, "ReportHeader")
        '
        'XrLabel2
        '
        resources.ApplyResources(Me.XrLabel2, "XrLabel2")
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel2, Me.lblSynola})
        Me.ReportFooter.Height = 33
        Me.ReportFooter.Name = "ReportFooter"
        resources.ApplyResources(Me.ReportFooter, "ReportFooter")
        '
        'XrPanel2
        '
        resources.ApplyResources(Me.XrPanel2, "XrPanel2")
        Me.XrPanel2.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrPanel2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.txtMesiXrewsiSum, Me.txtPlithosMeXrewsiSum, Me.txtSynolikiXrewsiSum, Me.totalXrewseis})
        Me.XrPanel2.Name = "XrPanel2"
        Me.XrPanel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'txtMesiXrewsiSum
        '
        resources.ApplyResources(Me.txtMesiXrewsiSum, "txtMesiXrewsiSum")
        Me.txtMesiXrewsiSum.Name = "txtMesiXrewsiSum"
        Me.txtMesiXrewsiSum.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtMesiXrewsiSum.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary2, "XrSummary2")
        Me.txtMesiXrewsiSum.Summary = XrSummary2
        '
        'txtPlithosMeXrewsiSum
        '
        resources.ApplyResources(Me.txtPlithosMeXrewsiSum, "txtPlithosMeXrewsiSum")
        Me.txtPlithosMeXrewsiSum.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportOdontiatrikesErgasiesSynola.TreatWithPriceCount", "")})
        Me.txtPlithosMeXrewsiSum.Name = "txtPlithosMeXrewsiSum"
        Me.txtPlithosMeXrewsiSum.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtPlithosMeXrewsiSum.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary3, "XrSummary3")
        XrSummary3.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.txtPlithosMeXrewsiSum.Summary = XrSummary3
        '
        'txtSynolikiXrewsiSum
        '
        resources.ApplyResources(Me.txtSynolikiXrewsiSum, "txtSynolikiXrewsiSum")
        Me.txtSynolikiXrewsiSum.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportOdontiatrikesErgasiesSynola.PriceTotal", "")})
        Me.txtSynolikiXrewsiSum.Name = "txtSynolikiXrewsiSum"
        Me.txtSynolikiXrewsiSum.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtSynolikiXrewsiSum.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary4, "XrSummary4")
        XrSummary4.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.txtSynolikiXrewsiSum.Summary = XrSummary4
        '
        'totalXrewseis
        '
        resources.ApplyResources(Me.totalXrewseis, "totalXrewseis")
        Me.totalXrewseis.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportOdontiatrikesErgasiesSynola.TreatAllCount", "")})
        Me.totalXrewseis.Name = "totalXrewseis"
        Me.totalXrewseis.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.totalXrewseis.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary5, "XrSummary5")
        XrSummary5.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.totalXrewseis.Summary = XrSummary5
        '
        'lblSynola
        '
        resources.ApplyResources(Me.lblSynola, "lblSynola")
        Me.lblSynola.Name = "lblSynola"
        Me.lblSynola.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportOdontiatrikesErgasiesSynolaDataset1
        '
        Me.ReportOdontiatrikesErgasiesSynolaDataset1.DataSetName = "ReportOdontiatrikesErgasiesSynolaDataset"
        Me.ReportOdontiatrikesErgasiesSynolaDataset1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ReportOdontiatrikesErgasiesSynola
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportHeader, Me.ReportFooter})
        Me.DataMember = "ReportOdontiatrikesErgasiesSynola"
        Me.DataSource = Me.ReportOdontiatrikesErgasiesSynolaDataset1
        Me.ExportOptions.Csv.EncodingType = CType(resources.GetObject("ReportOdontiatrikesErgasiesSynola.ExportOptions.Csv.EncodingType"), DevExpress.XtraPrinting.EncodingType)
        Me.ExportOptions.Html.CharacterSet = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Html.CharacterSet")
        Me.ExportOptions.Html.Title = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Html.Title")
        Me.ExportOptions.Mht.CharacterSet = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Mht.CharacterSet")
        Me.ExportOptions.Mht.Title = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Mht.Title")
        Me.ExportOptions.Pdf.DocumentOptions.Application = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Pdf.DocumentOptions.Application")
        Me.ExportOptions.Pdf.DocumentOptions.Author = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Pdf.DocumentOptions.Author")
        Me.ExportOptions.Pdf.DocumentOptions.Keywords = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Pdf.DocumentOptions.Keywords")
        Me.ExportOptions.Pdf.DocumentOptions.Subject = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Pdf.DocumentOptions.Subject")
        Me.ExportOptions.Pdf.DocumentOptions.Title = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Pdf.DocumentOptions.Title")
        Me.ExportOptions.Text.EncodingType = CType(resources.GetObject("ReportOdontiatrikesErgasiesSynola.ExportOptions.Text.EncodingType"), DevExpress.XtraPrinting.EncodingType)
        Me.ExportOptions.Xls.SheetName = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Xls.SheetName")
        Me.ExportOptions.Xlsx.SheetName = resources.GetString("ReportOdontiatrikesErgasiesSynola.ExportOptions.Xlsx.SheetName")
        Me.Margins = New System.Drawing.Printing.Margins(30, 15, 30, 50)
        Me.Version = "8.1"
        resources.ApplyResources(Me, "$this")
        CType(Me.ReportOdontiatrikesErgasiesSynolaDataset1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtPeriodos As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSynolikiXrewsi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents txtPlithos As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtMesiXrewsi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtSynolikiXrewsi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents XrPanel2 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents txtSynolikiXrewsiSum As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtMesiXrewsiSum As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents totalXrewseis As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSynola As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportOdontiatrikesErgasiesSynolaDataset1 As MainWrk.ReportOdontiatrikesErgasiesSynolaDataset
    Friend WithEvents txtPlithosMeXrewsi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtPlithosMeXrewsiSum As DevExpress.XtraReports.UI.XRLabel
End Class
