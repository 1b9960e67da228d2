<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlYesNoLabelMemo
    Inherits MeldeRio.ctlYesNoLabel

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
        Me.MemoEdit = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.MemoEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControlTitle
        '
        Me.LabelControlTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControlTitle.Size = New System.Drawing.Size(343, 24)
        '
        'MemoEdit
        '
        Me.MemoEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MemoEdit.Location = New System.Drawing.Point(99, 23)
        Me.MemoEdit.Name = "MemoEdit"
        Me.MemoEdit.Size = New System.Drawing.Size(343, 34)
        Me.MemoEdit.TabIndex = 18
        '
        'Appearance
        '
        Me.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Appearance.Options.UseBorderColor = True
        '
        'ctlYesNoLabelMemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MemoEdit)
        Me.MaximumSize = New System.Drawing.Size(9999, 66)
        Me.MinimumSize = New System.Drawing.Size(300, 64)
        Me.Name = "ctlYesNoLabelMemo"
        Me.Size = New System.Drawing.Size(451, 64)
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.MemoEdit, 0)
        CType(Me.MemoEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents MemoEdit As DevExpress.XtraEditors.MemoEdit

End Class
