<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportListAsthenwnLogariasmoiX
    Inherits DevExpress.XtraPrinting.Preview.PrintPreviewFormEx

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportListAsthenwnLogariasmoiX))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboFilter = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.dateEws = New System.Windows.Forms.DateTimePicker
        Me.dateApo = New System.Windows.Forms.DateTimePicker
        Me.optPeriod = New System.Windows.Forms.RadioButton
        Me.optPliri = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.fController, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cboFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fController
        '
        Me.fController.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.fController.PropertiesBar.AllowLinkLighting = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboFilter)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.dateEws)
        Me.Panel1.Controls.Add(Me.dateApo)
        Me.Panel1.Controls.Add(Me.optPeriod)
        Me.Panel1.Controls.Add(Me.optPliri)
        Me.Panel1.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'cboFilter
        '
        resources.ApplyResources(Me.cboFilter, "cboFilter")
        Me.cboFilter.MenuManager = Me.fPrintBarManager
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Properties.AutoHeight = CType(resources.GetObject("cboFilter.Properties.AutoHeight"), Boolean)
        Me.cboFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboFilter.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboFilter.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cboFilter.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.cboFilter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = My.Resources.Resources.Refresh_16x16
        Me.btnRefresh.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Name = "btnRefresh"
        '
        'dateEws
        '
        Me.dateEws.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dateEws, "dateEws")
        Me.dateEws.Name = "dateEws"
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
        'frmReportListAsthenwnLogariasmoiX
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.Name = "frmReportListAsthenwnLogariasmoiX"
        CType(Me.fController, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.cboFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dateEws As System.Windows.Forms.DateTimePicker
    Friend WithEvents dateApo As System.Windows.Forms.DateTimePicker
    Friend WithEvents optPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents optPliri As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboFilter As DevExpress.XtraEditors.ComboBoxEdit
End Class
