<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPerioRiskRadarPrognwsi
    Inherits ctlFieldBase

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPerioRiskRadarPrognwsi))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RiskRadar = New Elvovex.Charts.ChartControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPolygonSurface = New DevExpress.XtraEditors.LabelControl()
        Me.lblRecall = New DevExpress.XtraEditors.LabelControl()
        Me.lblPerioRisk = New DevExpress.XtraEditors.LabelControl()
        Me.SpinAge = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinPD = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinMissingTeeth = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinBoneLoss = New DevExpress.XtraEditors.SpinEdit()
        Me.RadioGroupNumSPerTooth = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGen = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioEnvirSmoke = New DevExpress.XtraEditors.RadioGroup()
        Me.SpinNumOfTeethAndImp = New MeldeRio.ctlSpinWithLabel()
        Me.SpinNumOfBOP = New MeldeRio.ctlSpinWithLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SpinAge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinPD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinMissingTeeth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoneLoss.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroupNumSPerTooth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioEnvirSmoke.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.RiskRadar, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl5, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl6, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl7, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl8, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl9, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPolygonSurface, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.lblRecall, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPerioRisk, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinAge, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinPD, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinMissingTeeth, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinBoneLoss, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioGroupNumSPerTooth, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioGen, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioEnvirSmoke, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinNumOfTeethAndImp, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SpinNumOfBOP, 2, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'RiskRadar
        '
        Me.RiskRadar.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.RiskRadar, "RiskRadar")
        Me.RiskRadar.Name = "RiskRadar"
        Me.TableLayoutPanel1.SetRowSpan(Me.RiskRadar, 9)
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.Name = "LabelControl2"
        '
        'LabelControl3
        '
        resources.ApplyResources(Me.LabelControl3, "LabelControl3")
        Me.LabelControl3.Name = "LabelControl3"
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
        'LabelControl6
        '
        resources.ApplyResources(Me.LabelControl6, "LabelControl6")
        Me.LabelControl6.Name = "LabelControl6"
        '
        'LabelControl7
        '
        Me.LabelControl7.AllowHtmlString = True
        resources.ApplyResources(Me.LabelControl7, "LabelControl7")
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.Name = "LabelControl7"
        '
        'LabelControl8
        '
        resources.ApplyResources(Me.LabelControl8, "LabelControl8")
        Me.LabelControl8.Name = "LabelControl8"
        '
        'LabelControl9
        '
        resources.ApplyResources(Me.LabelControl9, "LabelControl9")
        Me.LabelControl9.Name = "LabelControl9"
        '
        'lblPolygonSurface
        '
        Me.lblPolygonSurface.AllowHtmlString = True
        Me.lblPolygonSurface.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.lblPolygonSurface, "lblPolygonSurface")
        Me.lblPolygonSurface.Name = "lblPolygonSurface"
        '
        'lblRecall
        '
        Me.lblRecall.AllowHtmlString = True
        Me.lblRecall.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.lblRecall, "lblRecall")
        Me.lblRecall.Name = "lblRecall"
        '
        'lblPerioRisk
        '
        Me.lblPerioRisk.AllowHtmlString = True
        Me.lblPerioRisk.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.lblPerioRisk, "lblPerioRisk")
        Me.lblPerioRisk.Name = "lblPerioRisk"
        '
        'SpinAge
        '
        resources.ApplyResources(Me.SpinAge, "SpinAge")
        Me.SpinAge.Name = "SpinAge"
        Me.SpinAge.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinAge.Properties.IsFloatValue = False
        Me.SpinAge.Properties.Mask.EditMask = resources.GetString("SpinAge.Properties.Mask.EditMask")
        Me.SpinAge.Properties.MaxLength = 3
        '
        'SpinPD
        '
        resources.ApplyResources(Me.SpinPD, "SpinPD")
        Me.SpinPD.Name = "SpinPD"
        Me.SpinPD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinPD.Properties.IsFloatValue = False
        Me.SpinPD.Properties.Mask.EditMask = resources.GetString("SpinPD.Properties.Mask.EditMask")
        Me.SpinPD.Properties.MaxLength = 3
        '
        'SpinMissingTeeth
        '
        resources.ApplyResources(Me.SpinMissingTeeth, "SpinMissingTeeth")
        Me.SpinMissingTeeth.Name = "SpinMissingTeeth"
        Me.SpinMissingTeeth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinMissingTeeth.Properties.IsFloatValue = False
        Me.SpinMissingTeeth.Properties.Mask.EditMask = resources.GetString("SpinMissingTeeth.Properties.Mask.EditMask")
        Me.SpinMissingTeeth.Properties.MaxLength = 3
        '
        'SpinBoneLoss
        '
        resources.ApplyResources(Me.SpinBoneLoss, "SpinBoneLoss")
        Me.SpinBoneLoss.Name = "SpinBoneLoss"
        Me.SpinBoneLoss.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinBoneLoss.Properties.IsFloatValue = False
        Me.SpinBoneLoss.Properties.Mask.EditMask = resources.GetString("SpinBoneLoss.Properties.Mask.EditMask")
        Me.SpinBoneLoss.Properties.MaxLength = 3
        '
        'RadioGroupNumSPerTooth
        '
        resources.ApplyResources(Me.RadioGroupNumSPerTooth, "RadioGroupNumSPerTooth")
        Me.RadioGroupNumSPerTooth.Name = "RadioGroupNumSPerTooth"
        Me.RadioGroupNumSPerTooth.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioGroupNumSPerTooth.Properties.Items"), resources.GetString("RadioGroupNumSPerTooth.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioGroupNumSPerTooth.Properties.Items2"), resources.GetString("RadioGroupNumSPerTooth.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioGroupNumSPerTooth.Properties.Items4"), resources.GetString("RadioGroupNumSPerTooth.Properties.Items5"))})
        '
        'RadioGen
        '
        resources.ApplyResources(Me.RadioGen, "RadioGen")
        Me.RadioGen.Name = "RadioGen"
        Me.RadioGen.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioGen.Properties.Items"), resources.GetString("RadioGen.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioGen.Properties.Items2"), resources.GetString("RadioGen.Properties.Items3"))})
        '
        'RadioEnvirSmoke
        '
        resources.ApplyResources(Me.RadioEnvirSmoke, "RadioEnvirSmoke")
        Me.RadioEnvirSmoke.Name = "RadioEnvirSmoke"
        Me.RadioEnvirSmoke.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioEnvirSmoke.Properties.Items"), resources.GetString("RadioEnvirSmoke.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioEnvirSmoke.Properties.Items2"), resources.GetString("RadioEnvirSmoke.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioEnvirSmoke.Properties.Items4"), resources.GetString("RadioEnvirSmoke.Properties.Items5")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioEnvirSmoke.Properties.Items6"), resources.GetString("RadioEnvirSmoke.Properties.Items7")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RadioEnvirSmoke.Properties.Items8"), resources.GetString("RadioEnvirSmoke.Properties.Items9"))})
        '
        'SpinNumOfTeethAndImp
        '
        resources.ApplyResources(Me.SpinNumOfTeethAndImp, "SpinNumOfTeethAndImp")
        Me.SpinNumOfTeethAndImp.LabelValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinNumOfTeethAndImp.Name = "SpinNumOfTeethAndImp"
        Me.SpinNumOfTeethAndImp.SpinEditValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'SpinNumOfBOP
        '
        resources.ApplyResources(Me.SpinNumOfBOP, "SpinNumOfBOP")
        Me.SpinNumOfBOP.LabelValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinNumOfBOP.Name = "SpinNumOfBOP"
        Me.SpinNumOfBOP.SpinEditValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'ctlPerioRiskRadarPrognwsi
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "ctlPerioRiskRadarPrognwsi"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.SpinAge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinPD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinMissingTeeth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoneLoss.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroupNumSPerTooth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioEnvirSmoke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RiskRadar As Elvovex.Charts.ChartControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPolygonSurface As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRecall As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPerioRisk As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinAge As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinPD As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinMissingTeeth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinBoneLoss As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents RadioGroupNumSPerTooth As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioGen As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents RadioEnvirSmoke As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents SpinNumOfTeethAndImp As MeldeRio.ctlSpinWithLabel
    Friend WithEvents SpinNumOfBOP As MeldeRio.ctlSpinWithLabel
End Class
