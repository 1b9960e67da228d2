<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLabelWithThreeSpinEdits
    Inherits MeldeRio.ctlLabel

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLabelWithThreeSpinEdits))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3Left = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label3Right = New DevExpress.XtraEditors.LabelControl()
        Me.Label1Left = New DevExpress.XtraEditors.LabelControl()
        Me.Label2Left = New DevExpress.XtraEditors.LabelControl()
        Me.Label2Right = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label1Right = New DevExpress.XtraEditors.LabelControl()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControlTitle
        '
        Me.LabelControlTitle.Appearance.Font = CType(resources.GetObject("LabelControlTitle.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.LabelControlTitle, "LabelControlTitle")
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Label3Left, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinEdit3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3Right, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1Left, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2Left, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2Right, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinEdit2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinEdit1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1Right, 2, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Label3Left
        '
        resources.ApplyResources(Me.Label3Left, "Label3Left")
        Me.Label3Left.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label3Left.Name = "Label3Left"
        '
        'SpinEdit3
        '
        resources.ApplyResources(Me.SpinEdit3, "SpinEdit3")
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit3.Properties.Mask.EditMask = resources.GetString("SpinEdit3.Properties.Mask.EditMask")
        Me.SpinEdit3.Properties.MaxLength = 5
        '
        'Label3Right
        '
        resources.ApplyResources(Me.Label3Right, "Label3Right")
        Me.Label3Right.Name = "Label3Right"
        '
        'Label1Left
        '
        resources.ApplyResources(Me.Label1Left, "Label1Left")
        Me.Label1Left.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label1Left.Name = "Label1Left"
        '
        'Label2Left
        '
        resources.ApplyResources(Me.Label2Left, "Label2Left")
        Me.Label2Left.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label2Left.Name = "Label2Left"
        '
        'Label2Right
        '
        resources.ApplyResources(Me.Label2Right, "Label2Right")
        Me.Label2Right.Name = "Label2Right"
        '
        'SpinEdit2
        '
        resources.ApplyResources(Me.SpinEdit2, "SpinEdit2")
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.Mask.EditMask = resources.GetString("SpinEdit2.Properties.Mask.EditMask")
        Me.SpinEdit2.Properties.MaxLength = 5
        '
        'SpinEdit1
        '
        resources.ApplyResources(Me.SpinEdit1, "SpinEdit1")
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.Mask.EditMask = resources.GetString("SpinEdit1.Properties.Mask.EditMask")
        Me.SpinEdit1.Properties.MaxLength = 5
        '
        'Label1Right
        '
        resources.ApplyResources(Me.Label1Right, "Label1Right")
        Me.Label1Right.Name = "Label1Right"
        '
        'ctlLabelWithThreeSpinEdits
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximumSize = New System.Drawing.Size(999999, 110)
        Me.MinimumSize = New System.Drawing.Size(300, 108)
        Me.Name = "ctlLabelWithThreeSpinEdits"
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1Left As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2Left As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2Right As DevExpress.XtraEditors.LabelControl
    Protected WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Protected WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label1Right As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label3Left As DevExpress.XtraEditors.LabelControl
    Protected WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label3Right As DevExpress.XtraEditors.LabelControl

End Class
