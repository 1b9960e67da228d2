<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPerioRiskVaktiriakiPlaka
    Inherits MeldeRio.ctlLabel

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPerioRiskVaktiriakiPlaka))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEditDeiktis = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.CtlCboTeethSelectorElafres = New MeldeRio.ctlCboTeethSelector()
        Me.CtlCboTeethSelectorMetries = New MeldeRio.ctlCboTeethSelector()
        Me.CtlCboTeethSelectorMegales = New MeldeRio.ctlCboTeethSelector()
        Me.FlowLayoutPanel1.SuspendLayout()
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
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelControl1)
        Me.FlowLayoutPanel1.Controls.Add(Me.SpinEditDeiktis)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelControl2)
        Me.FlowLayoutPanel1.Controls.Add(Me.CtlCboTeethSelectorElafres)
        Me.FlowLayoutPanel1.Controls.Add(Me.CtlCboTeethSelectorMetries)
        Me.FlowLayoutPanel1.Controls.Add(Me.CtlCboTeethSelectorMegales)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'SpinEditDeiktis
        '
        resources.ApplyResources(Me.SpinEditDeiktis, "SpinEditDeiktis")
        Me.FlowLayoutPanel1.SetFlowBreak(Me.SpinEditDeiktis, True)
        Me.SpinEditDeiktis.Name = "SpinEditDeiktis"
        Me.SpinEditDeiktis.Properties.AccessibleDescription = resources.GetString("SpinEditDeiktis.Properties.AccessibleDescription")
        Me.SpinEditDeiktis.Properties.AccessibleName = resources.GetString("SpinEditDeiktis.Properties.AccessibleName")
        Me.SpinEditDeiktis.Properties.AutoHeight = CType(resources.GetObject("SpinEditDeiktis.Properties.AutoHeight"), Boolean)
        Me.SpinEditDeiktis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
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
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Name = "LabelControl2"
        '
        'CtlCboTeethSelectorElafres
        '
        resources.ApplyResources(Me.CtlCboTeethSelectorElafres, "CtlCboTeethSelectorElafres")
        Me.CtlCboTeethSelectorElafres.Name = "CtlCboTeethSelectorElafres"
        '
        'CtlCboTeethSelectorMetries
        '
        resources.ApplyResources(Me.CtlCboTeethSelectorMetries, "CtlCboTeethSelectorMetries")
        Me.CtlCboTeethSelectorMetries.Name = "CtlCboTeethSelectorMetries"
        '
        'CtlCboTeethSelectorMegales
        '
        resources.ApplyResources(Me.CtlCboTeethSelectorMegales, "CtlCboTeethSelectorMegales")
        Me.CtlCboTeethSelectorMegales.Name = "CtlCboTeethSelectorMegales"
        '
        'ctlPerioRiskVaktiriakiPlaka
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.MaximumSize = New System.Drawing.Size(999999, 84)
        Me.MinimumSize = New System.Drawing.Size(793, 84)
        Me.Name = "ctlPerioRiskVaktiriakiPlaka"
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.FlowLayoutPanel1, 0)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.SpinEditDeiktis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEditDeiktis As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CtlCboTeethSelectorElafres As MeldeRio.ctlCboTeethSelector
    Friend WithEvents CtlCboTeethSelectorMetries As MeldeRio.ctlCboTeethSelector
    Friend WithEvents CtlCboTeethSelectorMegales As MeldeRio.ctlCboTeethSelector
End Class
