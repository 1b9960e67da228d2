<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPerioRiskSynergasiaAsthenous
    Inherits ctlLabel

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPerioRiskSynergasiaAsthenous))
        Me.FlowLayoutPanelMain = New System.Windows.Forms.FlowLayoutPanel
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.SpinEditDeiktis = New DevExpress.XtraEditors.SpinEdit
        Me.SYNERGASIA_ASTHENOUS = New Global.MeldeRio.ctlYesNoLabelCustom
        Me.FlowLayoutPanelMain.SuspendLayout()
        CType(Me.SpinEditDeiktis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.FlowLayoutPanelMain.Controls.Add(Me.LabelControl1)
        Me.FlowLayoutPanelMain.Controls.Add(Me.SpinEditDeiktis)
        Me.FlowLayoutPanelMain.Controls.Add(Me.SYNERGASIA_ASTHENOUS)
        Me.FlowLayoutPanelMain.Name = "FlowLayoutPanelMain"
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'SpinEditDeiktis
        '
        resources.ApplyResources(Me.SpinEditDeiktis, "SpinEditDeiktis")
        Me.SpinEditDeiktis.Name = "SpinEditDeiktis"
        Me.SpinEditDeiktis.Properties.AccessibleDescription = resources.GetString("SpinEditDeiktis.Properties.AccessibleDescription")
        Me.SpinEditDeiktis.Properties.AccessibleName = resources.GetString("SpinEditDeiktis.Properties.AccessibleName")
        Me.SpinEditDeiktis.Properties.AutoHeight = CType(resources.GetObject("SpinEditDeiktis.Properties.AutoHeight"), Boolean)
        Me.SpinEditDeiktis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.SpinEditDeiktis.Properties.Mask.AutoComplete = CType(resources.GetObject("SpinEditDeiktis.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SpinEditDeiktis.Properties.Mask.BeepOnError = CType(resources.GetObject("SpinEditDeiktis.Properties.Mask.BeepOnError"), Boolean)
        Me.SpinEditDeiktis.Properties.Mask.EditMask = resources.GetString("SpinEditDeiktis.Properties.Mask.EditMask")
        Me.SpinEditDeiktis.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SpinEditDeiktis.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SpinEditDeiktis.Properties.Mask.MaskType = CType(resources.GetObject("SpinEditDeiktis.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SpinEditDeiktis.Properties.Mask.PlaceHolder = CType(resources.GetObject("SpinEditDeiktis.Properties.Mask.PlaceHolder"), Char)
        Me.SpinEditDeiktis.Properties.Mask.SaveLiteral = CType(resources.GetObject("SpinEditDeiktis.Properties.Mask.SaveLiteral"), Boolean)
        Me.SpinEditDeiktis.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SpinEditDeiktis.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SpinEditDeiktis.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SpinEditDeiktis.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SpinEditDeiktis.Properties.MaxLength = 3
        Me.SpinEditDeiktis.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEditDeiktis.Properties.NullValuePrompt = resources.GetString("SpinEditDeiktis.Properties.NullValuePrompt")
        Me.SpinEditDeiktis.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SpinEditDeiktis.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'SYNERGASIA_ASTHENOUS
        '
        resources.ApplyResources(Me.SYNERGASIA_ASTHENOUS, "SYNERGASIA_ASTHENOUS")
        Me.SYNERGASIA_ASTHENOUS.Appearance.BorderColor = CType(resources.GetObject("SYNERGASIA_ASTHENOUS.Appearance.BorderColor"), System.Drawing.Color)
        Me.SYNERGASIA_ASTHENOUS.Appearance.GradientMode = CType(resources.GetObject("SYNERGASIA_ASTHENOUS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.SYNERGASIA_ASTHENOUS.Appearance.Image = CType(resources.GetObject("SYNERGASIA_ASTHENOUS.Appearance.Image"), System.Drawing.Image)
        Me.SYNERGASIA_ASTHENOUS.Appearance.Options.UseBorderColor = True
        Me.SYNERGASIA_ASTHENOUS.MyBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SYNERGASIA_ASTHENOUS.Name = "SYNERGASIA_ASTHENOUS"
        '
        'ctlPerioRiskSynergasiaAsthenous
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FlowLayoutPanelMain)
        Me.MaximumSize = New System.Drawing.Size(999999, 56)
        Me.MinimumSize = New System.Drawing.Size(560, 56)
        Me.Name = "ctlPerioRiskSynergasiaAsthenous"
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.FlowLayoutPanelMain, 0)
        Me.FlowLayoutPanelMain.ResumeLayout(False)
        Me.FlowLayoutPanelMain.PerformLayout()
        CType(Me.SpinEditDeiktis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanelMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEditDeiktis As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SYNERGASIA_ASTHENOUS As ctlYesNoLabelCustom
End Class
