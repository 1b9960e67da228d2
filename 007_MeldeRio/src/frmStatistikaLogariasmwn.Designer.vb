<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatistikaLogariasmwn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cboGrafima As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboMinas As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboEtos As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPeriodos As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UltraChart1 As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents cboLogariasmoi As Infragistics.Win.UltraWinEditors.UltraComboEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatistikaLogariasmwn))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cboGrafima = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboLogariasmoi = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboMinas = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboEtos = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboPeriodos = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UltraChart1 = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.SuspendLayout()
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        '
        'cboGrafima
        '
        resources.ApplyResources(Me.cboGrafima, "cboGrafima")
        Appearance1.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Name = resources.GetString("resource.Name")
        Appearance1.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        Appearance1.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        Me.cboGrafima.Appearance = Appearance1
        Me.cboGrafima.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboGrafima.Name = "cboGrafima"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cboLogariasmoi
        '
        resources.ApplyResources(Me.cboLogariasmoi, "cboLogariasmoi")
        Appearance6.FontData.Bold = CType(resources.GetObject("resource.Bold1"), Infragistics.Win.DefaultableBoolean)
        Appearance6.FontData.Italic = CType(resources.GetObject("resource.Italic1"), Infragistics.Win.DefaultableBoolean)
        Appearance6.FontData.Name = resources.GetString("resource.Name1")
        Appearance6.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints1"), Single)
        Appearance6.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout1"), Infragistics.Win.DefaultableBoolean)
        Appearance6.FontData.Underline = CType(resources.GetObject("resource.Underline1"), Infragistics.Win.DefaultableBoolean)
        Me.cboLogariasmoi.Appearance = Appearance6
        Me.cboLogariasmoi.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboLogariasmoi.Name = "cboLogariasmoi"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cboMinas
        '
        resources.ApplyResources(Me.cboMinas, "cboMinas")
        Appearance5.FontData.Bold = CType(resources.GetObject("resource.Bold2"), Infragistics.Win.DefaultableBoolean)
        Appearance5.FontData.Italic = CType(resources.GetObject("resource.Italic2"), Infragistics.Win.DefaultableBoolean)
        Appearance5.FontData.Name = resources.GetString("resource.Name2")
        Appearance5.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints2"), Single)
        Appearance5.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout2"), Infragistics.Win.DefaultableBoolean)
        Appearance5.FontData.Underline = CType(resources.GetObject("resource.Underline2"), Infragistics.Win.DefaultableBoolean)
        Me.cboMinas.Appearance = Appearance5
        Me.cboMinas.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboMinas.Name = "cboMinas"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cboEtos
        '
        resources.ApplyResources(Me.cboEtos, "cboEtos")
        Appearance2.FontData.Bold = CType(resources.GetObject("resource.Bold3"), Infragistics.Win.DefaultableBoolean)
        Appearance2.FontData.Italic = CType(resources.GetObject("resource.Italic3"), Infragistics.Win.DefaultableBoolean)
        Appearance2.FontData.Name = resources.GetString("resource.Name3")
        Appearance2.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints3"), Single)
        Appearance2.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout3"), Infragistics.Win.DefaultableBoolean)
        Appearance2.FontData.Underline = CType(resources.GetObject("resource.Underline3"), Infragistics.Win.DefaultableBoolean)
        Me.cboEtos.Appearance = Appearance2
        Me.cboEtos.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboEtos.Name = "cboEtos"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cboPeriodos
        '
        resources.ApplyResources(Me.cboPeriodos, "cboPeriodos")
        Appearance7.FontData.Bold = CType(resources.GetObject("resource.Bold4"), Infragistics.Win.DefaultableBoolean)
        Appearance7.FontData.Italic = CType(resources.GetObject("resource.Italic4"), Infragistics.Win.DefaultableBoolean)
        Appearance7.FontData.Name = resources.GetString("resource.Name4")
        Appearance7.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints4"), Single)
        Appearance7.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout4"), Infragistics.Win.DefaultableBoolean)
        Appearance7.FontData.Underline = CType(resources.GetObject("resource.Underline4"), Infragistics.Win.DefaultableBoolean)
        Me.cboPeriodos.Appearance = Appearance7
        Me.cboPeriodos.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboPeriodos.Name = "cboPeriodos"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'UltraChart1
        '
        resources.ApplyResources(Me.UltraChart1, "UltraChart1")
        Me.UltraChart1.Axis.X.Extent = 10
        Me.UltraChart1.Axis.X.Labels.ItemFormatString = "<DATA_VALUE:00.00>"
        Me.UltraChart1.Axis.X.MajorGridLines.AlphaLevel = CType(120, Byte)
        Me.UltraChart1.Axis.X.MajorGridLines.Color = System.Drawing.Color.DarkGray
        Me.UltraChart1.Axis.X.MajorGridLines.Visible = False
        Me.UltraChart1.Axis.X.MinorGridLines.AlphaLevel = CType(120, Byte)
        Me.UltraChart1.Axis.X.MinorGridLines.Color = System.Drawing.Color.DarkGray
        Me.UltraChart1.Axis.X.TickmarkInterval = 0.0R
        Me.UltraChart1.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00>"
        Me.UltraChart1.Axis.Y.MajorGridLines.AlphaLevel = CType(120, Byte)
        Me.UltraChart1.Axis.Y.MajorGridLines.Color = System.Drawing.Color.DarkGray
        Me.UltraChart1.Axis.Y.TickmarkInterval = 0.0R
        Me.UltraChart1.Axis.Z.TickmarkInterval = 0.0R
        Me.UltraChart1.Legend.BorderThickness = 0
        Me.UltraChart1.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Bottom
        Me.UltraChart1.Legend.Margins.Bottom = 1
        Me.UltraChart1.Legend.Margins.Top = 63
        Me.UltraChart1.Legend.Visible = True
        Me.UltraChart1.Name = "UltraChart1"
        Me.UltraChart1.TitleBottom.Text = ""
        Me.UltraChart1.TitleTop.Extent = 13
        Me.UltraChart1.TitleTop.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart1.TitleTop.Margins.Bottom = 1
        Me.UltraChart1.TitleTop.Margins.Left = 1
        Me.UltraChart1.TitleTop.Margins.Right = 20
        Me.UltraChart1.TitleTop.Margins.Top = 1
        Me.UltraChart1.TitleTop.VerticalAlign = System.Drawing.StringAlignment.Far
        '
        'frmStatistikaLogariasmwn
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cboGrafima)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboLogariasmoi)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboMinas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboEtos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboPeriodos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UltraChart1)
        Me.Name = "frmStatistikaLogariasmwn"
        Me.ResumeLayout(False)

    End Sub
End Class
