<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPerioDontiaElipSyno
    Inherits ctlLabel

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPerioDontiaElipSyno))
        Me.FlowLayoutPanelMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.CtlCboTeethSelectorEleiponta = New MeldeRio.ctlCboTeethSelector()
        Me.CtlCboTeethSelectorSynostismena = New MeldeRio.ctlCboTeethSelector()
        Me.FlowLayoutPanelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControlTitle
        '
        resources.ApplyResources(Me.LabelControlTitle, "LabelControlTitle")
        Me.LabelControlTitle.Appearance.DisabledImage = CType(resources.GetObject("LabelControlTitle.Appearance.DisabledImage"), System.Drawing.Image)
        Me.LabelControlTitle.Appearance.Font = CType(resources.GetObject("LabelControlTitle.Appearance.Font"), System.Drawing.Font)
        Me.LabelControlTitle.Appearance.GradientMode = CType(resources.GetObject("LabelControlTitle.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LabelControlTitle.Appearance.HoverImage = CType(resources.GetObject("LabelControlTitle.Appearance.HoverImage"), System.Drawing.Image)
        Me.LabelControlTitle.Appearance.Image = CType(resources.GetObject("LabelControlTitle.Appearance.Image"), System.Drawing.Image)
        Me.LabelControlTitle.Appearance.PressedImage = CType(resources.GetObject("LabelControlTitle.Appearance.PressedImage"), System.Drawing.Image)
        '
        'FlowLayoutPanelMain
        '
        resources.ApplyResources(Me.FlowLayoutPanelMain, "FlowLayoutPanelMain")
        Me.FlowLayoutPanelMain.Controls.Add(Me.CtlCboTeethSelectorEleiponta)
        Me.FlowLayoutPanelMain.Controls.Add(Me.CtlCboTeethSelectorSynostismena)
        Me.FlowLayoutPanelMain.Name = "FlowLayoutPanelMain"
        '
        'CtlCboTeethSelectorEleiponta
        '
        resources.ApplyResources(Me.CtlCboTeethSelectorEleiponta, "CtlCboTeethSelectorEleiponta")
        Me.CtlCboTeethSelectorEleiponta.Name = "CtlCboTeethSelectorEleiponta"
        '
        'CtlCboTeethSelectorSynostismena
        '
        resources.ApplyResources(Me.CtlCboTeethSelectorSynostismena, "CtlCboTeethSelectorSynostismena")
        Me.CtlCboTeethSelectorSynostismena.Name = "CtlCboTeethSelectorSynostismena"
        '
        'ctlPerioDontiaElipSyno
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FlowLayoutPanelMain)
        Me.MaximumSize = New System.Drawing.Size(999999, 58)
        Me.MinimumSize = New System.Drawing.Size(560, 58)
        Me.Name = "ctlPerioDontiaElipSyno"
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.FlowLayoutPanelMain, 0)
        Me.FlowLayoutPanelMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanelMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents CtlCboTeethSelectorEleiponta As MeldeRio.ctlCboTeethSelector
    Friend WithEvents CtlCboTeethSelectorSynostismena As MeldeRio.ctlCboTeethSelector

End Class
