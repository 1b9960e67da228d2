<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtArithmosApodiksis As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtTransactionDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtValue As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayment))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtTransactionDate = New System.Windows.Forms.DateTimePicker
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtValue = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtArithmosApodiksis = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArithmosApodiksis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Font = Nothing
        Me.Label3.Name = "Label3"
        '
        'dtTransactionDate
        '
        Me.dtTransactionDate.AccessibleDescription = Nothing
        Me.dtTransactionDate.AccessibleName = Nothing
        resources.ApplyResources(Me.dtTransactionDate, "dtTransactionDate")
        Me.dtTransactionDate.BackgroundImage = Nothing
        Me.dtTransactionDate.CalendarFont = Nothing
        Me.dtTransactionDate.CustomFormat = Nothing
        Me.dtTransactionDate.Font = Nothing
        Me.dtTransactionDate.Name = "dtTransactionDate"
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = Nothing
        Me.btnSave.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.BackgroundImage = Nothing
        Me.btnSave.Font = Nothing
        Me.btnSave.Name = "btnSave"
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = Nothing
        Me.btnClose.AccessibleName = Nothing
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.BackgroundImage = Nothing
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = Nothing
        Me.btnClose.Name = "btnClose"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Name = "Label2"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.AccessibleDescription = Nothing
        Me.txtNotes.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.BackgroundImage = Nothing
        Me.txtNotes.Font = Nothing
        Me.txtNotes.Name = "txtNotes"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleDescription = Nothing
        Me.btnDelete.AccessibleName = Nothing
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.BackgroundImage = Nothing
        Me.btnDelete.Font = Nothing
        Me.btnDelete.Name = "btnDelete"
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtValue
        '
        Me.txtValue.AccessibleDescription = Nothing
        Me.txtValue.AccessibleName = Nothing
        resources.ApplyResources(Me.txtValue, "txtValue")
        Appearance1.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Name = resources.GetString("resource.Name")
        Appearance1.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        Appearance1.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        Me.txtValue.Appearance = Appearance1
        Me.txtValue.BackgroundImage = Nothing
        Me.txtValue.Font = Nothing
        Me.txtValue.FormatString = ""
        Me.txtValue.MaskInput = ""
        Me.txtValue.Name = "txtValue"
        Me.txtValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        '
        'txtArithmosApodiksis
        '
        resources.ApplyResources(Me.txtArithmosApodiksis, "txtArithmosApodiksis")
        Me.txtArithmosApodiksis.BackgroundImage = Nothing
        Me.txtArithmosApodiksis.Name = "txtArithmosApodiksis"
        Me.txtArithmosApodiksis.Properties.AccessibleDescription = Nothing
        Me.txtArithmosApodiksis.Properties.AccessibleName = Nothing
        Me.txtArithmosApodiksis.Properties.Appearance.Options.UseTextOptions = True
        Me.txtArithmosApodiksis.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtArithmosApodiksis.Properties.AutoHeight = CType(resources.GetObject("txtArithmosApodiksis.Properties.AutoHeight"), Boolean)
        Me.txtArithmosApodiksis.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtArithmosApodiksis.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.txtArithmosApodiksis.Properties.Mask.AutoComplete = CType(resources.GetObject("txtArithmosApodiksis.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtArithmosApodiksis.Properties.Mask.BeepOnError = CType(resources.GetObject("txtArithmosApodiksis.Properties.Mask.BeepOnError"), Boolean)
        Me.txtArithmosApodiksis.Properties.Mask.EditMask = resources.GetString("txtArithmosApodiksis.Properties.Mask.EditMask")
        Me.txtArithmosApodiksis.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtArithmosApodiksis.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtArithmosApodiksis.Properties.Mask.MaskType = CType(resources.GetObject("txtArithmosApodiksis.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtArithmosApodiksis.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtArithmosApodiksis.Properties.Mask.PlaceHolder"), Char)
        Me.txtArithmosApodiksis.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtArithmosApodiksis.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtArithmosApodiksis.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtArithmosApodiksis.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtArithmosApodiksis.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtArithmosApodiksis.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtArithmosApodiksis.Properties.MaxLength = 10
        Me.txtArithmosApodiksis.Properties.NullValuePrompt = resources.GetString("txtArithmosApodiksis.Properties.NullValuePrompt")
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Font = Nothing
        Me.Label4.Name = "Label4"
        '
        'frmPayment
        '
        Me.AcceptButton = Me.btnSave
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.txtArithmosApodiksis)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtTransactionDate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPayment"
        Me.ShowInTaskbar = False
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArithmosApodiksis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
