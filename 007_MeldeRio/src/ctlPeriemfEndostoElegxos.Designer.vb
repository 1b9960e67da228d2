<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPeriemfEndostoElegxos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPeriemfEndostoElegxos))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.chAkeraia = New DevExpress.XtraEditors.CheckEdit()
        Me.chTeridoniki = New DevExpress.XtraEditors.CheckEdit()
        Me.chApokatastasi = New DevExpress.XtraEditors.CheckEdit()
        Me.chApwleiaProsf = New DevExpress.XtraEditors.CheckEdit()
        Me.chTestZot = New DevExpress.XtraEditors.CheckEdit()
        Me.chEndoTher = New DevExpress.XtraEditors.CheckEdit()
        Me.chPeriAlloiwsi = New DevExpress.XtraEditors.CheckEdit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.chAkeraia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chTeridoniki.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chApokatastasi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chApwleiaProsf.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chTestZot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEndoTher.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chPeriAlloiwsi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.FlowLayoutPanel1.Controls.Add(Me.chAkeraia)
        Me.FlowLayoutPanel1.Controls.Add(Me.chTeridoniki)
        Me.FlowLayoutPanel1.Controls.Add(Me.chApokatastasi)
        Me.FlowLayoutPanel1.Controls.Add(Me.chApwleiaProsf)
        Me.FlowLayoutPanel1.Controls.Add(Me.chTestZot)
        Me.FlowLayoutPanel1.Controls.Add(Me.chEndoTher)
        Me.FlowLayoutPanel1.Controls.Add(Me.chPeriAlloiwsi)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'chAkeraia
        '
        resources.ApplyResources(Me.chAkeraia, "chAkeraia")
        Me.chAkeraia.Name = "chAkeraia"
        Me.chAkeraia.Properties.AccessibleDescription = resources.GetString("chAkeraia.Properties.AccessibleDescription")
        Me.chAkeraia.Properties.AccessibleName = resources.GetString("chAkeraia.Properties.AccessibleName")
        Me.chAkeraia.Properties.AutoHeight = CType(resources.GetObject("chAkeraia.Properties.AutoHeight"), Boolean)
        Me.chAkeraia.Properties.AutoWidth = True
        Me.chAkeraia.Properties.Caption = resources.GetString("chAkeraia.Properties.Caption")
        Me.chAkeraia.Properties.DisplayValueChecked = resources.GetString("chAkeraia.Properties.DisplayValueChecked")
        Me.chAkeraia.Properties.DisplayValueGrayed = resources.GetString("chAkeraia.Properties.DisplayValueGrayed")
        Me.chAkeraia.Properties.DisplayValueUnchecked = resources.GetString("chAkeraia.Properties.DisplayValueUnchecked")
        '
        'chTeridoniki
        '
        resources.ApplyResources(Me.chTeridoniki, "chTeridoniki")
        Me.FlowLayoutPanel1.SetFlowBreak(Me.chTeridoniki, True)
        Me.chTeridoniki.Name = "chTeridoniki"
        Me.chTeridoniki.Properties.AccessibleDescription = resources.GetString("chTeridoniki.Properties.AccessibleDescription")
        Me.chTeridoniki.Properties.AccessibleName = resources.GetString("chTeridoniki.Properties.AccessibleName")
        Me.chTeridoniki.Properties.AutoHeight = CType(resources.GetObject("chTeridoniki.Properties.AutoHeight"), Boolean)
        Me.chTeridoniki.Properties.AutoWidth = True
        Me.chTeridoniki.Properties.Caption = resources.GetString("chTeridoniki.Properties.Caption")
        Me.chTeridoniki.Properties.DisplayValueChecked = resources.GetString("chTeridoniki.Properties.DisplayValueChecked")
        Me.chTeridoniki.Properties.DisplayValueGrayed = resources.GetString("chTeridoniki.Properties.DisplayValueGrayed")
        Me.chTeridoniki.Properties.DisplayValueUnchecked = resources.GetString("chTeridoniki.Properties.DisplayValueUnchecked")
        '
        'chApokatastasi
        '
        resources.ApplyResources(Me.chApokatastasi, "chApokatastasi")
        Me.chApokatastasi.Name = "chApokatastasi"
        Me.chApokatastasi.Properties.AccessibleDescription = resources.GetString("chApokatastasi.Properties.AccessibleDescription")
        Me.chApokatastasi.Properties.AccessibleName = resources.GetString("chApokatastasi.Properties.AccessibleName")
        Me.chApokatastasi.Properties.AutoHeight = CType(resources.GetObject("chApokatastasi.Properties.AutoHeight"), Boolean)
        Me.chApokatastasi.Properties.AutoWidth = True
        Me.chApokatastasi.Properties.Caption = resources.GetString("chApokatastasi.Properties.Caption")
        Me.chApokatastasi.Properties.DisplayValueChecked = resources.GetString("chApokatastasi.Properties.DisplayValueChecked")
        Me.chApokatastasi.Properties.DisplayValueGrayed = resources.GetString("chApokatastasi.Properties.DisplayValueGrayed")
        Me.chApokatastasi.Properties.DisplayValueUnchecked = resources.GetString("chApokatastasi.Properties.DisplayValueUnchecked")
        '
        'chApwleiaProsf
        '
        resources.ApplyResources(Me.chApwleiaProsf, "chApwleiaProsf")
        Me.FlowLayoutPanel1.SetFlowBreak(Me.chApwleiaProsf, True)
        Me.chApwleiaProsf.Name = "chApwleiaProsf"
        Me.chApwleiaProsf.Properties.AccessibleDescription = resources.GetString("chApwleiaProsf.Properties.AccessibleDescription")
        Me.chApwleiaProsf.Properties.AccessibleName = resources.GetString("chApwleiaProsf.Properties.AccessibleName")
        Me.chApwleiaProsf.Properties.AutoHeight = CType(resources.GetObject("chApwleiaProsf.Properties.AutoHeight"), Boolean)
        Me.chApwleiaProsf.Properties.AutoWidth = True
        Me.chApwleiaProsf.Properties.Caption = resources.GetString("chApwleiaProsf.Properties.Caption")
        Me.chApwleiaProsf.Properties.DisplayValueChecked = resources.GetString("chApwleiaProsf.Properties.DisplayValueChecked")
        Me.chApwleiaProsf.Properties.DisplayValueGrayed = resources.GetString("chApwleiaProsf.Properties.DisplayValueGrayed")
        Me.chApwleiaProsf.Properties.DisplayValueUnchecked = resources.GetString("chApwleiaProsf.Properties.DisplayValueUnchecked")
        '
        'chTestZot
        '
        resources.ApplyResources(Me.chTestZot, "chTestZot")
        Me.chTestZot.Name = "chTestZot"
        Me.chTestZot.Properties.AccessibleDescription = resources.GetString("chTestZot.Properties.AccessibleDescription")
        Me.chTestZot.Properties.AccessibleName = resources.GetString("chTestZot.Properties.AccessibleName")
        Me.chTestZot.Properties.AutoHeight = CType(resources.GetObject("chTestZot.Properties.AutoHeight"), Boolean)
        Me.chTestZot.Properties.AutoWidth = True
        Me.chTestZot.Properties.Caption = resources.GetString("chTestZot.Properties.Caption")
        Me.chTestZot.Properties.DisplayValueChecked = resources.GetString("chTestZot.Properties.DisplayValueChecked")
        Me.chTestZot.Properties.DisplayValueGrayed = resources.GetString("chTestZot.Properties.DisplayValueGrayed")
        Me.chTestZot.Properties.DisplayValueUnchecked = resources.GetString("chTestZot.Properties.DisplayValueUnchecked")
        '
        'chEndoTher
        '
        resources.ApplyResources(Me.chEndoTher, "chEndoTher")
        Me.chEndoTher.Name = "chEndoTher"
        Me.chEndoTher.Properties.AccessibleDescription = resources.GetString("chEndoTher.Properties.AccessibleDescription")
        Me.chEndoTher.Properties.AccessibleName = resources.GetString("chEndoTher.Properties.AccessibleName")
        Me.chEndoTher.Properties.AutoHeight = CType(resources.GetObject("chEndoTher.Properties.AutoHeight"), Boolean)
        Me.chEndoTher.Properties.AutoWidth = True
        Me.chEndoTher.Properties.Caption = resources.GetString("chEndoTher.Properties.Caption")
        Me.chEndoTher.Properties.DisplayValueChecked = resources.GetString("chEndoTher.Properties.DisplayValueChecked")
        Me.chEndoTher.Properties.DisplayValueGrayed = resources.GetString("chEndoTher.Properties.DisplayValueGrayed")
        Me.chEndoTher.Properties.DisplayValueUnchecked = resources.GetString("chEndoTher.Properties.DisplayValueUnchecked")
        '
        'chPeriAlloiwsi
        '
        resources.ApplyResources(Me.chPeriAlloiwsi, "chPeriAlloiwsi")
        Me.chPeriAlloiwsi.Name = "chPeriAlloiwsi"
        Me.chPeriAlloiwsi.Properties.AccessibleDescription = resources.GetString("chPeriAlloiwsi.Properties.AccessibleDescription")
        Me.chPeriAlloiwsi.Properties.AccessibleName = resources.GetString("chPeriAlloiwsi.Properties.AccessibleName")
        Me.chPeriAlloiwsi.Properties.AutoHeight = CType(resources.GetObject("chPeriAlloiwsi.Properties.AutoHeight"), Boolean)
        Me.chPeriAlloiwsi.Properties.AutoWidth = True
        Me.chPeriAlloiwsi.Properties.Caption = resources.GetString("chPeriAlloiwsi.Properties.Caption")
        Me.chPeriAlloiwsi.Properties.DisplayValueChecked = resources.GetString("chPeriAlloiwsi.Properties.DisplayValueChecked")
        Me.chPeriAlloiwsi.Properties.DisplayValueGrayed = resources.GetString("chPeriAlloiwsi.Properties.DisplayValueGrayed")
        Me.chPeriAlloiwsi.Properties.DisplayValueUnchecked = resources.GetString("chPeriAlloiwsi.Properties.DisplayValueUnchecked")
        '
        'ctlPeriemfEndostoElegxos
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.MaximumSize = New System.Drawing.Size(999999, 103)
        Me.MinimumSize = New System.Drawing.Size(500, 103)
        Me.Name = "ctlPeriemfEndostoElegxos"
        Me.Controls.SetChildIndex(Me.LabelControlTitle, 0)
        Me.Controls.SetChildIndex(Me.FlowLayoutPanel1, 0)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.chAkeraia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chTeridoniki.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chApokatastasi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chApwleiaProsf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chTestZot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEndoTher.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chPeriAlloiwsi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chAkeraia As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chTeridoniki As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chApokatastasi As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chApwleiaProsf As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chTestZot As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chEndoTher As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chPeriAlloiwsi As DevExpress.XtraEditors.CheckEdit

End Class
