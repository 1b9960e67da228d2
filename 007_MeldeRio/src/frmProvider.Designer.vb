<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProvider
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProvider))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboProviderType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtAbbreviation = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chSunday = New System.Windows.Forms.CheckBox
        Me.chMonday = New System.Windows.Forms.CheckBox
        Me.chWednesday = New System.Windows.Forms.CheckBox
        Me.chTuesday = New System.Windows.Forms.CheckBox
        Me.chSaturday = New System.Windows.Forms.CheckBox
        Me.chFriday = New System.Windows.Forms.CheckBox
        Me.chThursday = New System.Windows.Forms.CheckBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboAppointmentColor = New ColorPickerCombo.ColorPickerCombo
        Me.Label7 = New System.Windows.Forms.Label
        Me.chHide = New System.Windows.Forms.CheckBox
        Me.chDefault = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.cboProviderType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cboProviderType
        '
        resources.ApplyResources(Me.cboProviderType, "cboProviderType")
        Me.cboProviderType.Name = "cboProviderType"
        Me.cboProviderType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboProviderType.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboProviderType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtName
        '
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.Name = "txtName"
        '
        'txtAbbreviation
        '
        resources.ApplyResources(Me.txtAbbreviation, "txtAbbreviation")
        Me.txtAbbreviation.Name = "txtAbbreviation"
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
        'chSunday
        '
        resources.ApplyResources(Me.chSunday, "chSunday")
        Me.chSunday.Name = "chSunday"
        Me.chSunday.UseVisualStyleBackColor = True
        '
        'chMonday
        '
        resources.ApplyResources(Me.chMonday, "chMonday")
        Me.chMonday.Checked = True
        Me.chMonday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chMonday.Name = "chMonday"
        Me.chMonday.UseVisualStyleBackColor = True
        '
        'chWednesday
        '
        resources.ApplyResources(Me.chWednesday, "chWednesday")
        Me.chWednesday.Checked = True
        Me.chWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chWednesday.Name = "chWednesday"
        Me.chWednesday.UseVisualStyleBackColor = True
        '
        'chTuesday
        '
        resources.ApplyResources(Me.chTuesday, "chTuesday")
        Me.chTuesday.Checked = True
        Me.chTuesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chTuesday.Name = "chTuesday"
        Me.chTuesday.UseVisualStyleBackColor = True
        '
        'chSaturday
        '
        resources.ApplyResources(Me.chSaturday, "chSaturday")
        Me.chSaturday.Name = "chSaturday"
        Me.chSaturday.UseVisualStyleBackColor = True
        '
        'chFriday
        '
        resources.ApplyResources(Me.chFriday, "chFriday")
        Me.chFriday.Checked = True
        Me.chFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chFriday.Name = "chFriday"
        Me.chFriday.UseVisualStyleBackColor = True
        '
        'chThursday
        '
        resources.ApplyResources(Me.chThursday, "chThursday")
        Me.chThursday.Checked = True
        Me.chThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chThursday.Name = "chThursday"
        Me.chThursday.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'cboAppointmentColor
        '
        resources.ApplyResources(Me.cboAppointmentColor, "cboAppointmentColor")
        Me.cboAppointmentColor.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.ToKnown
        Me.cboAppointmentColor.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.LightBahavior
        Me.cboAppointmentColor.Name = "cboAppointmentColor"
        Me.cboAppointmentColor.SelectedColor = System.Drawing.Color.Empty
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'chHide
        '
        resources.ApplyResources(Me.chHide, "chHide")
        Me.chHide.Name = "chHide"
        Me.chHide.UseVisualStyleBackColor = True
        '
        'chDefault
        '
        resources.ApplyResources(Me.chDefault, "chDefault")
        Me.chDefault.Name = "chDefault"
        Me.chDefault.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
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
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'frmProvider
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.cboAppointmentColor)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chHide)
        Me.Controls.Add(Me.chDefault)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.chSaturday)
        Me.Controls.Add(Me.chFriday)
        Me.Controls.Add(Me.chThursday)
        Me.Controls.Add(Me.chWednesday)
        Me.Controls.Add(Me.chTuesday)
        Me.Controls.Add(Me.chMonday)
        Me.Controls.Add(Me.chSunday)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAbbreviation)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboProviderType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookAndFeel.UseWindowsXPTheme = True
        Me.Name = "frmProvider"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.cboProviderType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboProviderType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtAbbreviation As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chSunday As System.Windows.Forms.CheckBox
    Friend WithEvents chMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chThursday As System.Windows.Forms.CheckBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboAppointmentColor As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chHide As System.Windows.Forms.CheckBox
    Friend WithEvents chDefault As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
