<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlResourcesCheckedListBox
    Inherits DevExpress.XtraEditors.XtraUserControl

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PanelControlResourcesListBox = New DevExpress.XtraEditors.PanelControl
        Me.ResourcesCheckedListBoxControl1 = New DevExpress.XtraScheduler.UI.ResourcesCheckedListBoxControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnDown = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp = New DevExpress.XtraEditors.SimpleButton
        CType(Me.PanelControlResourcesListBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlResourcesListBox.SuspendLayout()
        CType(Me.ResourcesCheckedListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControlResourcesListBox
        '
        Me.PanelControlResourcesListBox.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControlResourcesListBox.Controls.Add(Me.btnDown)
        Me.PanelControlResourcesListBox.Controls.Add(Me.btnUp)
        Me.PanelControlResourcesListBox.Controls.Add(Me.ResourcesCheckedListBoxControl1)
        Me.PanelControlResourcesListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControlResourcesListBox.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlResourcesListBox.Name = "PanelControlResourcesListBox"
        Me.PanelControlResourcesListBox.Size = New System.Drawing.Size(232, 179)
        Me.PanelControlResourcesListBox.TabIndex = 1
        '
        'ResourcesCheckedListBoxControl1
        '
        Me.ResourcesCheckedListBoxControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResourcesCheckedListBoxControl1.Location = New System.Drawing.Point(0, 0)
        Me.ResourcesCheckedListBoxControl1.Name = "ResourcesCheckedListBoxControl1"
        Me.ResourcesCheckedListBoxControl1.Size = New System.Drawing.Size(232, 179)
        Me.ResourcesCheckedListBoxControl1.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'btnDown
        '
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.Image = My.Resources.Resources.devx_nbCollapse
        Me.btnDown.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown.Location = New System.Drawing.Point(207, 154)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(22, 22)
        Me.btnDown.TabIndex = 0
        Me.btnDown.Visible = False
        '
        'btnUp
        '
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp.Image = My.Resources.Resources.devx_nbExpand
        Me.btnUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp.Location = New System.Drawing.Point(207, 131)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(22, 22)
        Me.btnUp.TabIndex = 1
        Me.btnUp.Visible = False
        '
        'ctlResourcesCheckedListBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelControlResourcesListBox)
        Me.Name = "ctlResourcesCheckedListBox"
        Me.Size = New System.Drawing.Size(232, 179)
        CType(Me.PanelControlResourcesListBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlResourcesListBox.ResumeLayout(False)
        CType(Me.ResourcesCheckedListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControlResourcesListBox As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ResourcesCheckedListBoxControl1 As DevExpress.XtraScheduler.UI.ResourcesCheckedListBoxControl
    Friend WithEvents btnUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
