<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSyntagi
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnPrintPreview As System.Windows.Forms.Button
    Friend WithEvents txtSyntagi As System.Windows.Forms.TextBox
    Friend WithEvents btnPreviewX1 As System.Windows.Forms.Button
    Friend WithEvents btnPrintA5 As System.Windows.Forms.Button
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents btnPrintA4 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSyntagi))
        Me.btnPrintA4 = New System.Windows.Forms.Button
        Me.btnPrintPreview = New System.Windows.Forms.Button
        Me.txtSyntagi = New System.Windows.Forms.TextBox
        Me.btnPreviewX1 = New System.Windows.Forms.Button
        Me.btnPrintA5 = New System.Windows.Forms.Button
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.SuspendLayout()
        '
        'btnPrintA4
        '
        resources.ApplyResources(Me.btnPrintA4, "btnPrintA4")
        Me.btnPrintA4.Name = "btnPrintA4"
        '
        'btnPrintPreview
        '
        resources.ApplyResources(Me.btnPrintPreview, "btnPrintPreview")
        Me.btnPrintPreview.Name = "btnPrintPreview"
        '
        'txtSyntagi
        '
        Me.txtSyntagi.AcceptsReturn = True
        resources.ApplyResources(Me.txtSyntagi, "txtSyntagi")
        Me.txtSyntagi.Name = "txtSyntagi"
        '
        'btnPreviewX1
        '
        resources.ApplyResources(Me.btnPreviewX1, "btnPreviewX1")
        Me.btnPreviewX1.Name = "btnPreviewX1"
        '
        'btnPrintA5
        '
        resources.ApplyResources(Me.btnPrintA5, "btnPrintA5")
        Me.btnPrintA5.Name = "btnPrintA5"
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2007 Blue"
        '
        'frmSyntagi
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnPrintA5)
        Me.Controls.Add(Me.btnPreviewX1)
        Me.Controls.Add(Me.txtSyntagi)
        Me.Controls.Add(Me.btnPrintA4)
        Me.Controls.Add(Me.btnPrintPreview)
        Me.Name = "frmSyntagi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
