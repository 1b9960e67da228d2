<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPerioAnwmaliesSyglisis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPerioAnwmaliesSyglisis))
        Me.FlowLayoutPanelMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.CheckEditLavidodontia = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEditOrizProtaksi = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEditKatakYperkalypsi = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.RadioGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanelMain.SuspendLayout()
        CType(Me.CheckEditLavidodontia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEditOrizProtaksi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEditKatakYperkalypsi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.FlowLayoutPanelMain.Controls.Add(Me.CheckEditLavidodontia)
        Me.FlowLayoutPanelMain.Controls.Add(Me.LabelControl1)
        Me.FlowLayoutPanelMain.Controls.Add(Me.SpinEditOrizProtaksi)
        Me.FlowLayoutPanelMain.Controls.Add(Me.LabelControl3)
        Me.FlowLayoutPanelMain.Controls.Add(Me.LabelControl2)
        Me.FlowLayoutPanelMain.Controls.Add(Me.SpinEditKatakYperkalypsi)
        Me.FlowLayoutPanelMain.Controls.Add(Me.LabelControl4)
        Me.FlowLayoutPanelMain.Name = "FlowLayoutPanelMain"
        '
        'CheckEditLavidodontia
        '
        resources.ApplyResources(Me.CheckEditLavidodontia, "CheckEditLavidodontia")
        Me.CheckEditLavidodontia.Name = "CheckEditLavidodontia"
        Me.CheckEditLavidodontia.Properties.AccessibleDescription = resources.GetString("CheckEditLavidodontia.Properties.AccessibleDescription")
        Me.CheckEditLavidodontia.Properties.AccessibleName = resources.GetString("CheckEditLavidodontia.Properties.AccessibleName")
        Me.CheckEditLavidodontia.Properties.AutoHeight = CType(resources.GetObject("CheckEditLavidodontia.Properties.AutoHeight"), Boolean)
        Me.CheckEditLavidodontia.Properties.AutoWidth = True
        Me.CheckEditLavidodontia.Properties.Caption = resources.GetString("CheckEditLavidodontia.Properties.Caption")
        Me.CheckEditLavidodontia.Properties.DisplayValueChecked = resources.GetString("CheckEditLavidodontia.Properties.DisplayValueChecked")
        Me.CheckEditLavidodontia.Properties.DisplayValueGrayed = resources.GetString("CheckEditLavidodontia.Properties.DisplayValueGrayed")
        Me.CheckEditLavidodontia.Properties.DisplayValueUnchecked = resources.GetString("CheckEditLavidodontia.Properties.DisplayValueUnchecked")
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'SpinEditOrizProtaksi
        '
        resources.ApplyResources(Me.SpinEditOrizProtaksi, "SpinEditOrizProtaksi")
        Me.SpinEditOrizProtaksi.Name = "SpinEditOrizProtaksi"
        Me.SpinEditOrizProtaksi.Properties.AccessibleDescription = resources.GetString("SpinEditOrizProtaksi.Properties.AccessibleDescription")
        Me.SpinEditOrizProtaksi.Properties.AccessibleName = resources.GetString("SpinEditOrizProtaksi.Properties.AccessibleName")
        Me.SpinEditOrizProtaksi.Properties.AutoHeight = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.AutoHeight"), Boolean)
        Me.SpinEditOrizProtaksi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEditOrizProtaksi.Properties.Mask.AutoComplete = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SpinEditOrizProtaksi.Properties.Mask.BeepOnError = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.Mask.BeepOnError"), Boolean)
        Me.SpinEditOrizProtaksi.Properties.Mask.EditMask = resources.GetString("SpinEditOrizProtaksi.Properties.Mask.EditMask")
        Me.SpinEditOrizProtaksi.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SpinEditOrizProtaksi.Properties.Mask.MaskType = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SpinEditOrizProtaksi.Properties.Mask.PlaceHolder = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.Mask.PlaceHolder"), Char)
        Me.SpinEditOrizProtaksi.Properties.Mask.SaveLiteral = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.Mask.SaveLiteral"), Boolean)
        Me.SpinEditOrizProtaksi.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SpinEditOrizProtaksi.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SpinEditOrizProtaksi.Properties.MaxLength = 3
        Me.SpinEditOrizProtaksi.Properties.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.SpinEditOrizProtaksi.Properties.NullValuePrompt = resources.GetString("SpinEditOrizProtaksi.Properties.NullValuePrompt")
        Me.SpinEditOrizProtaksi.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SpinEditOrizProtaksi.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'LabelControl3
        '
        resources.ApplyResources(Me.LabelControl3, "LabelControl3")
        Me.LabelControl3.Name = "LabelControl3"
        '
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Name = "LabelControl2"
        '
        'SpinEditKatakYperkalypsi
        '
        resources.ApplyResources(Me.SpinEditKatakYperkalypsi, "SpinEditKatakYperkalypsi")
        Me.SpinEditKatakYperkalypsi.Name = "SpinEditKatakYperkalypsi"
        Me.SpinEditKatakYperkalypsi.Properties.AccessibleDescription = resources.GetString("SpinEditKatakYperkalypsi.Properties.AccessibleDescription")
        Me.SpinEditKatakYperkalypsi.Properties.AccessibleName = resources.GetString("SpinEditKatakYperkalypsi.Properties.AccessibleName")
        Me.SpinEditKatakYperkalypsi.Properties.AutoHeight = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.AutoHeight"), Boolean)
        Me.SpinEditKatakYperkalypsi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEditKatakYperkalypsi.Properties.Mask.AutoComplete = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SpinEditKatakYperkalypsi.Properties.Mask.BeepOnError = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.Mask.BeepOnError"), Boolean)
        Me.SpinEditKatakYperkalypsi.Properties.Mask.EditMask = resources.GetString("SpinEditKatakYperkalypsi.Properties.Mask.EditMask")
        Me.SpinEditKatakYperkalypsi.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SpinEditKatakYperkalypsi.Properties.Mask.MaskType = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SpinEditKatakYperkalypsi.Properties.Mask.PlaceHolder = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.Mask.PlaceHolder"), Char)
        Me.SpinEditKatakYperkalypsi.Properties.Mask.SaveLiteral = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.Mask.SaveLiteral"), Boolean)
        Me.SpinEditKatakYperkalypsi.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SpinEditKatakYperkalypsi.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SpinEditKatakYperkalypsi.Properties.MaxLength = 3
        Me.SpinEditKatakYperkalypsi.Properties.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.SpinEditKatakYperkalypsi.Properties.NullValuePrompt = resources.GetString("SpinEditKatakYperkalypsi.Properties.NullValuePrompt")
        Me.SpinEditKatakYperkalypsi.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SpinEditKatakYperkalypsi.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'LabelControl4
        '
        resources.ApplyResources(Me.LabelControl4, "LabelControl4")
        Me.LabelControl4.Name = "LabelControl4"
        '
        'ctlPerioAnwmaliesSyglisis
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FlowLayoutPanelMain)
        Me.MinimumSize = New System.Drawing.Size(500, 83)
        Me.Name = "ctlPerioAnwmaliesSyglisis"
        Me.Controls.SetChildIndex(Me.RadioGroup, 0)
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.FlowLayoutPanelMain, 0)
        CType(Me.RadioGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanelMain.ResumeLayout(False)
        Me.FlowLayoutPanelMain.PerformLayout()
        CType(Me.CheckEditLavidodontia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEditOrizProtaksi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEditKatakYperkalypsi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanelMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents CheckEditLavidodontia As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEditOrizProtaksi As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEditKatakYperkalypsi As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl

End Class
