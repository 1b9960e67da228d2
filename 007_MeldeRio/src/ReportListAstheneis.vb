Imports DevExpress.XtraReports.UI
Imports MainWrk

''' <summary>
''' A DevExpress report that prints one fixed-layout card per row of the Astheneis table in
''' AstheneisDataset1, under a one-label report header and above a page footer with page info and a
''' date label. InitializeComponent binds each bordered label and the picture box to a column of
''' that table. Four BeforePrint handlers then replace the bound value for each row: the Photo bytes
''' become a decoded image, Fylo becomes a resource string, Genisi becomes a short date or a blank,
''' and AsfalistikoTameioID becomes a description loaded through objDB.
''' </summary>
Public Class ReportListAstheneis

    Inherits XtraReport

    ''' <summary>
    ''' Data handle passed to each cAsfalistikoTameio built in lblAsfalistikosForeas_BeforePrint.
    ''' Nothing in this class assigns it, so whoever creates the report must set it before rows with
    ''' a positive AsfalistikoTameioID print.
    ''' </summary>
    Public objDB As DataWrk.cData

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Designer composition constructor. It runs the parameterless constructor first, so the bands
    ''' and controls exist before the report is added to the container.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'XtraReport overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on explicit disposal, not on the finalizer path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel21 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel22 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel23 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel24 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel25 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel26 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel27 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel35 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel37 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel38 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel39 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents imgPhoto As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents lblAsfalistikosForeas As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblGenisi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSistisas As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSimioseis As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTil4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTil1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblAFM As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTil2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTil3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEmail As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblIstoselida As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTK As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblOnoma As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDieftinsi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEponimo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblPoli As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNomosPerioxi As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTaftotita As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblEpagelma As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblFylo As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' Serves as the report's DataSource, with DataMember "Astheneis". Every binding path begins
    ''' with "Astheneis.", so renaming that table breaks all the bindings.
    ''' </summary>
    Friend WithEvents AstheneisDataset1 As MainWrk.AstheneisDataset
    Friend WithEvents lblPatronimo As DevExpress.XtraReports.UI.XRLabel

