<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIatrS2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIatrS1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGrammS1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGrammS2 As System.Windows.Forms.TextBox
    Friend WithEvents chRoles As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoles))
        Me.txtIatrS2 = New System.Windows.Forms.TextBox
        Me.txtIatrS1 = New System.Windows.Forms.TextBox
        Me.txtGrammS1 = New System.Windows.Forms.TextBox
        Me.txtGrammS2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chRoles = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtIatrS2
        '
        Me.txtIatrS2.AccessibleDescription = Nothing
        Me.txtIatrS2.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIatrS2, "txtIatrS2")
        Me.txtIatrS2.BackgroundImage = Nothing
        Me.txtIatrS2.Font = Nothing
        Me.txtIatrS2.Name = "txtIatrS2"
        '
        'txtIatrS1
        '
        Me.txtIatrS1.AccessibleDescription = Nothing
        Me.txtIatrS1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIatrS1, "txtIatrS1")
        Me.txtIatrS1.BackgroundImage = Nothing
        Me.txtIatrS1.Font = Nothing
        Me.txtIatrS1.Name = "txtIatrS1"
        '
        'txtGrammS1
        '
        Me.txtGrammS1.AccessibleDescription = Nothing
        Me.txtGrammS1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtGrammS1, "txtGrammS1")
        Me.txtGrammS1.BackgroundImage = Nothing
        Me.txtGrammS1.Font = Nothing
        Me.txtGrammS1.Name = "txtGrammS1"
        '
        'txtGrammS2
        '
        Me.txtGrammS2.AccessibleDescription = Nothing
        Me.txtGrammS2.AccessibleName = Nothing
        resources.ApplyResources(Me.txtGrammS2, "txtGrammS2")
        Me.txtGrammS2.BackgroundImage = Nothing
        Me.txtGrammS2.Font = Nothing
        Me.txtGrammS2.Name = "txtGrammS2"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Font = Nothing
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Font = Nothing
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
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
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = Nothing
        Me.btnCancel.Name = "btnCancel"
        '
        'chRoles
        '
        Me.chRoles.AccessibleDescription = Nothing
        Me.chRoles.AccessibleName = Nothing
        resources.ApplyResources(Me.chRoles, "chRoles")
        Me.chRoles.BackgroundImage = Nothing
        Me.chRoles.Font = Nothing
        Me.chRoles.Name = "chRoles"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'frmRoles
        '
        Me.AcceptButton = Me.btnSave
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chRoles)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtGrammS1)
        Me.Controls.Add(Me.txtGrammS2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtIatrS1)
        Me.Controls.Add(Me.txtIatrS2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = Nothing
        Me.Name = "frmRoles"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
