Partial Class ReportAstheneisRandevou
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents txtPeriodos As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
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
    Friend WithEvents ReportAstheneisRandevouDataset1 As MainWrk.ReportAstheneisRandevouDataset
    Friend WithEvents XrTableHeader As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableData As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCellDate As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellOnoma As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrControlStyle1 As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents XrControlStyle2 As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents XrTableCellSimeioseis As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellPhone As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellSimeioseisHeader As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellPhoneHeader As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TopMarginBand1 As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMarginBand1 As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  Do not modify it 
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportAstheneisRandevou))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrTableData = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCellDate = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCellOnoma = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCellSimeioseis = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCellPhone = New DevExpress.XtraReports.UI.XRTableCell()


        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtPeriodos = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrTableHeader = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCellSimeioseisHeader = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCellPhoneHeader = New DevExpress.XtraReports.UI.XRTableCell()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrPanel2 = New DevExpress.XtraReports.UI.XRPanel()
        Me.txtTotalDen = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtTotalEkk = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtTotalPragm = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtTotalRandevou = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtTotalAstheneis = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel17 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportAstheneisRandevouDataset1 = New MainWrk.ReportAstheneisRandevouDataset()
        Me.XrControlStyle1 = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.XrControlStyle2 = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.TopMarginBand1 = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMarginBand1 = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.XrTableData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTableHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportAstheneisRandevouDataset1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTableData})
        resources.ApplyResources(Me.Detail, "Detail")
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'XrTableData
        '
        resources.ApplyResources(Me.XrTableData, "XrTableData")
        Me.XrTableData.EvenStyleName = "XrControlStyle1"
        Me.XrTableData.Name = "XrTableData"
        Me.XrTableData.OddStyleName = "XrControlStyle2"
        Me.XrTableData.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCellDate, Me.XrTableCellOnoma, Me.XrTableCellSimeioseis, Me.XrTableCellPhone})
        resources.ApplyResources(Me.XrTableRow1, "XrTableRow1")
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCellDate
        '
        resources.ApplyResources(Me.XrTableCellDate, "XrTableCellDate")
        CType(Me.XrTableCellDate, DevExpress.XtraReports.UI.XRLabel).Multiline = True
        Me.XrTableCellDate.Name = "XrTableCellDate"
        Me.XrTableCellDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCellDate.StylePriority.UsePadding = False
        Me.XrTableCellDate.StylePriority.UseTextAlignment = False
        Me.XrTableCellDate.Weight = 1.6428571428571428R
        '
        'XrTableCellOnoma
        '
        resources.ApplyResources(Me.XrTableCellOnoma, "XrTableCellOnoma")
        Me.XrTableCellOnoma.Name = "XrTableCellOnoma"
        Me.XrTableCellOnoma.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 1, 0, 0, 100.0!)
        Me.XrTableCellOnoma.StylePriority.UsePadding = False
        Me.XrTableCellOnoma.StylePriority.UseTextAlignment = False
        Me.XrTableCellOnoma.Weight = 1.375R
        '
        'XrTableCellSimeioseis
        '
        Me.XrTableCellSimeioseis.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisRandevou.Simioseis")})
        resources.ApplyResources(Me.XrTableCellSimeioseis, "XrTableCellSimeioseis")
        Me.XrTableCellSimeioseis.Name = "XrTableCellSimeioseis"
        Me.XrTableCellSimeioseis.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTableCellSimeioseis.StylePriority.UseTextAlignment = False
        Me.XrTableCellSimeioseis.Weight = 1.7589285714285714R
        '
        'XrTableCellPhone
        '
        resources.ApplyResources(Me.XrTableCellPhone, "XrTableCellPhone")
        Me.XrTableCellPhone.Name = "XrTableCellPhone"
        Me.XrTableCellPhone.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTableCellPhone.StylePriority.UseTextAlignment = False
        Me.XrTableCellPhone.Weight = 1.1313775510204083R
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel8, Me.XrLabel7, Me.XrLabel6, Me.XrLabel5, Me.XrLabel4, Me.XrLabel3, Me.XrLabel2, Me.txtPeriodos, Me.XrTableHeader})
        resources.ApplyResources(Me.PageHeader, "PageHeader")
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'XrLabel8
        '
        resources.ApplyResources(Me.XrLabel8, "XrLabel8")
        Me.XrLabel8.Multiline = True
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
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
        '
        'XrLabel5
        '
        resources.ApplyResources(Me.XrLabel5, "XrLabel5")
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel4
        '
        resources.ApplyResources(Me.XrLabel4, "XrLabel4")
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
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
        '
        'XrLabel2
        '
        resources.ApplyResources(Me.XrLabel2, "XrLabel2")
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'txtPeriodos
        '
        resources.ApplyResources(Me.txtPeriodos, "txtPeriodos")
        Me.txtPeriodos.Name = "txtPeriodos"
        Me.txtPeriodos.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrTableHeader
        '
        resources.ApplyResources(Me.XrTableHeader, "XrTableHeader")
        Me.XrTableHeader.Name = "XrTableHeader"
        Me.XrTableHeader.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.XrTableHeader.StylePriority.UseBackColor = False
        Me.XrTableHeader.StylePriority.UseFont = False
        Me.XrTableHeader.StylePriority.UseForeColor = False
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell6, Me.XrTableCell7, Me.XrTableCellSimeioseisHeader, Me.XrTableCellPhoneHeader})
        resources.ApplyResources(Me.XrTableRow2, "XrTableRow2")
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell6
        '
        resources.ApplyResources(Me.XrTableCell6, "XrTableCell6")
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.Padding = New DevExpress.XtraPrinting.PaddingInfo(1, 2, 0, 0, 100.0!)
        Me.XrTableCell6.StylePriority.UseFont = False
        Me.XrTableCell6.StylePriority.UsePadding = False
        Me.XrTableCell6.StylePriority.UseTextAlignment = False
        Me.XrTableCell6.Weight = 1.2966764976958527R
        '
        'XrTableCell7
        '
        resources.ApplyResources(Me.XrTableCell7, "XrTableCell7")
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Padding = New DevExpress.XtraPrinting.PaddingInfo(1, 2, 0, 0, 100.0!)
        Me.XrTableCell7.StylePriority.UseFont = False
        Me.XrTableCell7.StylePriority.UsePadding = False
        Me.XrTableCell7.StylePriority.UseTextAlignment = False
        Me.XrTableCell7.Weight = 1.086146017116524R
        '
        'XrTableCellSimeioseisHeader
        '
        resources.ApplyResources(Me.XrTableCellSimeioseisHeader, "XrTableCellSimeioseisHeader")
        Me.XrTableCellSimeioseisHeader.Name = "XrTableCellSimeioseisHeader"
        Me.XrTableCellSimeioseisHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTableCellSimeioseisHeader.StylePriority.UseTextAlignment = False
        Me.XrTableCellSimeioseisHeader.Weight = 1.383213824884793R
        '
        'XrTableCellPhoneHeader
        '
        resources.ApplyResources(Me.XrTableCellPhoneHeader, "XrTableCellPhoneHeader")
        Me.XrTableCellPhoneHeader.Name = "XrTableCellPhoneHeader"
        Me.XrTableCellPhoneHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTableCellPhoneHeader.StylePriority.UseTextAlignment = False
        Me.XrTableCellPhoneHeader.Weight = 0.883345095457538R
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
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine1, Me.XrPanel2})
        resources.ApplyResources(Me.ReportFooter, "ReportFooter")
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'XrLine1
        '
        resources.ApplyResources(Me.XrLine1, "XrLine1")
        Me.XrLine1.BorderWidth = 2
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
        '
        'txtTotalEkk
        '
        resources.ApplyResources(Me.txtTotalEkk, "txtTotalEkk")
        Me.txtTotalEkk.Name = "txtTotalEkk"
        Me.txtTotalEkk.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'txtTotalPragm
        '
        resources.ApplyResources(Me.txtTotalPragm, "txtTotalPragm")
        Me.txtTotalPragm.Name = "txtTotalPragm"
        Me.txtTotalPragm.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'txtTotalRandevou
        '
        resources.ApplyResources(Me.txtTotalRandevou, "txtTotalRandevou")
        Me.txtTotalRandevou.Name = "txtTotalRandevou"
        Me.txtTotalRandevou.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'txtTotalAstheneis
        '
        resources.ApplyResources(Me.txtTotalAstheneis, "txtTotalAstheneis")
        Me.txtTotalAstheneis.Name = "txtTotalAstheneis"
        Me.txtTotalAstheneis.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel17
        '
        resources.ApplyResources(Me.XrLabel17, "XrLabel17")
        Me.XrLabel17.Name = "XrLabel17"
        Me.XrLabel17.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel16
        '
        resources.ApplyResources(Me.XrLabel16, "XrLabel16")
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel15
        '
        resources.ApplyResources(Me.XrLabel15, "XrLabel15")
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel14
        '
        resources.ApplyResources(Me.XrLabel14, "XrLabel14")
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel13
        '
        resources.ApplyResources(Me.XrLabel13, "XrLabel13")
        Me.XrLabel13.Name = "XrLabel13"
        Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportAstheneisRandevouDataset1
        '
        Me.ReportAstheneisRandevouDataset1.DataSetName = "ReportAstheneisRandevouDataset"
        Me.ReportAstheneisRandevouDataset1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.ReportAstheneisRandevouDataset1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'XrControlStyle1
        '
        Me.XrControlStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.XrControlStyle1.Name = "XrControlStyle1"
        '
        'XrControlStyle2
        '
        Me.XrControlStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.XrControlStyle2.Name = "XrControlStyle2"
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
        'ReportAstheneisRandevou
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportHeader, Me.ReportFooter, Me.TopMarginBand1, Me.BottomMarginBand1})
        Me.DataMember = "ReportAstheneisRandevou"
        Me.DataSource = Me.ReportAstheneisRandevouDataset1
        resources.ApplyResources(Me, "$this")
        Me.Margins = New System.Drawing.Printing.Margins(30, 25, 50, 50)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.XrControlStyle1, Me.XrControlStyle2})
        Me.Version = "10.2"
        CType(Me.XrTableData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTableHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportAstheneisRandevouDataset1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


End Class
