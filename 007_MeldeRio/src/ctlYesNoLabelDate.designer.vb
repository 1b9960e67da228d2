<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlYesNoLabelDate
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
        Me.DateEditMain = New DevExpress.XtraEditors.DateEdit()
        CType(Me.DateEditMain.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditMain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControlTitle
        '
        Me.LabelControlTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControlTitle.Size = New System.Drawing.Size(337, 24)
        '
        'DateEditMain
        '
        Me.DateEditMain.EditValue = Nothing
        Me.DateEditMain.Location = New System.Drawing.Point(99, 23)
        Me.DateEditMain.Name = "DateEditMain"
        Me.DateEditMain.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditMain.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditMain.Size = New System.Drawing.Size(134, 20)
        Me.DateEditMain.TabIndex = 21
        '
        'Appearance
        '
        Me.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Appearance.Options.UseBorderColor = True
        '
        'ctlYesNoLabelDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DateEditMain)
        Me.MaximumSize = New System.Drawing.Size(99999, 50)
        Me.MinimumSize = New System.Drawing.Size(200, 50)
        Me.Name = "ctlYesNoLabelDate"
        Me.Size = New System.Drawing.Size(439, 50)
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.DateEditMain, 0)
        CType(Me.DateEditMain.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditMain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DateEditMain As DevExpress.XtraEditors.DateEdit

End Class
