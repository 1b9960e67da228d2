<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportProteinomenoSxedioTherapeias
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportProteinomenoSxedioTherapeias))
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCellTooth = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.XrTablePageHeader = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.XrTableStoixeiaIatreiou = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCellIatros = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow5 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCellEidikotita = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCellDieftinsi = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow6 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCellEpikoinwnia = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCellInternet = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtName = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabelSxedioTherapeias = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNote2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNote1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrControlStyle1 = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.XrControlStyle2 = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.GroupFooterSum = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.XrPanel2 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrPageInfoDate = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLineDate = New DevExpress.XtraReports.UI.XRLine()
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLineSignature = New DevExpress.XtraReports.UI.XRLine()
        Me.lblSignature = New DevExpress.XtraReports.UI.XRLabel()
        Me.GroupFooterSxedioTherapeias = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPicChartSxedio = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.GroupFooterYparxousaKatastasi = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.XrLine4 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPicChartYparxousa = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.GroupFooterAllouIatrou = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine5 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrPicChartAllouIatrou = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TopMarginBand1 = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMarginBand1 = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTablePageHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTableStoixeiaIatreiou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable1})
        resources.ApplyResources(Me.Detail, "Detail")
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'XrTable1
        '
        resources.ApplyResources(Me.XrTable1, "XrTable1")
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.XrTable1.StylePriority.UseTextAlignment = False
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell4, Me.XrTableCellTooth, Me.XrTableCell6})
        Me.XrTableRow2.EvenStyleName = "XrControlStyle1"
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.OddStyleName = "XrControlStyle2"
        Me.XrTableRow2.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.XrTableRow2.StylePriority.UseBorders = False
        Me.XrTableRow2.StylePriority.UsePadding = False
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.CanShrink = True
        Me.XrTableCell4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Description")})
        Me.XrTableCell4.Multiline = True
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.XrTableCell4.StylePriority.UsePadding = False
        resources.ApplyResources(Me.XrTableCell4, "XrTableCell4")
        Me.XrTableCell4.Weight = 0.49365303244005642R
        '
        'XrTableCellTooth
        '
        Me.XrTableCellTooth.CanShrink = True
        Me.XrTableCellTooth.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ToothNumber")})
        Me.XrTableCellTooth.Multiline = True
        Me.XrTableCellTooth.Name = "XrTableCellTooth"
        Me.XrTableCellTooth.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.XrTableCellTooth.StylePriority.UsePadding = False
        Me.XrTableCellTooth.StylePriority.UseTextAlignment = False
        resources.ApplyResources(Me.XrTableCellTooth, "XrTableCellTooth")
        Me.XrTableCellTooth.Weight = 0.36389280677009869R
        Me.XrTableCellTooth.WordWrap = False
        '
        'XrTableCell6
        '
        Me.XrTableCell6.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Price", "{0:c}")})
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 3, 0, 0, 100.0!)
        Me.XrTableCell6.StylePriority.UsePadding = False
        Me.XrTableCell6.StylePriority.UseTextAlignment = False
        resources.ApplyResources(Me.XrTableCell6, "XrTableCell6")
        Me.XrTableCell6.Weight = 0.14245416078984485R
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTablePageHeader})
        resources.ApplyResources(Me.PageHeader, "PageHeader")
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.PageHeader.StylePriority.UsePadding = False
        '
        'XrTablePageHeader
        '
        resources.ApplyResources(Me.XrTablePageHeader, "XrTablePageHeader")
        Me.XrTablePageHeader.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.XrTablePageHeader.Name = "XrTablePageHeader"
        Me.XrTablePageHeader.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.XrTablePageHeader.StylePriority.UseBackColor = False
        Me.XrTablePageHeader.StylePriority.UseBorders = False
        Me.XrTablePageHeader.StylePriority.UseFont = False
        Me.XrTablePageHeader.StylePriority.UseForeColor = False
        Me.XrTablePageHeader.StylePriority.UseTextAlignment = False
        '
        'XrTableRow1
        '
        resources.ApplyResources(Me.XrTableRow1, "XrTableRow1")
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell3})
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.StylePriority.UseBackColor = False
        Me.XrTableRow1.StylePriority.UseForeColor = False
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Padding = New DevExpress.XtraPrinting.PaddingInfo(3, 0, 0, 0, 100.0!)
        Me.XrTableCell1.StylePriority.UsePadding = False
        resources.ApplyResources(Me.XrTableCell1, "XrTableCell1")
        Me.XrTableCell1.Weight = 0.74894217207334268R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.StylePriority.UseTextAlignment = False
        resources.ApplyResources(Me.XrTableCell2, "XrTableCell2")
        Me.XrTableCell2.Weight = 0.1086036671368124R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 3, 0, 0, 100.0!)
        Me.XrTableCell3.StylePriority.UsePadding = False
        Me.XrTableCell3.StylePriority.UseTextAlignment = False
        resources.ApplyResources(Me.XrTableCell3, "XrTableCell3")
        Me.XrTableCell3.Weight = 0.14245416078984485R
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblPageInfo})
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
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTableStoixeiaIatreiou, Me.txtName, Me.XrLabelSxedioTherapeias})
        resources.ApplyResources(Me.ReportHeader, "ReportHeader")
        Me.ReportHeader.Name = "ReportHeader"
        '
        'XrTableStoixeiaIatreiou
        '
        resources.ApplyResources(Me.XrTableStoixeiaIatreiou, "XrTableStoixeiaIatreiou")
        Me.XrTableStoixeiaIatreiou.Name = "XrTableStoixeiaIatreiou"
        Me.XrTableStoixeiaIatreiou.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3, Me.XrTableRow5, Me.XrTableRow4, Me.XrTableRow6, Me.XrTableRow7})
        Me.XrTableStoixeiaIatreiou.StylePriority.UseTextAlignment = False
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCellIatros})
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 0.22222222222222221R
        '
        'XrTableCellIatros
        '
        resources.ApplyResources(Me.XrTableCellIatros, "XrTableCellIatros")
        Me.XrTableCellIatros.Name = "XrTableCellIatros"
        Me.XrTableCellIatros.StylePriority.UseFont = False
        Me.XrTableCellIatros.Weight = 1.0R
        '
        'XrTableRow5
        '
        Me.XrTableRow5.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCellEidikotita})
        Me.XrTableRow5.Name = "XrTableRow5"
        Me.XrTableRow5.Weight = 0.22222222222222221R
        '
        'XrTableCellEidikotita
        '
        resources.ApplyResources(Me.XrTableCellEidikotita, "XrTableCellEidikotita")
        Me.XrTableCellEidikotita.Name = "XrTableCellEidikotita"
        Me.XrTableCellEidikotita.StylePriority.UseFont = False
        Me.XrTableCellEidikotita.Weight = 1.0R
        '
        'XrTableRow4
        '
        Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCellDieftinsi})
        Me.XrTableRow4.Name = "XrTableRow4"
        Me.XrTableRow4.Weight = 0.18518518518518517R
        '
        'XrTableCellDieftinsi
        '
        resources.ApplyResources(Me.XrTableCellDieftinsi, "XrTableCellDieftinsi")
        Me.XrTableCellDieftinsi.Name = "XrTableCellDieftinsi"
        Me.XrTableCellDieftinsi.StylePriority.UseFont = False
        Me.XrTableCellDieftinsi.Weight = 1.0R
        '
        'XrTableRow6
        '
        Me.XrTableRow6.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCellEpikoinwnia})
        Me.XrTableRow6.Name = "XrTableRow6"
        Me.XrTableRow6.Weight = 0.18518518518518517R
        '
        'XrTableCellEpikoinwnia
        '
        resources.ApplyResources(Me.XrTableCellEpikoinwnia, "XrTableCellEpikoinwnia")
        Me.XrTableCellEpikoinwnia.Name = "XrTableCellEpikoinwnia"
        Me.XrTableCellEpikoinwnia.StylePriority.UseFont = False
        Me.XrTableCellEpikoinwnia.Weight = 1.0R
        '
        'XrTableRow7
        '
        Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCellInternet})
        Me.XrTableRow7.Name = "XrTableRow7"
        Me.XrTableRow7.Weight = 0.18518518518518517R
        '
        'XrTableCellInternet
        '
        resources.ApplyResources(Me.XrTableCellInternet, "XrTableCellInternet")
        Me.XrTableCellInternet.Name = "XrTableCellInternet"
        Me.XrTableCellInternet.StylePriority.UseFont = False
        Me.XrTableCellInternet.Weight = 1.0R
        '
        'txtName
        '
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.Name = "txtName"
        Me.txtName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.txtName.StylePriority.UseFont = False
        Me.txtName.StylePriority.UseForeColor = False
        Me.txtName.StylePriority.UseTextAlignment = False
        '
        'XrLabelSxedioTherapeias
        '
        resources.ApplyResources(Me.XrLabelSxedioTherapeias, "XrLabelSxedioTherapeias")
        Me.XrLabelSxedioTherapeias.Name = "XrLabelSxedioTherapeias"
        Me.XrLabelSxedioTherapeias.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabelSxedioTherapeias.StylePriority.UseFont = False
        Me.XrLabelSxedioTherapeias.StylePriority.UseForeColor = False
        Me.XrLabelSxedioTherapeias.StylePriority.UseTextAlignment = False
        '
        'lblNote2
        '
        resources.ApplyResources(Me.lblNote2, "lblNote2")
        Me.lblNote2.Multiline = True
        Me.lblNote2.Name = "lblNote2"
        Me.lblNote2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNote2.StylePriority.UseFont = False
        Me.lblNote2.StylePriority.UseTextAlignment = False
        '
        'lblNote1
        '
        resources.ApplyResources(Me.lblNote1, "lblNote1")
        Me.lblNote1.Name = "lblNote1"
        Me.lblNote1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNote1.StylePriority.UseFont = False
        Me.lblNote1.StylePriority.UseTextAlignment = False
        '
        'XrLabel3
        '
        resources.ApplyResources(Me.XrLabel3, "XrLabel3")
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        '
        'XrLabel2
        '
        resources.ApplyResources(Me.XrLabel2, "XrLabel2")
        Me.XrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Price")})
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 3, 0, 0, 100.0!)
        Me.XrLabel2.StylePriority.UseBackColor = False
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseForeColor = False
        Me.XrLabel2.StylePriority.UsePadding = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary1, "XrSummary1")
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.XrLabel2.Summary = XrSummary1
        '
        'XrControlStyle1
        '
        Me.XrControlStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.XrControlStyle1.Name = "XrControlStyle1"
        Me.XrControlStyle1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'XrControlStyle2
        '
        Me.XrControlStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.XrControlStyle2.Name = "XrControlStyle2"
        Me.XrControlStyle2.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'GroupFooterSum
        '
        Me.GroupFooterSum.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel2, Me.lblNote2, Me.XrLabel3, Me.lblNote1, Me.XrLabel2})
        resources.ApplyResources(Me.GroupFooterSum, "GroupFooterSum")
        Me.GroupFooterSum.KeepTogether = True
        Me.GroupFooterSum.Name = "GroupFooterSum"
        '
        'XrPanel2
        '
        Me.XrPanel2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfoDate, Me.XrLineDate, Me.lblDate, Me.XrLineSignature, Me.lblSignature})
        resources.ApplyResources(Me.XrPanel2, "XrPanel2")
        Me.XrPanel2.Name = "XrPanel2"
        '
        'XrPageInfoDate
        '
        resources.ApplyResources(Me.XrPageInfoDate, "XrPageInfoDate")
        Me.XrPageInfoDate.Name = "XrPageInfoDate"
        Me.XrPageInfoDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfoDate.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.XrPageInfoDate.StylePriority.UseFont = False
        Me.XrPageInfoDate.StylePriority.UseTextAlignment = False
        '
        'XrLineDate
        '
        Me.XrLineDate.BorderWidth = 0
        resources.ApplyResources(Me.XrLineDate, "XrLineDate")
        Me.XrLineDate.Name = "XrLineDate"
        Me.XrLineDate.StylePriority.UseBorderWidth = False
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDate.StylePriority.UseFont = False
        Me.lblDate.StylePriority.UseForeColor = False
        '
        'XrLineSignature
        '
        Me.XrLineSignature.BorderWidth = 0
        resources.ApplyResources(Me.XrLineSignature, "XrLineSignature")
        Me.XrLineSignature.Name = "XrLineSignature"
        Me.XrLineSignature.StylePriority.UseBorderWidth = False
        '
        'lblSignature
        '
        resources.ApplyResources(Me.lblSignature, "lblSignature")
        Me.lblSignature.Name = "lblSignature"
        Me.lblSignature.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSignature.StylePriority.UseFont = False
        Me.lblSignature.StylePriority.UseForeColor = False
        '
        'GroupFooterSxedioTherapeias
        '
        Me.GroupFooterSxedioTherapeias.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine3, Me.XrLabel8, Me.XrPicChartSxedio})
        resources.ApplyResources(Me.GroupFooterSxedioTherapeias, "GroupFooterSxedioTherapeias")
        Me.GroupFooterSxedioTherapeias.KeepTogether = True
        Me.GroupFooterSxedioTherapeias.Level = 1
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
        'XrLabel8
        '
        resources.ApplyResources(Me.XrLabel8, "XrLabel8")
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UseForeColor = False
        '
        'XrPicChartSxedio
        '
        Me.XrPicChartSxedio.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.XrPicChartSxedio.BorderWidth = 0
        resources.ApplyResources(Me.XrPicChartSxedio, "XrPicChartSxedio")
        Me.XrPicChartSxedio.Name = "XrPicChartSxedio"
        Me.XrPicChartSxedio.StylePriority.UseBorders = False
        Me.XrPicChartSxedio.StylePriority.UseBorderWidth = False
        '
        'GroupFooterYparxousaKatastasi
        '
        Me.GroupFooterYparxousaKatastasi.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine4, Me.XrLabel9, Me.XrPicChartYparxousa})
        resources.ApplyResources(Me.GroupFooterYparxousaKatastasi, "GroupFooterYparxousaKatastasi")
        Me.GroupFooterYparxousaKatastasi.KeepTogether = True
        Me.GroupFooterYparxousaKatastasi.Level = 2
        Me.GroupFooterYparxousaKatastasi.Name = "GroupFooterYparxousaKatastasi"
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
        'XrLabel9
        '
        resources.ApplyResources(Me.XrLabel9, "XrLabel9")
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel9.StylePriority.UseFont = False
        Me.XrLabel9.StylePriority.UseForeColor = False
        '
        'XrPicChartYparxousa
        '
        Me.XrPicChartYparxousa.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.XrPicChartYparxousa.BorderWidth = 0
        resources.ApplyResources(Me.XrPicChartYparxousa, "XrPicChartYparxousa")
        Me.XrPicChartYparxousa.Name = "XrPicChartYparxousa"
        Me.XrPicChartYparxousa.StylePriority.UseBorders = False
        Me.XrPicChartYparxousa.StylePriority.UseBorderWidth = False
        '
        'GroupFooterAllouIatrou
        '
        Me.GroupFooterAllouIatrou.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel10, Me.XrLine5, Me.XrPicChartAllouIatrou})
        resources.ApplyResources(Me.GroupFooterAllouIatrou, "GroupFooterAllouIatrou")
        Me.GroupFooterAllouIatrou.KeepTogether = True
        Me.GroupFooterAllouIatrou.Level = 3
        Me.GroupFooterAllouIatrou.Name = "GroupFooterAllouIatrou"
        '
        'XrLabel10
        '
        resources.ApplyResources(Me.XrLabel10, "XrLabel10")
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel10.StylePriority.UseFont = False
        Me.XrLabel10.StylePriority.UseForeColor = False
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
        'XrPicChartAllouIatrou
        '
        Me.XrPicChartAllouIatrou.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.XrPicChartAllouIatrou.BorderWidth = 0
        resources.ApplyResources(Me.XrPicChartAllouIatrou, "XrPicChartAllouIatrou")
        Me.XrPicChartAllouIatrou.Name = "XrPicChartAllouIatrou"
        Me.XrPicChartAllouIatrou.StylePriority.UseBorders = False
        Me.XrPicChartAllouIatrou.StylePriority.UseBorderWidth = False
        '
        'BindingSource2
        '
        Me.BindingSource2.DataSource = GetType(MainWrk.dsPatientTreatment.PatientTreatmentDataTable)
        '
        'BindingSource1
        '
        Me.BindingSource1.DataSource = GetType(MainWrk.dsPatientTreatment.PatientTreatmentDataTable)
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
        'ReportProteinomenoSxedioTherapeias
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportHeader, Me.GroupFooterSum, Me.GroupFooterSxedioTherapeias, Me.GroupFooterYparxousaKatastasi, Me.GroupFooterAllouIatrou, Me.TopMarginBand1, Me.BottomMarginBand1})
        Me.DataSource = Me.BindingSource2
        Me.Margins = New System.Drawing.Printing.Margins(59, 59, 52, 52)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.XrControlStyle1, Me.XrControlStyle2})
        Me.Version = "11.1"
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTablePageHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTableStoixeiaIatreiou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents XrLabelSxedioTherapeias As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCellTooth As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTablePageHeader As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrControlStyle1 As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents XrControlStyle2 As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents BindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNote1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNote2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupFooterSum As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents GroupFooterSxedioTherapeias As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPicChartSxedio As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents lblPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents GroupFooterYparxousaKatastasi As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPicChartYparxousa As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents GroupFooterAllouIatrou As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrLine4 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrPicChartAllouIatrou As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine5 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrPanel2 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrPageInfoDate As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLineDate As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLineSignature As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents lblSignature As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableStoixeiaIatreiou As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCellIatros As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow5 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCellEidikotita As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCellDieftinsi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow6 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCellEpikoinwnia As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow7 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCellInternet As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TopMarginBand1 As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMarginBand1 As DevExpress.XtraReports.UI.BottomMarginBand
End Class
