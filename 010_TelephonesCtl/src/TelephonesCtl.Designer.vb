<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TelephonesCtl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TelephonesCtl))
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.mnuTelephones = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOikias = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuErgasias = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKinito = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFax = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAllo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTelephones.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTelephone
        '
        Me.lblTelephone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTelephone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuTelephones
        '
        Me.mnuTelephones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOikias, Me.mnuErgasias, Me.mnuKinito, Me.mnuFax, Me.mnuAllo})
        Me.mnuTelephones.Name = "mnuTelephones"
        '
        'mnuOikias
        '
        Me.mnuOikias.Name = "mnuOikias"
        resources.ApplyResources(Me.mnuOikias, "mnuOikias")
        '
        'mnuErgasias
        '
        Me.mnuErgasias.Name = "mnuErgasias"
        resources.ApplyResources(Me.mnuErgasias, "mnuErgasias")
        '
        'mnuKinito
        '
        Me.mnuKinito.Name = "mnuKinito"
        resources.ApplyResources(Me.mnuKinito, "mnuKinito")
        '
        'mnuFax
        '
        Me.mnuFax.Name = "mnuFax"
        resources.ApplyResources(Me.mnuFax, "mnuFax")
        '
        'mnuAllo
        '
        Me.mnuAllo.Name = "mnuAllo"
        resources.ApplyResources(Me.mnuAllo, "mnuAllo")
        '
        'TelephonesCtl
        '
        Me.Controls.Add(Me.lblTelephone)
        Me.Name = "TelephonesCtl"
        Me.Size = New System.Drawing.Size(80, 20)
        Me.mnuTelephones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents mnuTelephones As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOikias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuErgasias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKinito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAllo As System.Windows.Forms.ToolStripMenuItem
End Class
