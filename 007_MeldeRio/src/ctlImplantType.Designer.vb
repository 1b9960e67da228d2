<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlImplantType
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlImplantType))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEditDiameter = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEditMhkos = New DevExpress.XtraEditors.SpinEdit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SpinEditDiameter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEditMhkos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl4, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl5, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinEditDiameter, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinEditMhkos, 1, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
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
        'LabelControl4
        '
        resources.ApplyResources(Me.LabelControl4, "LabelControl4")
        Me.LabelControl4.Name = "LabelControl4"
        '
        'LabelControl5
        '
        resources.ApplyResources(Me.LabelControl5, "LabelControl5")
        Me.LabelControl5.Name = "LabelControl5"
        '
        'SpinEditDiameter
        '
        resources.ApplyResources(Me.SpinEditDiameter, "SpinEditDiameter")
        Me.SpinEditDiameter.Name = "SpinEditDiameter"
        Me.SpinEditDiameter.Properties.AccessibleDescription = resources.GetString("SpinEditDiameter.Properties.AccessibleDescription")
        Me.SpinEditDiameter.Properties.AccessibleName = resources.GetString("SpinEditDiameter.Properties.AccessibleName")
        Me.SpinEditDiameter.Properties.AutoHeight = CType(resources.GetObject("SpinEditDiameter.Properties.AutoHeight"), Boolean)
        Me.SpinEditDiameter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEditDiameter.Properties.Mask.AutoComplete = CType(resources.GetObject("SpinEditDiameter.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SpinEditDiameter.Properties.Mask.BeepOnError = CType(resources.GetObject("SpinEditDiameter.Properties.Mask.BeepOnError"), Boolean)
        Me.SpinEditDiameter.Properties.Mask.EditMask = resources.GetString("SpinEditDiameter.Properties.Mask.EditMask")
        Me.SpinEditDiameter.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SpinEditDiameter.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SpinEditDiameter.Properties.Mask.MaskType = CType(resources.GetObject("SpinEditDiameter.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SpinEditDiameter.Properties.Mask.PlaceHolder = CType(resources.GetObject("SpinEditDiameter.Properties.Mask.PlaceHolder"), Char)
        Me.SpinEditDiameter.Properties.Mask.SaveLiteral = CType(resources.GetObject("SpinEditDiameter.Properties.Mask.SaveLiteral"), Boolean)
        Me.SpinEditDiameter.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SpinEditDiameter.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SpinEditDiameter.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SpinEditDiameter.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SpinEditDiameter.Properties.MaxLength = 6
        Me.SpinEditDiameter.Properties.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.SpinEditDiameter.Properties.NullValuePrompt = resources.GetString("SpinEditDiameter.Properties.NullValuePrompt")
        Me.SpinEditDiameter.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SpinEditDiameter.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'SpinEditMhkos
        '
        resources.ApplyResources(Me.SpinEditMhkos, "SpinEditMhkos")
        Me.SpinEditMhkos.Name = "SpinEditMhkos"
        Me.SpinEditMhkos.Properties.AccessibleDescription = resources.GetString("SpinEditMhkos.Properties.AccessibleDescription")
        Me.SpinEditMhkos.Properties.AccessibleName = resources.GetString("SpinEditMhkos.Properties.AccessibleName")
        Me.SpinEditMhkos.Properties.AutoHeight = CType(resources.GetObject("SpinEditMhkos.Properties.AutoHeight"), Boolean)
        Me.SpinEditMhkos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEditMhkos.Properties.Mask.AutoComplete = CType(resources.GetObject("SpinEditMhkos.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SpinEditMhkos.Properties.Mask.BeepOnError = CType(resources.GetObject("SpinEditMhkos.Properties.Mask.BeepOnError"), Boolean)
        Me.SpinEditMhkos.Properties.Mask.EditMask = resources.GetString("SpinEditMhkos.Properties.Mask.EditMask")
        Me.SpinEditMhkos.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SpinEditMhkos.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SpinEditMhkos.Properties.Mask.MaskType = CType(resources.GetObject("SpinEditMhkos.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SpinEditMhkos.Properties.Mask.PlaceHolder = CType(resources.GetObject("SpinEditMhkos.Properties.Mask.PlaceHolder"), Char)
        Me.SpinEditMhkos.Properties.Mask.SaveLiteral = CType(resources.GetObject("SpinEditMhkos.Properties.Mask.SaveLiteral"), Boolean)
        Me.SpinEditMhkos.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SpinEditMhkos.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SpinEditMhkos.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SpinEditMhkos.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SpinEditMhkos.Properties.MaxLength = 6
        Me.SpinEditMhkos.Properties.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.SpinEditMhkos.Properties.NullValuePrompt = resources.GetString("SpinEditMhkos.Properties.NullValuePrompt")
        Me.SpinEditMhkos.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SpinEditMhkos.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'ctlImplantType
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximumSize = New System.Drawing.Size(999999, 81)
        Me.MinimumSize = New System.Drawing.Size(302, 81)
        Me.Name = "ctlImplantType"
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.SpinEditDiameter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEditMhkos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEditDiameter As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEditMhkos As DevExpress.XtraEditors.SpinEdit

End Class
