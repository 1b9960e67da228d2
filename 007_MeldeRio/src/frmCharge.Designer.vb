Partial Class frmCharge
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtTransactionDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblRelatedTreatment1 As System.Windows.Forms.Label
    Friend WithEvents lblRelatedTreatment As System.Windows.Forms.Label
  Friend WithEvents btnDelete As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtValue As DevExpress.XtraEditors.TextEdit
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCharge))
    Me.dtTransactionDate = New System.Windows.Forms.DateTimePicker
    Me.btnSave = New System.Windows.Forms.Button
    Me.btnClose = New System.Windows.Forms.Button
    Me.Label2 = New System.Windows.Forms.Label
    Me.txtNotes = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.lblRelatedTreatment1 = New System.Windows.Forms.Label
    Me.lblRelatedTreatment = New System.Windows.Forms.Label
    Me.btnDelete = New System.Windows.Forms.Button
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.txtValue = New DevExpress.XtraEditors.TextEdit
    CType(Me.txtValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'dtTransactionDate
    '
    resources.ApplyResources(Me.dtTransactionDate, "dtTransactionDate")
    Me.dtTransactionDate.Name = "dtTransactionDate"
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
    'Label3
    '
    resources.ApplyResources(Me.Label3, "Label3")
    Me.Label3.Name = "Label3"
    '
    'lblRelatedTreatment1
    '
    resources.ApplyResources(Me.lblRelatedTreatment1, "lblRelatedTreatment1")
    Me.lblRelatedTreatment1.Name = "lblRelatedTreatment1"
    '
    'lblRelatedTreatment
    '
    Me.lblRelatedTreatment.FlatStyle = System.Windows.Forms.FlatStyle.System
    resources.ApplyResources(Me.lblRelatedTreatment, "lblRelatedTreatment")
    Me.lblRelatedTreatment.Name = "lblRelatedTreatment"
    '
    'btnDelete
    '
    resources.ApplyResources(Me.btnDelete, "btnDelete")
    Me.btnDelete.Name = "btnDelete"
    '
    'GroupBox1
    '
    Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    resources.ApplyResources(Me.GroupBox1, "GroupBox1")
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.TabStop = False
    '
    'txtValue
    '
    resources.ApplyResources(Me.txtValue, "txtValue")
    Me.txtValue.Name = "txtValue"
    Me.txtValue.Properties.DisplayFormat.FormatString = "c"
    Me.txtValue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtValue.Properties.EditFormat.FormatString = "c"
    Me.txtValue.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtValue.Properties.LookAndFeel.UseDefaultLookAndFeel = False
    Me.txtValue.Properties.LookAndFeel.UseWindowsXPTheme = True
    Me.txtValue.Properties.Mask.EditMask = resources.GetString("txtValue.Properties.Mask.EditMask")
    Me.txtValue.Properties.Mask.MaskType = CType(resources.GetObject("txtValue.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
    Me.txtValue.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtValue.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
    Me.txtValue.Properties.MaxLength = 12
    '
    'frmCharge
    '
    Me.AcceptButton = Me.btnSave
    resources.ApplyResources(Me, "$this")
    Me.CancelButton = Me.btnClose
    Me.Controls.Add(Me.txtValue)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.btnDelete)
    Me.Controls.Add(Me.lblRelatedTreatment)
    Me.Controls.Add(Me.lblRelatedTreatment1)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.dtTransactionDate)
    Me.Controls.Add(Me.btnSave)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.txtNotes)
    Me.Controls.Add(Me.Label1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmCharge"
    Me.ShowInTaskbar = False
    CType(Me.txtValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
