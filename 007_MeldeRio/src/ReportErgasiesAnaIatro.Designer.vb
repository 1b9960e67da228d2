<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportErgasiesAnaIatro
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the XtraReport designer
    'It can be modified using the XtraReport designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportErgasiesAnaIatro))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrTableData = New DevExpress.XtraReports.UI.XRTable
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow
        Me.XrTableCellDateAdded = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellDescription = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellToothNumber = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellAsthenisFullName = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellProviderFullName = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellConfProviderFullName = New DevExpress.XtraReports.UI.XRTableCell
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.XrTableHeader = New DevExpress.XtraReports.UI.XRTable
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCellHeaderConfProviderFullName = New DevExpress.XtraReports.UI.XRTableCell
        Me.ReportErgasiesAnaIatroDataset1 = New MainWrk.ReportErgasiesAnaIatroDataset
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel
        Me.FormattingRule1 = New DevExpress.XtraReports.UI.FormattingRule
        Me.XrControlStyle1 = New DevExpress.XtraReports.UI.XRControlStyle
        Me.XrControlStyle2 = New DevExpress.XtraReports.UI.XRControlStyle
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLabelPlithosErgasiwn = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        CType(Me.XrTableData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTableHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportErgasiesAnaIatroDataset1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCellDateAdded, Me.XrTableCellDescription, Me.XrTableCellToothNumber, Me.XrTableCellAsthenisFullName, Me.XrTableCellProviderFullName, Me.XrTableCellConfProviderFullName})
        resources.ApplyResources(Me.XrTableRow1, "XrTableRow1")
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCellDateAdded
        '
        resources.ApplyResources(Me.XrTableCellDateAdded, "XrTableCellDateAdded")
        Me.XrTableCellDateAdded.Name = "XrTableCellDateAdded"
        Me.XrTableCellDateAdded.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 100.0!)
        Me.XrTableCellDateAdded.StylePriority.UsePadding = False
        Me.XrTableCellDateAdded.StylePriority.UseTextAlignment = False
        Me.XrTableCellDateAdded.Weight = 0.53193820775856391R
        '
        'XrTableCellDescription
        '
        Me.XrTableCellDescription.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ErgasiesAnaIatroDataTable.DESCRIPTION")})
        resources.ApplyResources(Me.XrTableCellDescription, "XrTableCellDescription")
        Me.XrTableCellDescription.Name = "XrTableCellDescription"
        Me.XrTableCellDescription.StylePriority.UseTextAlignment = False
        Me.XrTableCellDescription.Weight = 1.3998373876226573R
        '
        'XrTableCellToothNumber
        '
        resources.ApplyResources(Me.XrTableCellToothNumber, "XrTableCellToothNumber")
        Me.XrTableCellToothNumber.Name = "XrTableCellToothNumber"
        Me.XrTableCellToothNumber.StylePriority.UseTextAlignment = False
        Me.XrTableCellToothNumber.Weight = 0.39195448472197808R
        '
        'XrTableCellAsthenisFullName
        '
        resources.ApplyResources(Me.XrTableCellAsthenisFullName, "XrTableCellAsthenisFullName")
        Me.XrTableCellAsthenisFullName.Name = "XrTableCellAsthenisFullName"
        Me.XrTableCellAsthenisFullName.StylePriority.UseTextAlignment = False
        Me.XrTableCellAsthenisFullName.Weight = 1.0078829040336978R
        '
        'XrTableCellProviderFullName
        '
        resources.ApplyResources(Me.XrTableCellProviderFullName, "XrTableCellProviderFullName")
        Me.XrTableCellProviderFullName.Name = "XrTableCellProviderFullName"
        Me.XrTableCellProviderFullName.StylePriority.UseTextAlignment = False
        Me.XrTableCellProviderFullName.Weight = 1.27105235917056R
        '
        'XrTableCellConfProviderFullName
        '
        resources.ApplyResources(Me.XrTableCellConfProviderFullName, "XrTableCellConfProviderFullName")
        Me.XrTableCellConfProviderFullName.Name = "XrTableCellConfProviderFullName"
        Me.XrTableCellConfProviderFullName.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 5, 0, 0, 100.0!)
        Me.XrTableCellConfProviderFullName.StylePriority.UsePadding = False
        Me.XrTableCellConfProviderFullName.StylePriority.UseTextAlignment = False
        Me.XrTableCellConfProviderFullName.Weight = 1.662380137777896R
        '
        'TopMargin
        '
        resources.ApplyResources(Me.TopMargin, "TopMargin")
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'BottomMargin
        '
        resources.ApplyResources(Me.BottomMargin, "BottomMargin")
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTableHeader})
        resources.ApplyResources(Me.PageHeader, "PageHeader")
        Me.PageHeader.Name = "PageHeader"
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
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell3, Me.XrTableCell4, Me.XrTableCell5, Me.XrTableCellHeaderConfProviderFullName})
        resources.ApplyResources(Me.XrTableRow2, "XrTableRow2")
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell1
        '
        resources.ApplyResources(Me.XrTableCell1, "XrTableCell1")
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 100.0!)
        Me.XrTableCell1.StylePriority.UsePadding = False
        Me.XrTableCell1.StylePriority.UseTextAlignment = False
        Me.XrTableCell1.Weight = 0.531938207758564R
        '
        'XrTableCell2
        '
        resources.ApplyResources(Me.XrTableCell2, "XrTableCell2")
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.StylePriority.UseTextAlignment = False
        Me.XrTableCell2.Weight = 1.399837387622657R
        '
        'XrTableCell3
        '
        resources.ApplyResources(Me.XrTableCell3, "XrTableCell3")
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.StylePriority.UseTextAlignment = False
        Me.XrTableCell3.Weight = 0.391954484721978R
        '
        'XrTableCell4
        '
        resources.ApplyResources(Me.XrTableCell4, "XrTableCell4")
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.StylePriority.UseTextAlignment = False
        Me.XrTableCell4.Weight = 1.0078829040336976R
        '
        'XrTableCell5
        '
        resources.ApplyResources(Me.XrTableCell5, "XrTableCell5")
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.StylePriority.UseTextAlignment = False
        Me.XrTableCell5.Weight = 1.27105235917056R
        '
        'XrTableCellHeaderConfProviderFullName
        '
        resources.ApplyResources(Me.XrTableCellHeaderConfProviderFullName, "XrTableCellHeaderConfProviderFullName")
        Me.XrTableCellHeaderConfProviderFullName.Name = "XrTableCellHeaderConfProviderFullName"
        Me.XrTableCellHeaderConfProviderFullName.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 5, 0, 0, 100.0!)
        Me.XrTableCellHeaderConfProviderFullName.StylePriority.UsePadding = False
        Me.XrTableCellHeaderConfProviderFullName.StylePriority.UseTextAlignment = False
        Me.XrTableCellHeaderConfProviderFullName.Weight = 1.6623815048066204R
        '
        'ReportErgasiesAnaIatroDataset1
        '
        Me.ReportErgasiesAnaIatroDataset1.DataSetName = "ReportErgasiesAnaIatroDataset"
        Me.ReportErgasiesAnaIatroDataset1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblPageInfo, Me.lblDate})
        resources.ApplyResources(Me.PageFooter, "PageFooter")
        Me.PageFooter.Name = "PageFooter"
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
        'FormattingRule1
        '
        Me.FormattingRule1.Name = "FormattingRule1"
        '
        'XrControlStyle1
        '
        Me.XrControlStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.XrControlStyle1.BorderColor = System.Drawing.Color.LightGray
        Me.XrControlStyle1.Borders = DevExpress.XtraPrinting.BorderSide.Bottom
        Me.XrControlStyle1.Name = "XrControlStyle1"
        '
        'XrControlStyle2
        '
        Me.XrControlStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.XrControlStyle2.BorderColor = System.Drawing.Color.LightGray
        Me.XrControlStyle2.Borders = DevExpress.XtraPrinting.BorderSide.Bottom
        Me.XrControlStyle2.Name = "XrControlStyle2"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabelPlithosErgasiwn, Me.lblTitle})
        resources.ApplyResources(Me.ReportHeader, "ReportHeader")
        Me.ReportHeader.Name = "ReportHeader"
        '
        'XrLabelPlithosErgasiwn
        '
        resources.ApplyResources(Me.XrLabelPlithosErgasiwn, "XrLabelPlithosErgasiwn")
        Me.XrLabelPlithosErgasiwn.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabelPlithosErgasiwn.Name = "XrLabelPlithosErgasiwn"
        Me.XrLabelPlithosErgasiwn.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 100.0!)
        Me.XrLabelPlithosErgasiwn.StylePriority.UseBackColor = False
        Me.XrLabelPlithosErgasiwn.StylePriority.UseBorderColor = False
        Me.XrLabelPlithosErgasiwn.StylePriority.UseBorders = False
        Me.XrLabelPlithosErgasiwn.StylePriority.UseFont = False
        Me.XrLabelPlithosErgasiwn.StylePriority.UseForeColor = False
        Me.XrLabelPlithosErgasiwn.StylePriority.UsePadding = False
        Me.XrLabelPlithosErgasiwn.StylePriority.UseTextAlignment = False
        '
        'lblTitle
        '
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTitle.StylePriority.UseTextAlignment = False
        '
        'ReportErgasiesAnaIatro
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader, Me.PageFooter, Me.ReportHeader})
        Me.DataSource = Me.ReportErgasiesAnaIatroDataset1
        resources.ApplyResources(Me, "$this")
        Me.FormattingRuleSheet.AddRange(New DevExpress.XtraReports.UI.FormattingRule() {Me.FormattingRule1})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(25, 25, 25, 25)
        Me.PageHeight = 827
        Me.PageWidth = 1169
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.XrControlStyle1, Me.XrControlStyle2})
        Me.Version = "11.1"
        CType(Me.XrTableData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTableHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportErgasiesAnaIatroDataset1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents ReportErgasiesAnaIatroDataset1 As MainWrk.ReportErgasiesAnaIatroDataset
    Friend WithEvents XrTableData As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCellDateAdded As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellDescription As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellToothNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellAsthenisFullName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellProviderFullName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents lblPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents FormattingRule1 As DevExpress.XtraReports.UI.FormattingRule
    Friend WithEvents XrTableCellConfProviderFullName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableHeader As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellHeaderConfProviderFullName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrControlStyle1 As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents XrControlStyle2 As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabelPlithosErgasiwn As DevExpress.XtraReports.UI.XRLabel
End Class
