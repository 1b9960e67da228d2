<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportListAsthenwnLogariasmoi
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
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
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents XrTableData As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCellName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellPhone As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellCharges As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellPayments As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellBalance As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableHeader As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportAstheneisXrewseisPlirwmesDataset1 As MainWrk.ReportAstheneisXrewseisPlirwmesDataset
    Friend WithEvents XrControlStyle1 As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents XrControlStyle2 As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCellTotalCharges As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellTotalPayments As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellTotalBalance As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TopMarginBand1 As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMarginBand1 As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents lblSynola As DevExpress.XtraReports.UI.XRLabel
#Region "Designer"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportListAsthenwnLogariasmoi))
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrTableData = New DevExpress.XtraReports.UI.XRTable
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow
        Me.XrTableCellName = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellPhone = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellCharges = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellPayments = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellBalance = New DevExpress.XtraReports.UI.XRTableCell
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.XrTableHeader = New DevExpress.XtraReports.UI.XRTable
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.lblSynola = New DevExpress.XtraReports.UI.XRLabel
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow
        Me.XrTableCellTotalCharges = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellTotalPayments = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellTotalBalance = New DevExpress.XtraReports.UI.XRTableCell
        Me.ReportAstheneisXrewseisPlirwmesDataset1 = New MainWrk.ReportAstheneisXrewseisPlirwmesDataset()
        Me.XrControlStyle1 = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.XrControlStyle2 = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.TopMarginBand1 = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMarginBand1 = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.XrTableData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTableHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportAstheneisXrewseisPlirwmesDataset1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.XrTableData.EvenStyleName = "XrControlStyle1"
        resources.ApplyResources(Me.XrTableData, "XrTableData")
        Me.XrTableData.Name = "XrTableData"
        Me.XrTableData.OddStyleName = "XrControlStyle2"
        Me.XrTableData.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCellName, Me.XrTableCellPhone, Me.XrTableCellCharges, Me.XrTableCellPayments, Me.XrTableCellBalance})
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCellName
        '
        Me.XrTableCellName.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisXrewseisPlirwmes.EPONIMO")})
        Me.XrTableCellName.Name = "XrTableCellName"
        Me.XrTableCellName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCellName.StylePriority.UsePadding = False
        Me.XrTableCellName.StylePriority.UseTextAlignment = False
        resources.ApplyResources(Me.XrTableCellName, "XrTableCellName")
        Me.XrTableCellName.Weight = 1.9107142857142858
        '
        'XrTableCellPhone
        '
        Me.XrTableCellPhone.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisXrewseisPlirwmes.TIL1")})
        Me.XrTableCellPhone.Name = "XrTableCellPhone"
        Me.XrTableCellPhone.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 1, 0, 0, 100.0!)
        Me.XrTableCellPhone.StylePriority.UsePadding = False
        Me.XrTableCellPhone.StylePriority.UseTextAlignment = False
        resources.ApplyResources(Me.XrTableCellPhone, "XrTableCellPhone")
        Me.XrTableCellPhone.Weight = 1.528061224489796
        '
        'XrTableCellCharges
        '
        Me.XrTableCellCharges.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisXrewseisPlirwmes.SUMXREWSEIS", "{0:c}")})
        Me.XrTableCellCharges.Name = "XrTableCellCharges"
        Me.XrTableCellCharges.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 5, 0, 0, 100.0!)
        Me.XrTableCellCharges.StylePriority.UsePadding = False
        Me.XrTableCellCharges.StylePriority.UseTextAlignment = False
        resources.ApplyResources(Me.XrTableCellCharges, "XrTableCellCharges")
        Me.XrTableCellCharges.Weight = 0.8367346938775508
        '
        'XrTableCellPayments
        '
        Me.XrTableCellPayments.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisXrewseisPlirwmes.SUMPLIRWMES", "{0:c}")})
        Me.XrTableCellPayments.Name = "XrTableCellPayments"
        Me.XrTableCellPayments.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 5, 0, 0, 100.0!)
        Me.XrTableCellPayments.StylePriority.UsePadding = False
        Me.XrTableCellPayments.StylePriority.UseTextAlignment = False
        resources.ApplyResources(Me.XrTableCellPayments, "XrTableCellPayments")
        Me.XrTableCellPayments.Weight = 0.8239795918367347
        '
        'XrTableCellBalance
        '
        Me.XrTableCellBalance.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisXrewseisPlirwmes.BALANCE", "{0:c}")})
        Me.XrTableCellBalance.Name = "XrTableCellBalance"
        Me.XrTableCellBalance.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 5, 0, 0, 100.0!)
        Me.XrTableCellBalance.StylePriority.UsePadding = False
        Me.XrTableCellBalance.StylePriority.UseTextAlignment = False
        resources.ApplyResources(Me.XrTableCellBalance, "XrTableCellBalance")
        Me.XrTableCellBalance.Weight = 0.8086734693877555
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTableHeader})
        resources.ApplyResources(Me.PageHeader, "PageHeader")
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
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
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell6, Me.XrTableCell7, Me.XrTableCell8, Me.XrTableCell9, Me.XrTableCell10})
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
        Me.XrTableCell6.Weight = 1.9025872284397631
        '
        'XrTableCell7
        '
        resources.ApplyResources(Me.XrTableCell7, "XrTableCell7")
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Padding = New DevExpress.XtraPrinting.PaddingInfo(1, 2, 0, 0, 100.0!)
        Me.XrTableCell7.StylePriority.UseFont = False
        Me.XrTableCell7.StylePriority.UsePadding = False
        Me.XrTableCell7.StylePriority.UseTextAlignment = False
        Me.XrTableCell7.Weight = 1.5209414088215931
        '
        'XrTableCell8
        '
        resources.ApplyResources(Me.XrTableCell8, "XrTableCell8")
        Me.XrTableCell8.Multiline = True
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.XrTableCell8.StylePriority.UseFont = False
        Me.XrTableCell8.StylePriority.UsePadding = False
        Me.XrTableCell8.StylePriority.UseTextAlignment = False
        Me.XrTableCell8.Weight = 0.8291112574061882
        '
        'XrTableCell9
        '
        resources.ApplyResources(Me.XrTableCell9, "XrTableCell9")
        Me.XrTableCell9.Multiline = True
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.XrTableCell9.StylePriority.UseFont = False
        Me.XrTableCell9.StylePriority.UsePadding = False
        Me.XrTableCell9.StylePriority.UseTextAlignment = False
        Me.XrTableCell9.Weight = 0.8239795918367347
        '
        'XrTableCell10
        '
        resources.ApplyResources(Me.XrTableCell10, "XrTableCell10")
        Me.XrTableCell10.Multiline = True
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 3, 0, 0, 100.0!)
        Me.XrTableCell10.StylePriority.UseFont = False
        Me.XrTableCell10.StylePriority.UsePadding = False
        Me.XrTableCell10.StylePriority.UseTextAlignment = False
        Me.XrTableCell10.Weight = 0.8086734693877555
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblPageInfo, Me.lblDate})
        resources.ApplyResources(Me.PageFooter, "PageFooter")
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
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
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblSynola, Me.XrTable1})
        resources.ApplyResources(Me.ReportFooter, "ReportFooter")
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'lblSynola
        '
        resources.ApplyResources(Me.lblSynola, "lblSynola")
        Me.lblSynola.Name = "lblSynola"
        Me.lblSynola.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrTable1
        '
        resources.ApplyResources(Me.XrTable1, "XrTable1")
        Me.XrTable1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrTable1.BorderWidth = 1
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3})
        Me.XrTable1.StylePriority.UseBackColor = False
        Me.XrTable1.StylePriority.UseBorderColor = False
        Me.XrTable1.StylePriority.UseBorders = False
        Me.XrTable1.StylePriority.UseBorderWidth = False
        Me.XrTable1.StylePriority.UseFont = False
        '
        'XrTableRow3
        '
        resources.ApplyResources(Me.XrTableRow3, "XrTableRow3")
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCellTotalCharges, Me.XrTableCellTotalPayments, Me.XrTableCellTotalBalance})
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.StylePriority.UseBackColor = False
        Me.XrTableRow3.StylePriority.UseFont = False
        Me.XrTableRow3.StylePriority.UseForeColor = False
        Me.XrTableRow3.StylePriority.UseTextAlignment = False
        Me.XrTableRow3.Weight = 1.0R
        '
        'XrTableCellTotalCharges
        '
        resources.ApplyResources(Me.XrTableCellTotalCharges, "XrTableCellTotalCharges")
        Me.XrTableCellTotalCharges.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCellTotalCharges.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisXrewseisPlirwmes.SUMXREWSEIS")})
        Me.XrTableCellTotalCharges.Name = "XrTableCellTotalCharges"
        Me.XrTableCellTotalCharges.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 5, 0, 0, 100.0!)
        Me.XrTableCellTotalCharges.StylePriority.UseBackColor = False
        Me.XrTableCellTotalCharges.StylePriority.UseBorderColor = False
        Me.XrTableCellTotalCharges.StylePriority.UseBorders = False
        Me.XrTableCellTotalCharges.StylePriority.UseFont = False
        Me.XrTableCellTotalCharges.StylePriority.UseForeColor = False
        Me.XrTableCellTotalCharges.StylePriority.UsePadding = False
        resources.ApplyResources(XrSummary1, "XrSummary1")
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCellTotalCharges.Summary = XrSummary1
        Me.XrTableCellTotalCharges.Weight = 1.0186335403726707
        '
        'XrTableCellTotalPayments
        '
        resources.ApplyResources(Me.XrTableCellTotalPayments, "XrTableCellTotalPayments")
        Me.XrTableCellTotalPayments.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCellTotalPayments.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisXrewseisPlirwmes.SUMPLIRWMES")})
        Me.XrTableCellTotalPayments.Name = "XrTableCellTotalPayments"
        Me.XrTableCellTotalPayments.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 5, 0, 0, 100.0!)
        Me.XrTableCellTotalPayments.StylePriority.UseBackColor = False
        Me.XrTableCellTotalPayments.StylePriority.UseBorders = False
        Me.XrTableCellTotalPayments.StylePriority.UseFont = False
        Me.XrTableCellTotalPayments.StylePriority.UseForeColor = False
        Me.XrTableCellTotalPayments.StylePriority.UsePadding = False
        resources.ApplyResources(XrSummary2, "XrSummary2")
        XrSummary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCellTotalPayments.Summary = XrSummary2
        Me.XrTableCellTotalPayments.Weight = 1.0093167701863355
        '
        'XrTableCellTotalBalance
        '
        resources.ApplyResources(Me.XrTableCellTotalBalance, "XrTableCellTotalBalance")
        Me.XrTableCellTotalBalance.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCellTotalBalance.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ReportAstheneisXrewseisPlirwmes.BALANCE")})
        Me.XrTableCellTotalBalance.Name = "XrTableCellTotalBalance"
        Me.XrTableCellTotalBalance.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 5, 0, 0, 100.0!)
        Me.XrTableCellTotalBalance.StylePriority.UseBackColor = False
        Me.XrTableCellTotalBalance.StylePriority.UseBorders = False
        Me.XrTableCellTotalBalance.StylePriority.UseFont = False
        Me.XrTableCellTotalBalance.StylePriority.UseForeColor = False
        Me.XrTableCellTotalBalance.StylePriority.UsePadding = False
        resources.ApplyResources(XrSummary3, "XrSummary3")
        XrSummary3.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrTableCellTotalBalance.Summary = XrSummary3
        Me.XrTableCellTotalBalance.Weight = 0.9720496894409938
        '
        'ReportAstheneisXrewseisPlirwmesDataset1
        '
        Me.ReportAstheneisXrewseisPlirwmesDataset1.DataSetName = "ReportAstheneisXrewseisPlirwmesDataset"
        Me.ReportAstheneisXrewseisPlirwmesDataset1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.ReportAstheneisXrewseisPlirwmesDataset1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'XrControlStyle1
        '
        Me.XrControlStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.XrControlStyle1.Name = "XrControlStyle1"
        '
        'XrControlStyle2
        '
        Me.XrControlStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(250, Byte), Integer))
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
        'ReportListAsthenwnLogariasmoi
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportHeader, Me.ReportFooter, Me.TopMarginBand1, Me.BottomMarginBand1})
        Me.DataMember = "ReportAstheneisXrewseisPlirwmes"
        Me.DataSource = Me.ReportAstheneisXrewseisPlirwmesDataset1
        Me.ExportOptions.Xls.SheetName = resources.GetString("ReportListAsthenwnLogariasmoi.ExportOptions.Xls.SheetName")
        Me.ExportOptions.Xlsx.SheetName = resources.GetString("ReportListAsthenwnLogariasmoi.ExportOptions.Xlsx.SheetName")
        Me.Margins = New System.Drawing.Printing.Margins(30, 25, 50, 50)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.XrControlStyle1, Me.XrControlStyle2})
        Me.Version = "11.1"
        CType(Me.XrTableData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTableHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportAstheneisXrewseisPlirwmesDataset1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
