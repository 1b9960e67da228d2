<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAstheniRandevouDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtEnarksi As System.Windows.Forms.TextBox
    Friend WithEvents txtLiksi As System.Windows.Forms.TextBox
    Friend WithEvents txtSimioseis As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkAutoDelete As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAutoKatastasi As System.Windows.Forms.CheckBox
    Friend WithEvents cboKatastasi As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtOnomateponimo As DevExpress.XtraEditors.ButtonEdit
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAstheniRandevouDialog))
        Dim resource As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtEnarksi = New System.Windows.Forms.TextBox
        Me.txtLiksi = New System.Windows.Forms.TextBox
        Me.txtSimioseis = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtOnomateponimo = New DevExpress.XtraEditors.ButtonEdit
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkAutoDelete = New System.Windows.Forms.CheckBox
        Me.ChkAutoKatastasi = New System.Windows.Forms.CheckBox
        Me.cboKatastasi = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboProvider = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.txtOnomateponimo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'txtEnarksi
        '
        resources.ApplyResources(Me.txtEnarksi, "txtEnarksi")
        Me.txtEnarksi.Name = "txtEnarksi"
        '
        'txtLiksi
        '
        resources.ApplyResources(Me.txtLiksi, "txtLiksi")
        Me.txtLiksi.Name = "txtLiksi"
        '
        'txtSimioseis
        '
        Me.txtSimioseis.AcceptsReturn = True
        resources.ApplyResources(Me.txtSimioseis, "txtSimioseis")
        Me.txtSimioseis.Name = "txtSimioseis"
        '
        'txtOnomateponimo
        '
        Me.txtOnomateponimo.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.txtOnomateponimo, "txtOnomateponimo")
        Me.txtOnomateponimo.Name = "txtOnomateponimo"
        Me.txtOnomateponimo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("txtOnomateponimo.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines), resources.GetString("txtOnomateponimo.Properties.Buttons1"))})
        Me.txtOnomateponimo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtOnomateponimo.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.txtOnomateponimo.Properties.ReadOnly = True
        Me.txtOnomateponimo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ChkAutoDelete
        '
        resources.ApplyResources(Me.ChkAutoDelete, "ChkAutoDelete")
        Me.ChkAutoDelete.Name = "ChkAutoDelete"
        '
        'ChkAutoKatastasi
        '
        resources.ApplyResources(Me.ChkAutoKatastasi, "ChkAutoKatastasi")
        Me.ChkAutoKatastasi.Name = "ChkAutoKatastasi"
        '
        'cboKatastasi
        '
        resource.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        resource.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        resource.FontData.Name = resources.GetString("resource.Name")
        resource.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        resource.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        resource.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        Me.cboKatastasi.Appearance = resource
        resources.ApplyResources(Me.cboKatastasi, "cboKatastasi")
        Me.cboKatastasi.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboKatastasi.Name = "cboKatastasi"
        Me.cboKatastasi.Text = Nothing
        '
        'cboProvider
        '
        resources.ApplyResources(Me.cboProvider, "cboProvider")
        Me.cboProvider.Name = "cboProvider"
        Me.cboProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboProvider.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboProvider.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cboProvider.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.cboProvider.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'frmAstheniRandevouDialog
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboProvider)
        Me.Controls.Add(Me.txtOnomateponimo)
        Me.Controls.Add(Me.cboKatastasi)
        Me.Controls.Add(Me.ChkAutoKatastasi)
        Me.Controls.Add(Me.ChkAutoDelete)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtSimioseis)
        Me.Controls.Add(Me.txtLiksi)
        Me.Controls.Add(Me.txtEnarksi)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAstheniRandevouDialog"
        Me.ShowInTaskbar = False
        CType(Me.txtOnomateponimo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboProvider As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
