<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPeriEmfAporFatniakisAkroKata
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPeriEmfAporFatniakisAkroKata))
        Me.CtlRadioImageIV = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImageIII = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImageII = New MeldeRio.ctlRadioImage()
        Me.CtlRadioImageI = New MeldeRio.ctlRadioImage()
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
        'CtlRadioImageIV
        '
        resources.ApplyResources(Me.CtlRadioImageIV, "CtlRadioImageIV")
        Me.CtlRadioImageIV.Name = "CtlRadioImageIV"
        Me.CtlRadioImageIV.TabStop = True
        Me.CtlRadioImageIV.UseVisualStyleBackColor = True
        '
        'CtlRadioImageIII
        '
        resources.ApplyResources(Me.CtlRadioImageIII, "CtlRadioImageIII")
        Me.CtlRadioImageIII.Name = "CtlRadioImageIII"
        Me.CtlRadioImageIII.TabStop = True
        Me.CtlRadioImageIII.UseVisualStyleBackColor = True
        '
        'CtlRadioImageII
        '
        resources.ApplyResources(Me.CtlRadioImageII, "CtlRadioImageII")
        Me.CtlRadioImageII.Name = "CtlRadioImageII"
        Me.CtlRadioImageII.TabStop = True
        Me.CtlRadioImageII.UseVisualStyleBackColor = True
        '
        'CtlRadioImageI
        '
        resources.ApplyResources(Me.CtlRadioImageI, "CtlRadioImageI")
        Me.CtlRadioImageI.Name = "CtlRadioImageI"
        Me.CtlRadioImageI.TabStop = True
        Me.CtlRadioImageI.UseVisualStyleBackColor = True
        '
        'ctlPeriEmfAporFatniakisAkroKata
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CtlRadioImageIV)
        Me.Controls.Add(Me.CtlRadioImageIII)
        Me.Controls.Add(Me.CtlRadioImageII)
        Me.Controls.Add(Me.CtlRadioImageI)
        Me.MaximumSize = New System.Drawing.Size(999999, 436)
        Me.MinimumSize = New System.Drawing.Size(761, 436)
        Me.Name = "ctlPeriEmfAporFatniakisAkroKata"
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImageI, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImageII, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImageIII, 0)
        Me.Controls.SetChildIndex(Me.CtlRadioImageIV, 0)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CtlRadioImageIV As MeldeRio.ctlRadioImage
    Friend WithEvents CtlRadioImageIII As MeldeRio.ctlRadioImage
    Friend WithEvents CtlRadioImageII As MeldeRio.ctlRadioImage
    Friend WithEvents CtlRadioImageI As MeldeRio.ctlRadioImage
End Class
