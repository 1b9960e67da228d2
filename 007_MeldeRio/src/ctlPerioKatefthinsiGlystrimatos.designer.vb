<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPerioKatefthinsiGlystrimatos
    Inherits ctlLabelRadioDynamic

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPerioKatefthinsiGlystrimatos))
        Me.FlowLayoutPanelMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEditGlystrima = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.RadioGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanelMain.SuspendLayout()
        CType(Me.SpinEditGlystrima.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioGroup
        '
        resources.ApplyResources(Me.RadioGroup, "RadioGroup")
        Me.RadioGroup.Properties.AccessibleDescription = resources.GetString("RadioGroup.Properties.AccessibleDescription")
        Me.RadioGroup.Properties.AccessibleName = resources.GetString("RadioGroup.Properties.AccessibleName")
        Me.RadioGroup.Properties.Appearance.BackColor = CType(resources.GetObject("RadioGroup.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.RadioGroup.Properties.Appearance.GradientMode = CType(resources.GetObject("RadioGroup.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.RadioGroup.Properties.Appearance.Image = CType(resources.GetObject("RadioGroup.Properties.Appearance.Image"), System.Drawing.Image)
        Me.RadioGroup.Properties.Appearance.Options.UseBackColor = True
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
        Me.FlowLayoutPanelMain.Controls.Add(Me.LabelControl2)
        Me.FlowLayoutPanelMain.Controls.Add(Me.SpinEditGlystrima)
        Me.FlowLayoutPanelMain.Controls.Add(Me.LabelControl4)
        Me.FlowLayoutPanelMain.Name = "FlowLayoutPanelMain"
        '
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Name = "LabelControl2"
        '
        'SpinEditGlystrima
        '
        resources.ApplyResources(Me.SpinEditGlystrima, "SpinEditGlystrima")
        Me.SpinEditGlystrima.Name = "SpinEditGlystrima"
        Me.SpinEditGlystrima.Properties.AccessibleDescription = resources.GetString("SpinEditGlystrima.Properties.AccessibleDescription")
        Me.SpinEditGlystrima.Properties.AccessibleName = resources.GetString("SpinEditGlystrima.Properties.AccessibleName")
        Me.SpinEditGlystrima.Properties.AutoHeight = CType(resources.GetObject("SpinEditGlystrima.Properties.AutoHeight"), Boolean)
        Me.SpinEditGlystrima.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEditGlystrima.Properties.Mask.AutoComplete = CType(resources.GetObject("SpinEditGlystrima.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SpinEditGlystrima.Properties.Mask.BeepOnError = CType(resources.GetObject("SpinEditGlystrima.Properties.Mask.BeepOnError"), Boolean)
        Me.SpinEditGlystrima.Properties.Mask.EditMask = resources.GetString("SpinEditGlystrima.Properties.Mask.EditMask")
        Me.SpinEditGlystrima.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SpinEditGlystrima.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SpinEditGlystrima.Properties.Mask.MaskType = CType(resources.GetObject("SpinEditGlystrima.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SpinEditGlystrima.Properties.Mask.PlaceHolder = CType(resources.GetObject("SpinEditGlystrima.Properties.Mask.PlaceHolder"), Char)
        Me.SpinEditGlystrima.Properties.Mask.SaveLiteral = CType(resources.GetObject("SpinEditGlystrima.Properties.Mask.SaveLiteral"), Boolean)
        Me.SpinEditGlystrima.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SpinEditGlystrima.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SpinEditGlystrima.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SpinEditGlystrima.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SpinEditGlystrima.Properties.MaxLength = 3
        Me.SpinEditGlystrima.Properties.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.SpinEditGlystrima.Properties.NullValuePrompt = resources.GetString("SpinEditGlystrima.Properties.NullValuePrompt")
        Me.SpinEditGlystrima.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SpinEditGlystrima.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'LabelControl4
        '
        resources.ApplyResources(Me.LabelControl4, "LabelControl4")
        Me.LabelControl4.Name = "LabelControl4"
        '
        'ctlPerioKatefthinsiGlystrimatos
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FlowLayoutPanelMain)
        Me.MinimumSize = New System.Drawing.Size(300, 83)
        Me.Name = "ctlPerioKatefthinsiGlystrimatos"
        Me.Controls.SetChildIndex(Me.RadioGroup, 0)
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.FlowLayoutPanelMain, 0)
        CType(Me.RadioGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanelMain.ResumeLayout(False)
        Me.FlowLayoutPanelMain.PerformLayout()
        CType(Me.SpinEditGlystrima.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanelMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEditGlystrima As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl

End Class
