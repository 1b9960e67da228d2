<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportOdontiatrikesErgasiesSynola
    Inherits DevExpress.XtraPrinting.Preview.PrintPreviewFormEx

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportOdontiatrikesErgasiesSynola))
        Appearance1 = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dateEws = New System.Windows.Forms.DateTimePicker
        Me.cboKatigoria = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdReport = New System.Windows.Forms.Button
        Me.dateApo = New System.Windows.Forms.DateTimePicker
        Me.optPeriod = New System.Windows.Forms.RadioButton
        Me.optPliri = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.fController, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fController
        '
        Me.fController.PropertiesBar.AllowLinkLighting = False
        '
        'PrintControl
        '
        resources.ApplyResources(Me.PrintControl, "PrintControl")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dateEws)
        Me.Panel1.Controls.Add(Me.cboKatigoria)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmdReport)
        Me.Panel1.Controls.Add(Me.dateApo)
        Me.Panel1.Controls.Add(Me.optPeriod)
        Me.Panel1.Controls.Add(Me.optPliri)
        Me.Panel1.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'dateEws
        '
        Me.dateEws.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dateEws, "dateEws")
        Me.dateEws.Name = "dateEws"
        '
        'cboKatigoria
        '
        Appearance1.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Name = resources.GetString("resource.Name")
        Appearance1.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        Appearance1.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        CType(Me.cboKatigoria, Infragistics.Win.UltraWinEditors.TextEditorControlBase).Appearance = Appearance1
        resources.ApplyResources(Me.cboKatigoria, "cboKatigoria")
        Me.cboKatigoria.DropDownListWidth = 280
        Me.cboKatigoria.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboKatigoria.Name = "cboKatigoria"
        Me.cboKatigoria.Text = Nothing
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmdReport
        '
        resources.ApplyResources(Me.cmdReport, "cmdReport")
        Me.cmdReport.Name = "cmdReport"
        '
        'dateApo
        '
        resources.ApplyResources(Me.dateApo, "dateApo")
        Me.dateApo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateApo.Name = "dateApo"
        '
        'optPeriod
        '
        resources.ApplyResources(Me.optPeriod, "optPeriod")
        Me.optPeriod.Name = "optPeriod"
        '
        'optPliri
        '
        resources.ApplyResources(Me.optPliri, "optPliri")
        Me.optPliri.Name = "optPliri"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'frmReportOdontiatrikesErgasiesSynola
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmReportOdontiatrikesErgasiesSynola"
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.PrintControl, 0)
        CType(Me.fController, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdReport As System.Windows.Forms.Button
    Friend WithEvents dateEws As System.Windows.Forms.DateTimePicker
    Friend WithEvents dateApo As System.Windows.Forms.DateTimePicker
    Friend WithEvents optPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents optPliri As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboKatigoria As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
