<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompactDB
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdBeginSympiknwsi As System.Windows.Forms.Button
    Friend WithEvents lblBackupInfo As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompactDB))
        Me.lblBackupInfo = New System.Windows.Forms.Label
        Me.cmdBeginSympiknwsi = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblBackupInfo
        '
        resources.ApplyResources(Me.lblBackupInfo, "lblBackupInfo")
        Me.lblBackupInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBackupInfo.ForeColor = System.Drawing.Color.DimGray
        Me.lblBackupInfo.Name = "lblBackupInfo"
        '
        'cmdBeginSympiknwsi
        '
        resources.ApplyResources(Me.cmdBeginSympiknwsi, "cmdBeginSympiknwsi")
        Me.cmdBeginSympiknwsi.Name = "cmdBeginSympiknwsi"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'cmdClose
        '
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Name = "cmdClose"
        '
        'frmCompactDB
        '
        Me.AcceptButton = Me.cmdBeginSympiknwsi
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdBeginSympiknwsi)
        Me.Controls.Add(Me.lblBackupInfo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCompactDB"
        Me.ResumeLayout(False)

    End Sub

End Class
