<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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

    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblKatoxos As System.Windows.Forms.Label
    Friend WithEvents lblNomimos As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblNomimos = New System.Windows.Forms.Label()
        Me.lblKatoxos = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.BackColor = System.Drawing.Color.White
        Me.lblVersion.ForeColor = System.Drawing.Color.DimGray
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.UseCompatibleTextRendering = True
        '
        'lblNomimos
        '
        resources.ApplyResources(Me.lblNomimos, "lblNomimos")
        Me.lblNomimos.BackColor = System.Drawing.Color.Transparent
        Me.lblNomimos.ForeColor = System.Drawing.Color.Silver
        Me.lblNomimos.Name = "lblNomimos"
        Me.lblNomimos.UseCompatibleTextRendering = True
        '
        'lblKatoxos
        '
        resources.ApplyResources(Me.lblKatoxos, "lblKatoxos")
        Me.lblKatoxos.BackColor = System.Drawing.Color.Transparent
        Me.lblKatoxos.ForeColor = System.Drawing.Color.Gray
        Me.lblKatoxos.Name = "lblKatoxos"
        Me.lblKatoxos.UseCompatibleTextRendering = True
        '
        'lblCopyright
        '
        resources.ApplyResources(Me.lblCopyright, "lblCopyright")
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.ForeColor = System.Drawing.Color.Gray
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.UseCompatibleTextRendering = True
        '
        'frmSplash
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.melderio_splash_screen_export
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblKatoxos)
        Me.Controls.Add(Me.lblNomimos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
