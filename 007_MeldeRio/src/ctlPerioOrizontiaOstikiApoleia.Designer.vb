<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPerioOrizontiaOstikiApoleia
    Inherits MeldeRio.ctlYesNoLabel

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents FlowLayoutPanelMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPerioOrizontiaOstikiApoleia))
        Me.FlowLayoutPanelMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEditGenikevmeni = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEditEntopismeni = New DevExpress.XtraEditors.SpinEdit()
        Me.CtlCboTeethSelectorEntopismeni = New MeldeRio.ctlCboTeethSelector()
        Me.FlowLayoutPanelMain.SuspendLayout()
        CType(Me.SpinEditGenikevmeni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEditEntopismeni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.FlowLayoutPanelMain.Controls.Add(Me.SpinEditGenikevmeni)
        Me.FlowLayoutPanelMain.Controls.Add(Me.LabelControl2)
        Me.FlowLayoutPanelMain.Controls.Add(Me.SpinEditEntopismeni)
        Me.FlowLayoutPanelMain.Controls.Add(Me.CtlCboTeethSelectorEntopismeni)
        Me.FlowLayoutPanelMain.Name = "FlowLayoutPanelMain"
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'SpinEditGenikevmeni
        '
        resources.ApplyResources(Me.SpinEditGenikevmeni, "SpinEditGenikevmeni")
        Me.SpinEditGenikevmeni.Name = "SpinEditGenikevmeni"
        Me.SpinEditGenikevmeni.Properties.AccessibleDescription = resources.GetString("SpinEditGenikevmeni.Properties.AccessibleDescription")
        Me.SpinEditGenikevmeni.Properties.AccessibleName = resources.GetString("SpinEditGenikevmeni.Properties.AccessibleName")
        Me.SpinEditGenikevmeni.Properties.AutoHeight = CType(resources.GetObject("SpinEditGenikevmeni.Properties.AutoHeight"), Boolean)
        Me.SpinEditGenikevmeni.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEditGenikevmeni.Properties.Mask.AutoComplete = CType(resources.GetObject("SpinEditGenikevmeni.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SpinEditGenikevmeni.Properties.Mask.BeepOnError = CType(resources.GetObject("SpinEditGenikevmeni.Properties.Mask.BeepOnError"), Boolean)
        Me.SpinEditGenikevmeni.Properties.Mask.EditMask = resources.GetString("SpinEditGenikevmeni.Properties.Mask.EditMask")
        Me.SpinEditGenikevmeni.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SpinEditGenikevmeni.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SpinEditGenikevmeni.Properties.Mask.MaskType = CType(resources.GetObject("SpinEditGenikevmeni.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SpinEditGenikevmeni.Properties.Mask.PlaceHolder = CType(resources.GetObject("SpinEditGenikevmeni.Properties.Mask.PlaceHolder"), Char)
        Me.SpinEditGenikevmeni.Properties.Mask.SaveLiteral = CType(resources.GetObject("SpinEditGenikevmeni.Properties.Mask.SaveLiteral"), Boolean)
        Me.SpinEditGenikevmeni.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SpinEditGenikevmeni.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SpinEditGenikevmeni.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SpinEditGenikevmeni.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SpinEditGenikevmeni.Properties.MaxLength = 6
        Me.SpinEditGenikevmeni.Properties.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.SpinEditGenikevmeni.Properties.NullValuePrompt = resources.GetString("SpinEditGenikevmeni.Properties.NullValuePrompt")
        Me.SpinEditGenikevmeni.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SpinEditGenikevmeni.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Name = "LabelControl2"
        '
        'SpinEditEntopismeni
        '
        resources.ApplyResources(Me.SpinEditEntopismeni, "SpinEditEntopismeni")
        Me.SpinEditEntopismeni.Name = "SpinEditEntopismeni"
        Me.SpinEditEntopismeni.Properties.AccessibleDescription = resources.GetString("SpinEditEntopismeni.Properties.AccessibleDescription")
        Me.SpinEditEntopismeni.Properties.AccessibleName = resources.GetString("SpinEditEntopismeni.Properties.AccessibleName")
        Me.SpinEditEntopismeni.Properties.AutoHeight = CType(resources.GetObject("SpinEditEntopismeni.Properties.AutoHeight"), Boolean)
        Me.SpinEditEntopismeni.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEditEntopismeni.Properties.Mask.AutoComplete = CType(resources.GetObject("SpinEditEntopismeni.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SpinEditEntopismeni.Properties.Mask.BeepOnError = CType(resources.GetObject("SpinEditEntopismeni.Properties.Mask.BeepOnError"), Boolean)
        Me.SpinEditEntopismeni.Properties.Mask.EditMask = resources.GetString("SpinEditEntopismeni.Properties.Mask.EditMask")
        Me.SpinEditEntopismeni.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SpinEditEntopismeni.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SpinEditEntopismeni.Properties.Mask.MaskType = CType(resources.GetObject("SpinEditEntopismeni.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SpinEditEntopismeni.Properties.Mask.PlaceHolder = CType(resources.GetObject("SpinEditEntopismeni.Properties.Mask.PlaceHolder"), Char)
        Me.SpinEditEntopismeni.Properties.Mask.SaveLiteral = CType(resources.GetObject("SpinEditEntopismeni.Properties.Mask.SaveLiteral"), Boolean)
        Me.SpinEditEntopismeni.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SpinEditEntopismeni.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SpinEditEntopismeni.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SpinEditEntopismeni.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SpinEditEntopismeni.Properties.MaxLength = 6
        Me.SpinEditEntopismeni.Properties.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.SpinEditEntopismeni.Properties.NullValuePrompt = resources.GetString("SpinEditEntopismeni.Properties.NullValuePrompt")
        Me.SpinEditEntopismeni.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SpinEditEntopismeni.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'CtlCboTeethSelectorEntopismeni
        '
        resources.ApplyResources(Me.CtlCboTeethSelectorEntopismeni, "CtlCboTeethSelectorEntopismeni")
        Me.CtlCboTeethSelectorEntopismeni.Name = "CtlCboTeethSelectorEntopismeni"
        '
        'ctlPerioOrizontiaOstikiApoleia
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.BorderColor = CType(resources.GetObject("ctlPerioOrizontiaOstikiApoleia.Appearance.BorderColor"), System.Drawing.Color)
        Me.Appearance.GradientMode = CType(resources.GetObject("ctlPerioOrizontiaOstikiApoleia.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("ctlPerioOrizontiaOstikiApoleia.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseBorderColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FlowLayoutPanelMain)
        Me.MaximumSize = New System.Drawing.Size(999999, 58)
        Me.MinimumSize = New System.Drawing.Size(541, 58)
        Me.Name = "ctlPerioOrizontiaOstikiApoleia"
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.FlowLayoutPanelMain, 0)
        Me.FlowLayoutPanelMain.ResumeLayout(False)
        Me.FlowLayoutPanelMain.PerformLayout()
        CType(Me.SpinEditGenikevmeni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEditEntopismeni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SpinEditGenikevmeni As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEditEntopismeni As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents CtlCboTeethSelectorEntopismeni As MeldeRio.ctlCboTeethSelector
End Class
