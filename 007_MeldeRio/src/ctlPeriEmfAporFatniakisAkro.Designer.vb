<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPeriEmfAporFatniakisAkro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPeriEmfAporFatniakisAkro))
        Me.CtlRadioImageD = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImageC = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImageB = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImageA = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImageEparkis = New MeldeRio.ctlRadioImage()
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
        'CtlRadioImageD
        '
        resources.ApplyResources(Me.CtlRadioImageD, "CtlRadioImageD")
        Me.CtlRadioImageD.Name = "CtlRadioImageD"
        Me.CtlRadioImageD.TabStop = True
        Me.CtlRadioImageD.UseVisualStyleBackColor = True
        '
        'CtlRadioImageC
        '
        resources.ApplyResources(Me.CtlRadioImageC, "CtlRadioImageC")
        Me.CtlRadioImageC.Name = "CtlRadioImageC"
        Me.CtlRadioImageC.TabStop = True
        Me.CtlRadioImageC.UseVisualStyleBackColor = True
        '
        'CtlRadioImageB
        '
        resources.ApplyResources(Me.CtlRadioImageB, "CtlRadioImageB")
        Me.CtlRadioImageB.Name = "CtlRadioImageB"
        Me.CtlRadioImageB.TabStop = True
        Me.CtlRadioImageB.UseVisualStyleBackColor = False
        '
        'CtlRadioImageA
        '
        resources.ApplyResources(Me.CtlRadioImageA, "CtlRadioImageA")
        Me.CtlRadioImageA.Name = "CtlRadioImageA"
        Me.CtlRadioImageA.TabStop = True
        Me.CtlRadioImageA.UseVisualStyleBackColor = True
        '
        'CtlRadioImageEparkis
        '
        resources.ApplyResources(Me.CtlRadioImageEparkis, "CtlRadioImageEparkis")
        Me.CtlRadioImageEparkis.Name = "CtlRadioImageEparkis"
        Me.CtlRadioImageEparkis.TabStop = True
        Me.CtlRadioImageEparkis.UseVisualStyleBackColor = True
        '
        'ctlPeriEmfAporFatniakisAkro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CtlRadioImageD)
        Me.Controls.Add(Me.CtlRadioImageC)
        Me.Controls.Add(Me.CtlRadioImageB)
        Me.Controls.Add(Me.CtlRadioImageA)
        Me.Controls.Add(Me.CtlRadioImageEparkis)
        Me.MaximumSize = New System.Drawing.Size(799, 228)
        Me.MinimumSize = New System.Drawing.Size(734, 228)
        Me.Name = "ctlPeriEmfAporFatniakisAkro"
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImageEparkis, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImageA, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImageB, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImageC, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImageD, 0)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CtlRadioImageEparkis As MeldeRio.ctlRadioImage
    Friend WithEvents CtlRadioImageA As MeldeRio.ctlRadioImage
    Friend WithEvents CtlRadioImageB As MeldeRio.ctlRadioImage
    Friend WithEvents CtlRadioImageC As MeldeRio.ctlRadioImage
    Friend WithEvents CtlRadioImageD As MeldeRio.ctlRadioImage
End Class