#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportListAstheneis))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.lblAsfalistikosForeas = New DevExpress.XtraReports.UI.XRLabel
        Me.AstheneisDataset1 = New MainWrk.AstheneisDataset
        Me.lblGenisi = New DevExpress.XtraReports.UI.XRLabel
        Me.lblSistisas = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel39 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel38 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel37 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblSimioseis = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel35 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTil4 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTil1 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAFM = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTil2 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTil3 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblEmail = New DevExpress.XtraReports.UI.XRLabel
        Me.lblIstoselida = New DevExpress.XtraReports.UI.XRLabel
        Me.imgPhoto = New DevExpress.XtraReports.UI.XRPictureBox
        Me.XrLabel27 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel26 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel25 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel24 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel23 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel22 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel21 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTK = New DevExpress.XtraReports.UI.XRLabel
        Me.lblOnoma = New DevExpress.XtraReports.UI.XRLabel
        Me.lblDieftinsi = New DevExpress.XtraReports.UI.XRLabel
        Me.lblEponimo = New DevExpress.XtraReports.UI.XRLabel
        Me.lblPoli = New DevExpress.XtraReports.UI.XRLabel
        Me.lblNomosPerioxi = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTaftotita = New DevExpress.XtraReports.UI.XRLabel
        Me.lblEpagelma = New DevExpress.XtraReports.UI.XRLabel
        Me.lblFylo = New DevExpress.XtraReports.UI.XRLabel
        Me.lblPatronimo = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.lblPageInfo = New DevExpress.XtraReports.UI.XRPageInfo
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        CType(Me.AstheneisDataset1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblAsfalistikosForeas, Me.lblGenisi, Me.lblSistisas, Me.XrLabel39, Me.XrLabel38, Me.XrLabel37, Me.lblSimioseis, Me.XrLabel35, Me.lblTil4, Me.lblTil1, Me.lblAFM, Me.lblTil2, Me.lblTil3, Me.lblEmail, Me.lblIstoselida, Me.imgPhoto, Me.XrLabel27, Me.XrLabel26, Me.XrLabel25, Me.XrLabel24, Me.XrLabel23, Me.XrLabel22, Me.XrLabel21, Me.lblTK, Me.lblOnoma, Me.lblDieftinsi, Me.lblEponimo, Me.lblPoli, Me.lblNomosPerioxi, Me.lblTaftotita, Me.lblEpagelma, Me.lblFylo, Me.lblPatronimo, Me.XrLabel10, Me.XrLabel9, Me.XrLabel8, Me.XrLabel7, Me.XrLabel6, Me.XrLabel5, Me.XrLabel4, Me.XrLabel3, Me.XrLabel2, Me.XrLabel1, Me.XrLine3})
        Me.Detail.Height = 346
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'lblAsfalistikosForeas
        '
        resources.ApplyResources(Me.lblAsfalistikosForeas, "lblAsfalistikosForeas")
        Me.lblAsfalistikosForeas.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblAsfalistikosForeas.CanGrow = False
        Me.lblAsfalistikosForeas.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.AsfalistikoTameioID", "")})
        Me.lblAsfalistikosForeas.Name = "lblAsfalistikosForeas"
        Me.lblAsfalistikosForeas.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAsfalistikosForeas.ParentStyleUsing.UseBorderColor = False
        Me.lblAsfalistikosForeas.ParentStyleUsing.UseBorders = False
        Me.lblAsfalistikosForeas.ParentStyleUsing.UseFont = False
        Me.lblAsfalistikosForeas.ParentStyleUsing.UseForeColor = False
        Me.lblAsfalistikosForeas.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'AstheneisDataset1
        '
        Me.AstheneisDataset1.DataSetName = "AstheneisDataset"
        Me.AstheneisDataset1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblGenisi
        '
        resources.ApplyResources(Me.lblGenisi, "lblGenisi")
        Me.lblGenisi.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblGenisi.CanGrow = False
        Me.lblGenisi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Genisi", "")})
        Me.lblGenisi.Name = "lblGenisi"
        Me.lblGenisi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGenisi.ParentStyleUsing.UseBorderColor = False
        Me.lblGenisi.ParentStyleUsing.UseBorders = False
        Me.lblGenisi.ParentStyleUsing.UseFont = False
        Me.lblGenisi.ParentStyleUsing.UseForeColor = False
        Me.lblGenisi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblSistisas
        '
        resources.ApplyResources(Me.lblSistisas, "lblSistisas")
        Me.lblSistisas.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblSistisas.CanGrow = False
        Me.lblSistisas.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Sistisas", "")})
        Me.lblSistisas.Name = "lblSistisas"
        Me.lblSistisas.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSistisas.ParentStyleUsing.UseBorderColor = False
        Me.lblSistisas.ParentStyleUsing.UseBorders = False
        Me.lblSistisas.ParentStyleUsing.UseFont = False
        Me.lblSistisas.ParentStyleUsing.UseForeColor = False
        Me.lblSistisas.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel39
        '
        resources.ApplyResources(Me.XrLabel39, "XrLabel39")
        Me.XrLabel39.Name = "XrLabel39"
        Me.XrLabel39.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel39.ParentStyleUsing.UseFont = False
        Me.XrLabel39.ParentStyleUsing.UseForeColor = False
        Me.XrLabel39.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel38
        '
        resources.ApplyResources(Me.XrLabel38, "XrLabel38")
        Me.XrLabel38.Name = "XrLabel38"
        Me.XrLabel38.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel38.ParentStyleUsing.UseFont = False
        Me.XrLabel38.ParentStyleUsing.UseForeColor = False
        Me.XrLabel38.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel37
        '
        resources.ApplyResources(Me.XrLabel37, "XrLabel37")
        Me.XrLabel37.Name = "XrLabel37"
        Me.XrLabel37.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel37.ParentStyleUsing.UseFont = False
        Me.XrLabel37.ParentStyleUsing.UseForeColor = False
        Me.XrLabel37.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblSimioseis
        '
        resources.ApplyResources(Me.lblSimioseis, "lblSimioseis")
        Me.lblSimioseis.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblSimioseis.CanGrow = False
        Me.lblSimioseis.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Simioseis", "")})
        Me.lblSimioseis.Multiline = True
        Me.lblSimioseis.Name = "lblSimioseis"
        Me.lblSimioseis.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSimioseis.ParentStyleUsing.UseBorderColor = False
        Me.lblSimioseis.ParentStyleUsing.UseBorders = False
        Me.lblSimioseis.ParentStyleUsing.UseFont = False
        Me.lblSimioseis.ParentStyleUsing.UseForeColor = False
        '
        'XrLabel35
        '
        resources.ApplyResources(Me.XrLabel35, "XrLabel35")
        Me.XrLabel35.Name = "XrLabel35"
        Me.XrLabel35.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel35.ParentStyleUsing.UseFont = False
        Me.XrLabel35.ParentStyleUsing.UseForeColor = False
        Me.XrLabel35.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTil4
        '
        resources.ApplyResources(Me.lblTil4, "lblTil4")
        Me.lblTil4.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblTil4.CanGrow = False
        Me.lblTil4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Til4", "")})
        Me.lblTil4.Name = "lblTil4"
        Me.lblTil4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTil4.ParentStyleUsing.UseBorderColor = False
        Me.lblTil4.ParentStyleUsing.UseBorders = False
        Me.lblTil4.ParentStyleUsing.UseFont = False
        Me.lblTil4.ParentStyleUsing.UseForeColor = False
        Me.lblTil4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTil1
        '
        resources.ApplyResources(Me.lblTil1, "lblTil1")
        Me.lblTil1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblTil1.CanGrow = False
        Me.lblTil1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Til1", "")})
        Me.lblTil1.Name = "lblTil1"
        Me.lblTil1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTil1.ParentStyleUsing.UseBorderColor = False
        Me.lblTil1.ParentStyleUsing.UseBorders = False
        Me.lblTil1.ParentStyleUsing.UseFont = False
        Me.lblTil1.ParentStyleUsing.UseForeColor = False
        Me.lblTil1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblAFM
        '
        resources.ApplyResources(Me.lblAFM, "lblAFM")
        Me.lblAFM.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblAFM.CanGrow = False
        Me.lblAFM.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.AFM", "")})
        Me.lblAFM.Name = "lblAFM"
        Me.lblAFM.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAFM.ParentStyleUsing.UseBorderColor = False
        Me.lblAFM.ParentStyleUsing.UseBorders = False
        Me.lblAFM.ParentStyleUsing.UseFont = False
        Me.lblAFM.ParentStyleUsing.UseForeColor = False
        Me.lblAFM.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTil2
        '
        resources.ApplyResources(Me.lblTil2, "lblTil2")
        Me.lblTil2.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblTil2.CanGrow = False
        Me.lblTil2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Til2", "")})
        Me.lblTil2.Name = "lblTil2"
        Me.lblTil2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTil2.ParentStyleUsing.UseBorderColor = False
        Me.lblTil2.ParentStyleUsing.UseBorders = False
        Me.lblTil2.ParentStyleUsing.UseFont = False
        Me.lblTil2.ParentStyleUsing.UseForeColor = False
        Me.lblTil2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTil3
        '
        resources.ApplyResources(Me.lblTil3, "lblTil3")
        Me.lblTil3.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblTil3.CanGrow = False
        Me.lblTil3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Til3", "")})
        Me.lblTil3.Name = "lblTil3"
        Me.lblTil3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTil3.ParentStyleUsing.UseBorderColor = False
        Me.lblTil3.ParentStyleUsing.UseBorders = False
        Me.lblTil3.ParentStyleUsing.UseFont = False
        Me.lblTil3.ParentStyleUsing.UseForeColor = False
        Me.lblTil3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblEmail
        '
        resources.ApplyResources(Me.lblEmail, "lblEmail")
        Me.lblEmail.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblEmail.CanGrow = False
        Me.lblEmail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Email", "")})
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEmail.ParentStyleUsing.UseBorderColor = False
        Me.lblEmail.ParentStyleUsing.UseBorders = False
        Me.lblEmail.ParentStyleUsing.UseFont = False
        Me.lblEmail.ParentStyleUsing.UseForeColor = False
        Me.lblEmail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblIstoselida
        '
        resources.ApplyResources(Me.lblIstoselida, "lblIstoselida")
        Me.lblIstoselida.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblIstoselida.CanGrow = False
        Me.lblIstoselida.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Istoselida", "")})
        Me.lblIstoselida.Name = "lblIstoselida"
        Me.lblIstoselida.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblIstoselida.ParentStyleUsing.UseBorderColor = False
        Me.lblIstoselida.ParentStyleUsing.UseBorders = False
        Me.lblIstoselida.ParentStyleUsing.UseFont = False
        Me.lblIstoselida.ParentStyleUsing.UseForeColor = False
        Me.lblIstoselida.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'imgPhoto
        '
        resources.ApplyResources(Me.imgPhoto, "imgPhoto")
        Me.imgPhoto.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.imgPhoto.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Image", Me.AstheneisDataset1, "Astheneis.Photo", "")})
        Me.imgPhoto.Name = "imgPhoto"
        Me.imgPhoto.ParentStyleUsing.UseBorderColor = False
        Me.imgPhoto.ParentStyleUsing.UseBorders = False
        '
        'XrLabel27
        '
        Me.XrLabel27.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.PerTil4", "")})
        resources.ApplyResources(Me.XrLabel27, "XrLabel27")
        Me.XrLabel27.Name = "XrLabel27"
        Me.XrLabel27.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel27.ParentStyleUsing.UseFont = False
        Me.XrLabel27.ParentStyleUsing.UseForeColor = False
        Me.XrLabel27.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel26
        '
        Me.XrLabel26.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.PerTil1", "")})
        resources.ApplyResources(Me.XrLabel26, "XrLabel26")
        Me.XrLabel26.Name = "XrLabel26"
        Me.XrLabel26.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel26.ParentStyleUsing.UseFont = False
        Me.XrLabel26.ParentStyleUsing.UseForeColor = False
        Me.XrLabel26.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel25
        '
        Me.XrLabel25.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.PerTil3", "")})
        resources.ApplyResources(Me.XrLabel25, "XrLabel25")
        Me.XrLabel25.Name = "XrLabel25"
        Me.XrLabel25.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel25.ParentStyleUsing.UseFont = False
        Me.XrLabel25.ParentStyleUsing.UseForeColor = False
        Me.XrLabel25.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel24
        '
        resources.ApplyResources(Me.XrLabel24, "XrLabel24")
        Me.XrLabel24.Name = "XrLabel24"
        Me.XrLabel24.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel24.ParentStyleUsing.UseFont = False
        Me.XrLabel24.ParentStyleUsing.UseForeColor = False
        Me.XrLabel24.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel23
        '
        resources.ApplyResources(Me.XrLabel23, "XrLabel23")
        Me.XrLabel23.Name = "XrLabel23"
        Me.XrLabel23.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel23.ParentStyleUsing.UseFont = False
        Me.XrLabel23.ParentStyleUsing.UseForeColor = False
        Me.XrLabel23.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel22
        '
        Me.XrLabel22.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.PerTil2", "")})
        resources.ApplyResources(Me.XrLabel22, "XrLabel22")
        Me.XrLabel22.Name = "XrLabel22"
        Me.XrLabel22.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel22.ParentStyleUsing.UseFont = False
        Me.XrLabel22.ParentStyleUsing.UseForeColor = False
        Me.XrLabel22.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel21
        '
        resources.ApplyResources(Me.XrLabel21, "XrLabel21")
        Me.XrLabel21.Name = "XrLabel21"
        Me.XrLabel21.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel21.ParentStyleUsing.UseFont = False
        Me.XrLabel21.ParentStyleUsing.UseForeColor = False
        Me.XrLabel21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTK
        '
        resources.ApplyResources(Me.lblTK, "lblTK")
        Me.lblTK.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblTK.CanGrow = False
        Me.lblTK.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.TK", "")})
        Me.lblTK.Name = "lblTK"
        Me.lblTK.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTK.ParentStyleUsing.UseBorderColor = False
        Me.lblTK.ParentStyleUsing.UseBorders = False
        Me.lblTK.ParentStyleUsing.UseFont = False
        Me.lblTK.ParentStyleUsing.UseForeColor = False
        Me.lblTK.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblOnoma
        '
        resources.ApplyResources(Me.lblOnoma, "lblOnoma")
        Me.lblOnoma.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblOnoma.CanGrow = False
        Me.lblOnoma.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Onoma", "")})
        Me.lblOnoma.Name = "lblOnoma"
        Me.lblOnoma.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblOnoma.ParentStyleUsing.UseBorderColor = False
        Me.lblOnoma.ParentStyleUsing.UseBorders = False
        Me.lblOnoma.ParentStyleUsing.UseFont = False
        Me.lblOnoma.ParentStyleUsing.UseForeColor = False
        Me.lblOnoma.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblDieftinsi
        '
        resources.ApplyResources(Me.lblDieftinsi, "lblDieftinsi")
        Me.lblDieftinsi.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblDieftinsi.CanGrow = False
        Me.lblDieftinsi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Dieftinsi", "")})
        Me.lblDieftinsi.Name = "lblDieftinsi"
        Me.lblDieftinsi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDieftinsi.ParentStyleUsing.UseBorderColor = False
        Me.lblDieftinsi.ParentStyleUsing.UseBorders = False
        Me.lblDieftinsi.ParentStyleUsing.UseFont = False
        Me.lblDieftinsi.ParentStyleUsing.UseForeColor = False
        Me.lblDieftinsi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblEponimo
        '
        resources.ApplyResources(Me.lblEponimo, "lblEponimo")
        Me.lblEponimo.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblEponimo.CanGrow = False
        Me.lblEponimo.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Eponimo", "")})
        Me.lblEponimo.Name = "lblEponimo"
        Me.lblEponimo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEponimo.ParentStyleUsing.UseBorderColor = False
        Me.lblEponimo.ParentStyleUsing.UseBorders = False
        Me.lblEponimo.ParentStyleUsing.UseFont = False
        Me.lblEponimo.ParentStyleUsing.UseForeColor = False
        Me.lblEponimo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblPoli
        '
        resources.ApplyResources(Me.lblPoli, "lblPoli")
        Me.lblPoli.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblPoli.CanGrow = False
        Me.lblPoli.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Poli", "")})
        Me.lblPoli.Name = "lblPoli"
        Me.lblPoli.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblPoli.ParentStyleUsing.UseBorderColor = False
        Me.lblPoli.ParentStyleUsing.UseBorders = False
        Me.lblPoli.ParentStyleUsing.UseFont = False
        Me.lblPoli.ParentStyleUsing.UseForeColor = False
        Me.lblPoli.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblNomosPerioxi
        '
        resources.ApplyResources(Me.lblNomosPerioxi, "lblNomosPerioxi")
        Me.lblNomosPerioxi.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblNomosPerioxi.CanGrow = False
        Me.lblNomosPerioxi.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.NomosPerioxi", "")})
        Me.lblNomosPerioxi.Name = "lblNomosPerioxi"
        Me.lblNomosPerioxi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNomosPerioxi.ParentStyleUsing.UseBorderColor = False
        Me.lblNomosPerioxi.ParentStyleUsing.UseBorders = False
        Me.lblNomosPerioxi.ParentStyleUsing.UseFont = False
        Me.lblNomosPerioxi.ParentStyleUsing.UseForeColor = False
        Me.lblNomosPerioxi.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTaftotita
        '
        resources.ApplyResources(Me.lblTaftotita, "lblTaftotita")
        Me.lblTaftotita.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblTaftotita.CanGrow = False
        Me.lblTaftotita.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Taftotita", "")})
        Me.lblTaftotita.Name = "lblTaftotita"
        Me.lblTaftotita.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaftotita.ParentStyleUsing.UseBorderColor = False
        Me.lblTaftotita.ParentStyleUsing.UseBorders = False
        Me.lblTaftotita.ParentStyleUsing.UseFont = False
        Me.lblTaftotita.ParentStyleUsing.UseForeColor = False
        Me.lblTaftotita.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblEpagelma
        '
        resources.ApplyResources(Me.lblEpagelma, "lblEpagelma")
        Me.lblEpagelma.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblEpagelma.CanGrow = False
        Me.lblEpagelma.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Epagelma", "")})
        Me.lblEpagelma.Name = "lblEpagelma"
        Me.lblEpagelma.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblEpagelma.ParentStyleUsing.UseBorderColor = False
        Me.lblEpagelma.ParentStyleUsing.UseBorders = False
        Me.lblEpagelma.ParentStyleUsing.UseFont = False
        Me.lblEpagelma.ParentStyleUsing.UseForeColor = False
        Me.lblEpagelma.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblFylo
        '
        resources.ApplyResources(Me.lblFylo, "lblFylo")
        Me.lblFylo.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblFylo.CanGrow = False
        Me.lblFylo.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Fylo", "")})
        Me.lblFylo.Name = "lblFylo"
        Me.lblFylo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFylo.ParentStyleUsing.UseBorderColor = False
        Me.lblFylo.ParentStyleUsing.UseBorders = False
        Me.lblFylo.ParentStyleUsing.UseFont = False
        Me.lblFylo.ParentStyleUsing.UseForeColor = False
        Me.lblFylo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblPatronimo
        '
        resources.ApplyResources(Me.lblPatronimo, "lblPatronimo")
        Me.lblPatronimo.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblPatronimo.CanGrow = False
        Me.lblPatronimo.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.AstheneisDataset1, "Astheneis.Patronimo", "")})
        Me.lblPatronimo.Name = "lblPatronimo"
        Me.lblPatronimo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblPatronimo.ParentStyleUsing.UseBorderColor = False
        Me.lblPatronimo.ParentStyleUsing.UseBorders = False
        Me.lblPatronimo.ParentStyleUsing.UseFont = False
        Me.lblPatronimo.ParentStyleUsing.UseForeColor = False
        Me.lblPatronimo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel10
        '
        resources.ApplyResources(Me.XrLabel10, "XrLabel10")
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel10.ParentStyleUsing.UseFont = False
        Me.XrLabel10.ParentStyleUsing.UseForeColor = False
        Me.XrLabel10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel9
        '
        resources.ApplyResources(Me.XrLabel9, "XrLabel9")
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel9.ParentStyleUsing.UseFont = False
        Me.XrLabel9.ParentStyleUsing.UseForeColor = False
        Me.XrLabel9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel8
        '
        resources.ApplyResources(Me.XrLabel8, "XrLabel8")
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.ParentStyleUsing.UseFont = False
        Me.XrLabel8.ParentStyleUsing.UseForeColor = False
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel7
        '
        resources.ApplyResources(Me.XrLabel7, "XrLabel7")
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.ParentStyleUsing.UseFont = False
        Me.XrLabel7.ParentStyleUsing.UseForeColor = False
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel6
        '
        resources.ApplyResources(Me.XrLabel6, "XrLabel6")
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.ParentStyleUsing.UseFont = False
        Me.XrLabel6.ParentStyleUsing.UseForeColor = False
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel5
        '
        resources.ApplyResources(Me.XrLabel5, "XrLabel5")
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.ParentStyleUsing.UseFont = False
        Me.XrLabel5.ParentStyleUsing.UseForeColor = False
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel4
        '
        resources.ApplyResources(Me.XrLabel4, "XrLabel4")
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.ParentStyleUsing.UseFont = False
        Me.XrLabel4.ParentStyleUsing.UseForeColor = False
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel3
        '
        resources.ApplyResources(Me.XrLabel3, "XrLabel3")
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.ParentStyleUsing.UseFont = False
        Me.XrLabel3.ParentStyleUsing.UseForeColor = False
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel2
        '
        resources.ApplyResources(Me.XrLabel2, "XrLabel2")
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.ParentStyleUsing.UseFont = False
        Me.XrLabel2.ParentStyleUsing.UseForeColor = False
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel1
        '
        resources.ApplyResources(Me.XrLabel1, "XrLabel1")
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.ParentStyleUsing.UseFont = False
        Me.XrLabel1.ParentStyleUsing.UseForeColor = False
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLine3
        '
        resources.ApplyResources(Me.XrLine3, "XrLine3")
        Me.XrLine3.LineWidth = 2
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.ParentStyleUsing.UseBackColor = False
        Me.XrLine3.ParentStyleUsing.UseBorderWidth = False
        Me.XrLine3.ParentStyleUsing.UseForeColor = False
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblPageInfo, Me.lblDate})
        Me.PageFooter.Height = 20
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
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTitle})
        Me.ReportHeader.Height = 52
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
        'ReportListAstheneis
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageFooter, Me.ReportHeader})
        Me.DataMember = "Astheneis"
        Me.DataSource = Me.AstheneisDataset1
        Me.Margins = New System.Drawing.Printing.Margins(30, 25, 25, 25)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        CType(Me.AstheneisDataset1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The Photo column holds serialized bytes rather than an image. This handler decodes them and
    ''' puts the result over the "Image" binding for the current row. A DBNull photo skips the
    ''' decoding.
    ''' </summary>
    Private Sub imgPhoto_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles imgPhoto.BeforePrint
        If Not GetCurrentColumnValue("Photo") Is DBNull.Value Then
            ' The patient's card stores the photo as a serialized Bitmap, the one type the treatments' photo binder admits.
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New cPatientTreatment.PhotoBinder}
            ' The CType to Byte() throws InvalidCastException if the column holds anything other
            ' than a byte array.
            Dim ms As New System.IO.MemoryStream(CType(GetCurrentColumnValue("Photo"), Byte()))
            CType(sender, XRPictureBox).Image = CType(bf.Deserialize(ms), System.Drawing.Image)
        End If
    End Sub

    ''' <summary>
    ''' Maps the stored integer to a localized string. Values other than Hidden, Male or Female
    ''' match no Case, so the label keeps its bound raw number. A DBNull value makes CInt throw.
    ''' </summary>
    Private Sub lblFylo_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblFylo.BeforePrint
        Select Case CInt(Report.GetCurrentColumnValue("Fylo"))
            Case Fylo.Hidden
                lblFylo.Text = rm.GetString("WITHOUT_SELECTION")
            Case Fylo.Male
                lblFylo.Text = rm.GetString("MALE")
            Case Fylo.Female
                lblFylo.Text = rm.GetString("FEMALE")
        End Select
    End Sub

    ''' <summary>
    ''' A missing birth date and the default Date both print as a blank. Comparing to Nothing tests
    ''' against Date.MinValue, so 1/1/0001 is treated as no date. Any other value is printed in the
    ''' current culture's short date pattern.
    ''' </summary>
    Private Sub lblGenisi_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblGenisi.BeforePrint
        If IsDBNull(Report.GetCurrentColumnValue("Genisi")) OrElse CDate(Report.GetCurrentColumnValue("Genisi")) = Nothing Then
            lblGenisi.Text = ""
        Else
            lblGenisi.Text = CDate(Report.GetCurrentColumnValue("Genisi")).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Resolves the stored fund ID to its description. Each printed row with a positive ID creates
    ''' a new cAsfalistikoTameio and loads it, and results are not cached, so 100 cards cost 100
    ''' loads.
    ''' </summary>
    Private Sub lblAsfalistikosForeas_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblAsfalistikosForeas.BeforePrint
        ' CInt throws on a DBNull value, so this column must always hold a number.
        Dim insurancecompanyID As Integer = CInt(Report.GetCurrentColumnValue("AsfalistikoTameioID"))
        If insurancecompanyID > 0 Then
            Dim objInsurance As New cAsfalistikoTameio
            objInsurance.objDB = objDB
            objInsurance.LoadObjectWithData(insurancecompanyID.ToString)
            lblAsfalistikosForeas.Text = objInsurance.Description
        Else
            lblAsfalistikosForeas.Text = rm.GetString("WITHOUT_SELECTION")
        End If
    End Sub
End Class
