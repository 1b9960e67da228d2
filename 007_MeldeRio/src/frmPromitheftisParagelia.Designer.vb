<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPromitheftisParagelia
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dtDateParagelia As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cboYliko As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSimioseis As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPosotita As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPromitheftisParagelia))
        Dim Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.dtDateParagelia = New System.Windows.Forms.DateTimePicker
        Me.lblDate = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.cboYliko = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSimioseis = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPosotita = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtPrice = New DevExpress.XtraEditors.TextEdit
        Me.txtTotal = New DevExpress.XtraEditors.TextEdit
        CType(Me.txtPosotita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtDateParagelia
        '
        resources.ApplyResources(Me.dtDateParagelia, "dtDateParagelia")
        Me.dtDateParagelia.Name = "dtDateParagelia"
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.Name = "btnClose"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        '
        'cboYliko
        '
        Me.cboYliko.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboYliko, "cboYliko")
        Me.cboYliko.Name = "cboYliko"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtSimioseis
        '
        Me.txtSimioseis.AcceptsReturn = True
        resources.ApplyResources(Me.txtSimioseis, "txtSimioseis")
        Me.txtSimioseis.Name = "txtSimioseis"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtPosotita
        '
        Appearance.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        Appearance.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        Appearance.FontData.Name = resources.GetString("resource.Name")
        Appearance.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        Appearance.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        Appearance.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        Me.txtPosotita.Appearance = Appearance
        resources.ApplyResources(Me.txtPosotita, "txtPosotita")
        Me.txtPosotita.MaxValue = 999999.0R
        Me.txtPosotita.MinValue = -999999.0R
        Me.txtPosotita.Name = "txtPosotita"
        Me.txtPosotita.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.txtPosotita.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtPrice
        '
        resources.ApplyResources(Me.txtPrice, "txtPrice")
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Properties.DisplayFormat.FormatString = "c"
        Me.txtPrice.Properties.DisplayFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.txtPrice.Properties.EditFormat.FormatString = "c"
        Me.txtPrice.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.txtPrice.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtPrice.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.txtPrice.Properties.Mask.EditMask = resources.GetString("txtPrice.Properties.Mask.EditMask")
        Me.txtPrice.Properties.Mask.MaskType = CType(resources.GetObject("txtPrice.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtPrice.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtPrice.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtPrice.Properties.MaxLength = 12
        '
        'txtTotal
        '
        resources.ApplyResources(Me.txtTotal, "txtTotal")
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Properties.DisplayFormat.FormatString = "c"
        Me.txtTotal.Properties.DisplayFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.txtTotal.Properties.EditFormat.FormatString = "c"
        Me.txtTotal.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.txtTotal.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtTotal.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.txtTotal.Properties.Mask.EditMask = resources.GetString("txtTotal.Properties.Mask.EditMask")
        Me.txtTotal.Properties.Mask.MaskType = CType(resources.GetObject("txtTotal.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtTotal.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtTotal.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtTotal.Properties.ReadOnly = True
        '
        'frmPromitheftisParagelia
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtPosotita)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSimioseis)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboYliko)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.dtDateParagelia)
        Me.Controls.Add(Me.lblDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPromitheftisParagelia"
        Me.ShowInTaskbar = False
        CType(Me.txtPosotita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPrice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTotal As DevExpress.XtraEditors.TextEdit
End Class
