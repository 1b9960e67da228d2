<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportSyntagiA5
    Inherits Global.DevExpress.XtraReports.UI.XtraReport

    'Overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportSyntagiA5))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine
        Me.lblSyndagi = New DevExpress.XtraReports.UI.XRLabel
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine
        Me.lblInternet = New DevExpress.XtraReports.UI.XRLabel
        Me.lblEpikoinwnia = New DevExpress.XtraReports.UI.XRLabel
        Me.lblDieftinsi = New DevExpress.XtraReports.UI.XRLabel
        Me.lblEidikotita = New DevExpress.XtraReports.UI.XRLabel
        Me.lblIatros = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel
        Me.lblIatrosSign = New DevExpress.XtraReports.UI.XRLabel
        Me.lblEidikotitaSign = New DevExpress.XtraReports.UI.XRLabel
        Me.lblO_Iatros = New DevExpress.XtraReports.UI.XRLabel
        Me.lblO_Iatros_O = New DevExpress.XtraReports.UI.XRLabel
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine3, Me.lblSyndagi})
        Me.Detail.Height = 318
        Me.Detail.Name = "Detail"
        '
        'XrLine3
        '
        resources.ApplyResources(Me.XrLine3, "XrLine3")
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.ParentStyleUsing.UseBackColor = False
        Me.XrLine3.ParentStyleUsing.UseForeColor = False
        '
        'lblSyndagi
        '
        resources.ApplyResources(Me.lblSyndagi, "lblSyndagi")
        Me.lblSyndagi.Multiline = True
        Me.lblSyndagi.Name = "lblSyndagi"
        Me.lblSyndagi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSyndagi.ParentStyleUsing.UseFont = False
        Me.lblSyndagi.ParentStyleUsing.UseForeColor = False
        Me.lblSyndagi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine2, Me.XrLine1, Me.lblInternet, Me.lblEpikoinwnia, Me.lblDieftinsi, Me.lblEidikotita, Me.lblIatros, Me.lblTitle})
        Me.PageHeader.Height = 170
        Me.PageHeader.KeepTogether = True
        Me.PageHeader.Name = "PageHeader"
        '
        'XrLine2
        '
        resources.ApplyResources(Me.XrLine2, "XrLine2")
        Me.XrLine2.Name = "XrLine2"
        Me.XrLine2.ParentStyleUsing.UseBackColor = False
        Me.XrLine2.ParentStyleUsing.UseForeColor = False
        '
        'XrLine1
        '
        resources.ApplyResources(Me.XrLine1, "XrLine1")
        Me.XrLine1.LineWidth = 3
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.ParentStyleUsing.UseBackColor = False
        Me.XrLine1.ParentStyleUsing.UseBorderWidth = False
        Me.XrLine1.ParentStyleUsing.UseForeColor = False
        '
        'lblInternet
        '
        resources.ApplyResources(Me.lblInternet, "lblInternet")
        Me.lblInternet.Name = "lblInternet"
        Me.lblInternet.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblInternet.ParentStyleUsing.UseFont = False
        Me.lblInternet.ParentStyleUsing.UseForeColor = False
        Me.lblInternet.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblEpikoinwnia
        '
        resources.ApplyResources(Me.lblEpikoinwnia, "lblEpikoinwnia")
        Me.lblEpikoinwnia.Name = "lblEpikoinwnia"
        Me.lblEpikoinwnia.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEpikoinwnia.ParentStyleUsing.UseFont = False
        Me.lblEpikoinwnia.ParentStyleUsing.UseForeColor = False
        Me.lblEpikoinwnia.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblDieftinsi
        '
        resources.ApplyResources(Me.lblDieftinsi, "lblDieftinsi")
        Me.lblDieftinsi.Name = "lblDieftinsi"
        Me.lblDieftinsi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDieftinsi.ParentStyleUsing.UseFont = False
        Me.lblDieftinsi.ParentStyleUsing.UseForeColor = False
        Me.lblDieftinsi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblEidikotita
        '
        resources.ApplyResources(Me.lblEidikotita, "lblEidikotita")
        Me.lblEidikotita.Name = "lblEidikotita"
        Me.lblEidikotita.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEidikotita.ParentStyleUsing.UseFont = False
        Me.lblEidikotita.ParentStyleUsing.UseForeColor = False
        Me.lblEidikotita.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblIatros
        '
        resources.ApplyResources(Me.lblIatros, "lblIatros")
        Me.lblIatros.Name = "lblIatros"
        Me.lblIatros.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblIatros.ParentStyleUsing.UseFont = False
        Me.lblIatros.ParentStyleUsing.UseForeColor = False
        Me.lblIatros.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblTitle
        '
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTitle.ParentStyleUsing.UseFont = False
        Me.lblTitle.ParentStyleUsing.UseForeColor = False
        Me.lblTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblPageInfo, Me.lblDate, Me.lblIatrosSign, Me.lblEidikotitaSign, Me.lblO_Iatros, Me.lblO_Iatros_O})
        Me.PageFooter.Height = 200
        Me.PageFooter.Name = "PageFooter"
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
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDate.ParentStyleUsing.UseFont = False
        Me.lblDate.ParentStyleUsing.UseForeColor = False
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
        'lblEidikotitaSign
        '
        resources.ApplyResources(Me.lblEidikotitaSign, "lblEidikotitaSign")
        Me.lblEidikotitaSign.Name = "lblEidikotitaSign"
        Me.lblEidikotitaSign.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEidikotitaSign.ParentStyleUsing.UseFont = False
        Me.lblEidikotitaSign.ParentStyleUsing.UseForeColor = False
        Me.lblEidikotitaSign.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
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
        'lblO_Iatros_O
        '
        resources.ApplyResources(Me.lblO_Iatros_O, "lblO_Iatros_O")
        Me.lblO_Iatros_O.Name = "lblO_Iatros_O"
        Me.lblO_Iatros_O.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblO_Iatros_O.ParentStyleUsing.UseFont = False
        Me.lblO_Iatros_O.ParentStyleUsing.UseForeColor = False
        Me.lblO_Iatros_O.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'ReportSyntagiA5
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter})
        Me.DataMember = "Astheneis"
        Me.Margins = New System.Drawing.Printing.Margins(50, 50, 50, 50)
        Me.PageHeight = 827
        Me.PageWidth = 583
        Me.PaperKind = System.Drawing.Printing.PaperKind.A5
        Me.Watermark.Image = CType(resources.GetObject("ReportSyntagiA5.Watermark.Image"), System.Drawing.Image)
        Me.Watermark.ImageTransparency = 46
        Me.Watermark.ImageViewMode = DevExpress.XtraPrinting.Drawing.ImageViewMode.Stretch
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents lblSyndagi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblInternet As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEpikoinwnia As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDieftinsi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEidikotita As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblIatros As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblIatrosSign As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEidikotitaSign As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblO_Iatros As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblO_Iatros_O As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblPageInfo As DevExpress.XtraReports.UI.XRPageInfo
End Class
