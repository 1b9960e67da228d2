Public Class ReportProsarmosimi
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents lblPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblIatrosSign As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblO_Iatros_O As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEidikotitaSign As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblO_Iatros As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDetail As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        Container.Add(Me)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportProsarmosimi))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine
        Me.lblDetail = New DevExpress.XtraReports.UI.XRLabel
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.lblO_Iatros = New DevExpress.XtraReports.UI.XRLabel
        Me.lblEidikotitaSign = New DevExpress.XtraReports.UI.XRLabel
        Me.lblO_Iatros_O = New DevExpress.XtraReports.UI.XRLabel
        Me.lblIatrosSign = New DevExpress.XtraReports.UI.XRLabel
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine1, Me.XrLine3, Me.lblDetail})
        Me.Detail.Height = 42
        Me.Detail.Name = "Detail"
        '
        'XrLine1
        '
        Me.XrLine1.BorderWidth = 2
        resources.ApplyResources(Me.XrLine1, "XrLine1")
        Me.XrLine1.LineWidth = 2
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.ParentStyleUsing.UseBackColor = False
        Me.XrLine1.ParentStyleUsing.UseBorderWidth = False
        Me.XrLine1.ParentStyleUsing.UseForeColor = False
        '
        'XrLine3
        '
        Me.XrLine3.BorderWidth = 2
        resources.ApplyResources(Me.XrLine3, "XrLine3")
        Me.XrLine3.LineWidth = 2
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.ParentStyleUsing.UseBackColor = False
        Me.XrLine3.ParentStyleUsing.UseBorderWidth = False
        Me.XrLine3.ParentStyleUsing.UseForeColor = False
        '
        'lblDetail
        '
        resources.ApplyResources(Me.lblDetail, "lblDetail")
        Me.lblDetail.Multiline = True
        Me.lblDetail.Name = "lblDetail"
        Me.lblDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDetail.ParentStyleUsing.UseFont = False
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblDate, Me.lblPageInfo})
        Me.PageFooter.Height = 27
        Me.PageFooter.Name = "PageFooter"
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDate.ParentStyleUsing.UseFont = False
        Me.lblDate.ParentStyleUsing.UseForeColor = False
        '
        'lblPageInfo
        '
        resources.ApplyResources(Me.lblPageInfo, "lblPageInfo")
        Me.lblPageInfo.Name = "lblPageInfo"
        Me.lblPageInfo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblPageInfo.ParentStyleUsing.UseFont = False
        Me.lblPageInfo.ParentStyleUsing.UseForeColor = False
        Me.lblPageInfo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTitle})
        Me.ReportHeader.Height = 104
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblTitle
        '
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTitle.ParentStyleUsing.UseFont = False
        Me.lblTitle.ParentStyleUsing.UseForeColor = False
        Me.lblTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblO_Iatros, Me.lblEidikotitaSign, Me.lblO_Iatros_O, Me.lblIatrosSign})
        Me.ReportFooter.Height = 186
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'lblO_Iatros
        '
        resources.ApplyResources(Me.lblO_Iatros, "lblO_Iatros")
        Me.lblO_Iatros.Name = "lblO_Iatros"
        Me.lblO_Iatros.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblO_Iatros.ParentStyleUsing.UseFont = False
        Me.lblO_Iatros.ParentStyleUsing.UseForeColor = False
        Me.lblO_Iatros.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblEidikotitaSign
        '
        resources.ApplyResources(Me.lblEidikotitaSign, "lblEidikotitaSign")
        Me.lblEidikotitaSign.Name = "lblEidikotitaSign"
        Me.lblEidikotitaSign.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEidikotitaSign.ParentStyleUsing.UseFont = False
        Me.lblEidikotitaSign.ParentStyleUsing.UseForeColor = False
        Me.lblEidikotitaSign.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblO_Iatros_O
        '
        resources.ApplyResources(Me.lblO_Iatros_O, "lblO_Iatros_O")
        Me.lblO_Iatros_O.Name = "lblO_Iatros_O"
        Me.lblO_Iatros_O.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblO_Iatros_O.ParentStyleUsing.UseFont = False
        Me.lblO_Iatros_O.ParentStyleUsing.UseForeColor = False
        Me.lblO_Iatros_O.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblIatrosSign
        '
        resources.ApplyResources(Me.lblIatrosSign, "lblIatrosSign")
        Me.lblIatrosSign.Name = "lblIatrosSign"
        Me.lblIatrosSign.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblIatrosSign.ParentStyleUsing.UseFont = False
        Me.lblIatrosSign.ParentStyleUsing.UseForeColor = False
        Me.lblIatrosSign.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'ReportProsarmosimi
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageFooter, Me.ReportHeader, Me.ReportFooter})
        Me.Margins = New System.Drawing.Printing.Margins(50, 50, 100, 100)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Watermark.Image = CType(resources.GetObject("ReportProsarmosimi.Watermark.Image"), System.Drawing.Image)
        Me.Watermark.ImageTransparency = 205
        Me.Watermark.ImageViewMode = DevExpress.XtraPrinting.Drawing.ImageViewMode.Stretch
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
