<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmError
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmError))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.lblMessage = New DevExpress.XtraEditors.LabelControl()
        Me.txtErrorDetails = New DevExpress.XtraEditors.MemoEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItemMessageLabel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItemButtonClose = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupError = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItemLeptomeries = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtErrorDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemMessageLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemButtonClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemLeptomeries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AccessibleDescription = Nothing
        Me.LayoutControl1.AccessibleName = Nothing
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.BackgroundImage = Nothing
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.lblMessage)
        Me.LayoutControl1.Controls.Add(Me.txtErrorDetails)
        Me.LayoutControl1.Font = Nothing
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = Nothing
        Me.btnClose.AccessibleName = Nothing
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.BackgroundImage = Nothing
        Me.btnClose.Name = "btnClose"
        Me.btnClose.StyleController = Me.LayoutControl1
        '
        'lblMessage
        '
        Me.lblMessage.AccessibleDescription = Nothing
        Me.lblMessage.AccessibleName = Nothing
        resources.ApplyResources(Me.lblMessage, "lblMessage")
        Me.lblMessage.Appearance.Options.UseTextOptions = True
        Me.lblMessage.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.StyleController = Me.LayoutControl1
        '
        'txtErrorDetails
        '
        resources.ApplyResources(Me.txtErrorDetails, "txtErrorDetails")
        Me.txtErrorDetails.BackgroundImage = Nothing
        Me.txtErrorDetails.EditValue = Nothing
        Me.txtErrorDetails.Name = "txtErrorDetails"
        Me.txtErrorDetails.Properties.AccessibleDescription = Nothing
        Me.txtErrorDetails.Properties.AccessibleName = Nothing
        Me.txtErrorDetails.Properties.NullValuePrompt = resources.GetString("txtErrorDetails.Properties.NullValuePrompt")
        Me.txtErrorDetails.Properties.ReadOnly = True
        Me.txtErrorDetails.StyleController = Me.LayoutControl1
        '
        'LayoutControlGroup1
        '
        resources.ApplyResources(Me.LayoutControlGroup1, "LayoutControlGroup1")
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItemMessageLabel, Me.LayoutControlItemButtonClose, Me.LayoutControlGroupError, Me.EmptySpaceItem1, Me.EmptySpaceItem2})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(497, 145)
        Me.LayoutControlGroup1.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItemMessageLabel
        '
        Me.LayoutControlItemMessageLabel.Control = Me.lblMessage
        resources.ApplyResources(Me.LayoutControlItemMessageLabel, "LayoutControlItemMessageLabel")
        Me.LayoutControlItemMessageLabel.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItemMessageLabel.MinSize = New System.Drawing.Size(70, 17)
        Me.LayoutControlItemMessageLabel.Name = "LayoutControlItemMessageLabel"
        Me.LayoutControlItemMessageLabel.Size = New System.Drawing.Size(477, 70)
        Me.LayoutControlItemMessageLabel.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItemMessageLabel.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItemMessageLabel.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItemMessageLabel.TextToControlDistance = 0
        Me.LayoutControlItemMessageLabel.TextVisible = False
        '
        'LayoutControlItemButtonClose
        '
        Me.LayoutControlItemButtonClose.Control = Me.btnClose
        resources.ApplyResources(Me.LayoutControlItemButtonClose, "LayoutControlItemButtonClose")
        Me.LayoutControlItemButtonClose.Location = New System.Drawing.Point(172, 99)
        Me.LayoutControlItemButtonClose.MaxSize = New System.Drawing.Size(133, 26)
        Me.LayoutControlItemButtonClose.MinSize = New System.Drawing.Size(133, 26)
        Me.LayoutControlItemButtonClose.Name = "LayoutControlItemButtonClose"
        Me.LayoutControlItemButtonClose.Size = New System.Drawing.Size(133, 26)
        Me.LayoutControlItemButtonClose.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItemButtonClose.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItemButtonClose.TextToControlDistance = 0
        Me.LayoutControlItemButtonClose.TextVisible = False
        '
        'LayoutControlGroupError
        '
        resources.ApplyResources(Me.LayoutControlGroupError, "LayoutControlGroupError")
        Me.LayoutControlGroupError.ExpandButtonVisible = True
        Me.LayoutControlGroupError.Expanded = False
        Me.LayoutControlGroupError.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItemLeptomeries})
        Me.LayoutControlGroupError.Location = New System.Drawing.Point(0, 70)
        Me.LayoutControlGroupError.Name = "LayoutControlGroupError"
        Me.LayoutControlGroupError.Size = New System.Drawing.Size(477, 29)
        '
        'LayoutControlItemLeptomeries
        '
        Me.LayoutControlItemLeptomeries.Control = Me.txtErrorDetails
        resources.ApplyResources(Me.LayoutControlItemLeptomeries, "LayoutControlItemLeptomeries")
        Me.LayoutControlItemLeptomeries.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItemLeptomeries.MaxSize = New System.Drawing.Size(453, 197)
        Me.LayoutControlItemLeptomeries.MinSize = New System.Drawing.Size(453, 197)
        Me.LayoutControlItemLeptomeries.Name = "LayoutControlItemLeptomeries"
        Me.LayoutControlItemLeptomeries.Size = New System.Drawing.Size(453, 197)
        Me.LayoutControlItemLeptomeries.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItemLeptomeries.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItemLeptomeries.TextToControlDistance = 0
        Me.LayoutControlItemLeptomeries.TextVisible = False
        '
        'EmptySpaceItem1
        '
        resources.ApplyResources(Me.EmptySpaceItem1, "EmptySpaceItem1")
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 99)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(104, 24)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(172, 26)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        resources.ApplyResources(Me.EmptySpaceItem2, "EmptySpaceItem2")
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(305, 99)
        Me.EmptySpaceItem2.MinSize = New System.Drawing.Size(104, 24)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(172, 26)
        Me.EmptySpaceItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'frmError
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmError"
        Me.ShowIcon = False
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtErrorDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemMessageLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemButtonClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemLeptomeries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtErrorDetails As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LayoutControlItemLeptomeries As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItemMessageLabel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroupError As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItemButtonClose As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
End Class
