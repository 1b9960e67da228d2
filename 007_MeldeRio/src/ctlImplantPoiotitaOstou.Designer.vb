<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlImplantPoiotitaOstou
    Inherits ctlLabel

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Control Designer
    ' It can be modified using the Control Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlImplantPoiotitaOstou))
        Me.CtlRadioImage1 = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImage2 = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImage3 = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImage4 = New MeldeRio.ctlRadioImage()
        Me.SuspendLayout()
        '
        'LabelControlTitle
        '
        Me.LabelControlTitle.Appearance.Font = CType(resources.GetObject("LabelControlTitle.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.LabelControlTitle, "LabelControlTitle")
        '
        'CtlRadioImage1
        '
        resources.ApplyResources(Me.CtlRadioImage1, "CtlRadioImage1")
        Me.CtlRadioImage1.Name = "CtlRadioImage1"
        Me.CtlRadioImage1.TabStop = True
        Me.CtlRadioImage1.UseVisualStyleBackColor = True
        '
        'CtlRadioImage2
        '
        resources.ApplyResources(Me.CtlRadioImage2, "CtlRadioImage2")
        Me.CtlRadioImage2.Name = "CtlRadioImage2"
        Me.CtlRadioImage2.TabStop = True
        Me.CtlRadioImage2.UseVisualStyleBackColor = True
        '
        'CtlRadioImage3
        '
        resources.ApplyResources(Me.CtlRadioImage3, "CtlRadioImage3")
        Me.CtlRadioImage3.Name = "CtlRadioImage3"
        Me.CtlRadioImage3.TabStop = True
        Me.CtlRadioImage3.UseVisualStyleBackColor = True
        '
        'CtlRadioImage4
        '
        resources.ApplyResources(Me.CtlRadioImage4, "CtlRadioImage4")
        Me.CtlRadioImage4.Name = "CtlRadioImage4"
        Me.CtlRadioImage4.TabStop = True
        Me.CtlRadioImage4.UseVisualStyleBackColor = True
        '
        'ctlImplantPoiotitaOstou
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CtlRadioImage4)
        Me.Controls.Add(Me.CtlRadioImage3)
        Me.Controls.Add(Me.CtlRadioImage2)
        Me.Controls.Add(Me.CtlRadioImage1)
        Me.MaximumSize = New System.Drawing.Size(999999, 151)
        Me.MinimumSize = New System.Drawing.Size(380, 151)
        Me.Name = "ctlImplantPoiotitaOstou"
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImage1, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImage2, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImage3, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImage4, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlRadioImage1 As ctlRadioImage
    Friend WithEvents CtlRadioImage2 As ctlRadioImage
    Friend WithEvents CtlRadioImage3 As ctlRadioImage
    Friend WithEvents CtlRadioImage4 As ctlRadioImage

End Class
