Imports DevExpress.XtraReports.UI

''' <summary>
''' Prints one line per log entry in the detail band, with a page header and footer, three group
''' footers that each hold a picture box under a line and caption, and a boxed totals footer. Only
''' the date and description labels are data-bound. The other labels and pictures get their content
''' from the resource file or from code in the assembly that sets the Friend fields. Sizes,
''' positions and texts come from the resources applied in InitializeComponent.
''' </summary>
Public Class ReportAsthenisLogTreat
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so the managed components are
        ' not touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, including when components is Nothing, so the base
        ' report's own disposal is never skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the XtraReport Designer
    'It can be modified using the XtraReport Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    ''' <summary>
    ''' The page header and footer are the only Private band fields, so other code in the assembly
    ''' reaches their labels only through the Friend label fields.
    ''' </summary>
    Private WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel2 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents lblPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtPerigrafi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtTransactionDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtPeriodos As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPicChartYparxousa As DevExpress.XtraReports.UI.XRPictureBox
    ''' <summary>
    ''' Group footers print nearest the detail rows at level 0 and farther out as the level rises.
    ''' After the rows come the totals footer (level 0 by default), then this one at level 1, then
    ''' the level 2 and level 3 footers. KeepTogether keeps each chart footer on one page.
    ''' </summary>
    Friend WithEvents GroupFooterYparxousaKatastasi As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPicChartSxedio As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents GroupFooterSxedioTherapeias As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents GroupFooterAllouIatrou As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrLine4 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPicChartAllouIatrou As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents GroupFooterSynola As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents totalXrewseis As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents totalPlirwmes As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents totalYpoloipo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSynola As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TopMarginBand1 As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMarginBand1 As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents txtName As DevExpress.XtraReports.UI.XRLabel


    ''' <summary>
    ''' Adding the report to the container lets the container dispose it along with the container's
    ''' other components.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs InitializeComponent before the container receives the report, so the
        ' container never holds a half-built instance.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

    End Sub

    ''' <summary>
    ''' InitializeComponent sets no data source, so one must be assigned before the bindings and
    ''' BeforePrint handlers have rows to read.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the XtraReport Designer.
        InitializeComponent()

    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportAsthenisLogTreat))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrPanel2 = New DevExpress.XtraReports.UI.XRPanel
        Me.txtPerigrafi = New DevExpress.XtraReports.UI.XRLabel
        Me.txtTransactionDate = New DevExpress.XtraReports.UI.XRLabel
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine
        Me.txtName = New DevExpress.XtraReports.UI.XRLabel
        Me.txtPeriodos = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrPicChartYparxousa = New DevExpress.XtraReports.UI.XRPictureBox
        Me.GroupFooterYparxousaKatastasi = New DevExpress.XtraReports.UI.GroupFooterBand
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel
        Me.GroupFooterSxedioTherapeias = New DevExpress.XtraReports.UI.GroupFooterBand
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrPicChartSxedio = New DevExpress.XtraReports.UI.XRPictureBox
        Me.GroupFooterAllouIatrou = New DevExpress.XtraReports.UI.GroupFooterBand
        Me.XrLine4 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrPicChartAllouIatrou = New DevExpress.XtraReports.UI.XRPictureBox
        Me.GroupFooterSynola = New DevExpress.XtraReports.UI.GroupFooterBand
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel
        Me.totalYpoloipo = New DevExpress.XtraReports.UI.XRLabel
        Me.totalPlirwmes = New DevExpress.XtraReports.UI.XRLabel
        Me.totalXrewseis = New DevExpress.XtraReports.UI.XRLabel
        Me.lblSynola = New DevExpress.XtraReports.UI.XRLabel
        Me.TopMarginBand1 = New DevExpress.XtraReports.UI.TopMarginBand
        Me.BottomMarginBand1 = New DevExpress.XtraReports.UI.BottomMarginBand
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel2})
        resources.ApplyResources(Me.Detail, "Detail")
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'XrPanel2
        '
        resources.ApplyResources(Me.XrPanel2, "XrPanel2")
        Me.XrPanel2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.txtPerigrafi, Me.txtTransactionDate})
        Me.XrPanel2.Name = "XrPanel2"
        Me.XrPanel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'txtPerigrafi
        '
        Me.txtPerigrafi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAsthenisLogTreat.Perigrafi")})
        resources.ApplyResources(Me.txtPerigrafi, "txtPerigrafi")
        Me.txtPerigrafi.Multiline = True
        Me.txtPerigrafi.Name = "txtPerigrafi"
        Me.txtPerigrafi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'txtTransactionDate
        '
        Me.txtTransactionDate.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAsthenisLogTreat.TransactionDate")})
        resources.ApplyResources(Me.txtTransactionDate, "txtTransactionDate")
        Me.txtTransactionDate.Name = "txtTransactionDate"
        Me.txtTransactionDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine1, Me.txtName, Me.txtPeriodos, Me.XrLabel2, Me.XrLabel1})
        resources.ApplyResources(Me.PageHeader, "PageHeader")
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'XrLine1
        '
        resources.ApplyResources(Me.XrLine1, "XrLine1")
        Me.XrLine1.BorderWidth = 2
        Me.XrLine1.LineWidth = 2
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.XrLine1.StylePriority.UseForeColor = False
        '
        'txtName
        '
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.Name = "txtName"
        Me.txtName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'txtPeriodos
        '
        resources.ApplyResources(Me.txtPeriodos, "txtPeriodos")
        Me.txtPeriodos.Name = "txtPeriodos"
        Me.txtPeriodos.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel2
        '
        resources.ApplyResources(Me.XrLabel2, "XrLabel2")
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel1
        '
        resources.ApplyResources(Me.XrLabel1, "XrLabel1")
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblDate, Me.lblPageInfo})
        resources.ApplyResources(Me.PageFooter, "PageFooter")
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'lblPageInfo
        '
        resources.ApplyResources(Me.lblPageInfo, "lblPageInfo")
        Me.lblPageInfo.Name = "lblPageInfo"
        Me.lblPageInfo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'lblTitle
        '
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTitle})
        resources.ApplyResources(Me.ReportHeader, "ReportHeader")
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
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
        'GroupFooterYparxousaKatastasi
        '
        Me.GroupFooterYparxousaKatastasi.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine2, Me.XrLabel3, Me.XrPicChartYparxousa})
        resources.ApplyResources(Me.GroupFooterYparxousaKatastasi, "GroupFooterYparxousaKatastasi")
        Me.GroupFooterYparxousaKatastasi.KeepTogether = True
        Me.GroupFooterYparxousaKatastasi.Level = 1
        Me.GroupFooterYparxousaKatastasi.Name = "GroupFooterYparxousaKatastasi"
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
        'XrLabel3
        '
        resources.ApplyResources(Me.XrLabel3, "XrLabel3")
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.StylePriority.UseForeColor = False
        '
        'GroupFooterSxedioTherapeias
        '
        Me.GroupFooterSxedioTherapeias.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine3, Me.XrLabel4, Me.XrPicChartSxedio})
        resources.ApplyResources(Me.GroupFooterSxedioTherapeias, "GroupFooterSxedioTherapeias")
        Me.GroupFooterSxedioTherapeias.KeepTogether = True
        Me.GroupFooterSxedioTherapeias.Level = 2
        Me.GroupFooterSxedioTherapeias.Name = "GroupFooterSxedioTherapeias"
        '
        'XrLine3
        '
        Me.XrLine3.BorderWidth = 2
        resources.ApplyResources(Me.XrLine3, "XrLine3")
        Me.XrLine3.LineWidth = 2
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.StylePriority.UseBorderWidth = False
        Me.XrLine3.StylePriority.UseForeColor = False
        '
        'XrLabel4
        '
        resources.ApplyResources(Me.XrLabel4, "XrLabel4")
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseForeColor = False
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
        'GroupFooterAllouIatrou
        '
        Me.GroupFooterAllouIatrou.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine4, Me.XrLabel5, Me.XrPicChartAllouIatrou})
        resources.ApplyResources(Me.GroupFooterAllouIatrou, "GroupFooterAllouIatrou")
        Me.GroupFooterAllouIatrou.KeepTogether = True
        Me.GroupFooterAllouIatrou.Level = 3
        Me.GroupFooterAllouIatrou.Name = "GroupFooterAllouIatrou"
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
        'XrLabel5
        '
        resources.ApplyResources(Me.XrLabel5, "XrLabel5")
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseForeColor = False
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
        'GroupFooterSynola
        '
        Me.GroupFooterSynola.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel1, Me.lblSynola})
        resources.ApplyResources(Me.GroupFooterSynola, "GroupFooterSynola")
        Me.GroupFooterSynola.Name = "GroupFooterSynola"
        '
        'XrPanel1
        '
        resources.ApplyResources(Me.XrPanel1, "XrPanel1")
        Me.XrPanel1.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel8, Me.XrLabel7, Me.XrLabel6, Me.totalYpoloipo, Me.totalPlirwmes, Me.totalXrewseis})
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'XrLabel8
        '
        resources.ApplyResources(Me.XrLabel8, "XrLabel8")
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        '
        'XrLabel7
        '
        resources.ApplyResources(Me.XrLabel7, "XrLabel7")
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        '
        'XrLabel6
        '
        resources.ApplyResources(Me.XrLabel6, "XrLabel6")
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        '
        'totalYpoloipo
        '
        resources.ApplyResources(Me.totalYpoloipo, "totalYpoloipo")
        Me.totalYpoloipo.Name = "totalYpoloipo"
        Me.totalYpoloipo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.totalYpoloipo.StylePriority.UseTextAlignment = False
        '
        'totalPlirwmes
        '
        resources.ApplyResources(Me.totalPlirwmes, "totalPlirwmes")
        Me.totalPlirwmes.Name = "totalPlirwmes"
        Me.totalPlirwmes.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.totalPlirwmes.StylePriority.UseTextAlignment = False
        '
        'totalXrewseis
        '
        resources.ApplyResources(Me.totalXrewseis, "totalXrewseis")
        Me.totalXrewseis.Name = "totalXrewseis"
        Me.totalXrewseis.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.totalXrewseis.StylePriority.UseTextAlignment = False
        '
        'lblSynola
        '
        resources.ApplyResources(Me.lblSynola, "lblSynola")
        Me.lblSynola.Name = "lblSynola"
        Me.lblSynola.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSynola.StylePriority.UseTextAlignment = False
        '
        'TopMarginBand1
        '
        resources.ApplyResources(Me.TopMarginBand1, "TopMarginBand1")
        Me.TopMarginBand1.Name = "TopMarginBand1"
        '
        'BottomMarginBand1
        '
        resources.ApplyResources(Me.BottomMarginBand1, "BottomMarginBand1")
        Me.BottomMarginBand1.Name = "BottomMarginBand1"
        '
        'ReportAsthenisLogTreat
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportHeader, Me.GroupFooterYparxousaKatastasi, Me.GroupFooterSxedioTherapeias, Me.GroupFooterAllouIatrou, Me.GroupFooterSynola, Me.TopMarginBand1, Me.BottomMarginBand1})
        resources.ApplyResources(Me, "$this")
        Me.Margins = New System.Drawing.Printing.Margins(30, 25, 50, 50)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Version = "11.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' BeforePrint runs once for each detail row, so the colour and date text are set again for
    ''' every log entry.
    ''' </summary>
    Private Sub txtTransactionDate_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles txtTransactionDate.BeforePrint

        ' GetCurrentColumnValue takes the bare column name, unlike the bindings in
        ' InitializeComponent, which carry the "ReportAsthenisLogTreat." data member prefix.
        Dim item As DateTime
        ' CType throws if TransactionDate is DBNull, so every row needs a date.
        item = CType(Report.GetCurrentColumnValue("TransactionDate"), DateTime)
        ' This replaces the text from the data binding with a long date in the current culture's
        ' format.
        txtTransactionDate.Text = item.ToLongDateString

        ' DisplayColor is read as a packed ARGB Integer, so its top byte is the alpha. A stored
        ' value with alpha 0 prints the text fully transparent, and a DBNull value makes CType
        ' throw.
        txtTransactionDate.ForeColor = Color.FromArgb(CType(Report.GetCurrentColumnValue("DisplayColor"), Integer))

    End Sub

    ''' <summary>
    ''' Only the colour changes here, so the bound Perigrafi text prints as it is. For example, a
    ''' DisplayColor of -16776961 is &amp;HFF0000FF, which gives opaque blue (alpha 255, red 0,
    ''' green 0, blue 255).
    ''' </summary>
    Private Sub txtPerigrafi_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles txtPerigrafi.BeforePrint
        ' The description uses the same per-row colour as the date, so an entry prints in one
        ' colour.
        txtPerigrafi.ForeColor = Color.FromArgb(CType(Report.GetCurrentColumnValue("DisplayColor"), Integer))
    End Sub
End Class
