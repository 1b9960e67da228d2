Imports DevExpress.Utils, DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLabelWithTwoSpinEdits
    Inherits ctlLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLabelWithTwoSpinEdits))
        Me.Label1Right = New DevExpress.XtraEditors.LabelControl
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit
        Me.Label2Right = New DevExpress.XtraEditors.LabelControl
        Me.Label2Left = New DevExpress.XtraEditors.LabelControl
        Me.Label1Left = New DevExpress.XtraEditors.LabelControl
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControlTitle
        '
        Me.LabelControlTitle.Appearance.Font = CType(resources.GetObject("LabelControlTitle.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.LabelControlTitle, "LabelControlTitle")
        '
        'Label1Right
        '
        resources.ApplyResources(Me.Label1Right, "Label1Right")
        Me.Label1Right.Name = "Label1Right"
        '
        'SpinEdit1
        '
        resources.ApplyResources(Me.SpinEdit1, "SpinEdit1")
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.Mask.EditMask = resources.GetString("SpinEdit1.Properties.Mask.EditMask")
        Me.SpinEdit1.Properties.MaxLength = 5
        '
        'SpinEdit2
        '
        resources.ApplyResources(Me.SpinEdit2, "SpinEdit2")
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.Mask.EditMask = resources.GetString("SpinEdit2.Properties.Mask.EditMask")
        Me.SpinEdit2.Properties.MaxLength = 5
        '
        'Label2Right
        '
        resources.ApplyResources(Me.Label2Right, "Label2Right")
        Me.Label2Right.Name = "Label2Right"
        '
        'Label2Left
        '
        resources.ApplyResources(Me.Label2Left, "Label2Left")
        Me.Label2Left.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label2Left.Name = "Label2Left"
        '
        'Label1Left
        '
        resources.ApplyResources(Me.Label1Left, "Label1Left")
        Me.Label1Left.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label1Left.Name = "Label1Left"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Label1Left, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2Left, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2Right, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinEdit2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinEdit1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1Right, 2, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ctlLabelWithTwoSpinEdits
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximumSize = New System.Drawing.Size(999999, 84)
        Me.MinimumSize = New System.Drawing.Size(302, 84)
        Me.Name = "ctlLabelWithTwoSpinEdits"
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1Right As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2Right As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2Left As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1Left As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Protected WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Protected WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
End Class
