Imports MainWrk

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOdontotexntisXrewsi
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblParalaviID As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtImerominiaKataxwrisis As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblOfParalavi As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOdontotexntisXrewsi))
        Me.lblParalaviID = New System.Windows.Forms.Label()
        Me.lblOfParalavi = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtImerominiaKataxwrisis = New System.Windows.Forms.DateTimePicker()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPoso = New DevExpress.XtraEditors.TextEdit()
        CType(Me.txtPoso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblParalaviID
        '
        Me.lblParalaviID.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblParalaviID, "lblParalaviID")
        Me.lblParalaviID.Name = "lblParalaviID"
        '
        'lblOfParalavi
        '
        resources.ApplyResources(Me.lblOfParalavi, "lblOfParalavi")
        Me.lblOfParalavi.Name = "lblOfParalavi"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'dtImerominiaKataxwrisis
        '
        resources.ApplyResources(Me.dtImerominiaKataxwrisis, "dtImerominiaKataxwrisis")
        Me.dtImerominiaKataxwrisis.Name = "dtImerominiaKataxwrisis"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.Name = "btnClose"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtPoso
        '
        resources.ApplyResources(Me.txtPoso, "txtPoso")
        Me.txtPoso.Name = "txtPoso"
        Me.txtPoso.Properties.DisplayFormat.FormatString = "c"
        Me.txtPoso.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtPoso.Properties.EditFormat.FormatString = "c"
        Me.txtPoso.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtPoso.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtPoso.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.txtPoso.Properties.Mask.EditMask = resources.GetString("txtPoso.Properties.Mask.EditMask")
        Me.txtPoso.Properties.Mask.MaskType = CType(resources.GetObject("txtPoso.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtPoso.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtPoso.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtPoso.Properties.MaxLength = 12
        '
        'frmOdontotexntisXrewsi
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.txtPoso)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblParalaviID)
        Me.Controls.Add(Me.lblOfParalavi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtImerominiaKataxwrisis)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOdontotexntisXrewsi"
        Me.ShowInTaskbar = False
        CType(Me.txtPoso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPoso As DevExpress.XtraEditors.TextEdit
End Class
