Partial Class ctlIstorikoPerio
    Inherits ctlIstorikoBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlIstorikoPerio))
        Me.LayoutControlMain = New DevExpress.XtraLayout.LayoutControl()
        Me.PROVIDER_ID = New MeldeRio.ctlDoctorPicker()
        Me.XWROS_PERIRRIZIOU = New MeldeRio.ctlPerioXwrosPerioriziou()
        Me.ORIZ_OST_APWLEIA = New MeldeRio.ctlPerioOrizontiaOstikiApoleia()
        Me.ALLA_EVRHMATA_SGS = New MeldeRio.ctlYesNoLabelMemo()
        Me.PRO_EPAFES = New MeldeRio.ctlProoresEpafesx4()
        Me.KATEF_GLISTR = New MeldeRio.ctlPerioKatefthinsiGlystrimatos()
        Me.ANWMALIES_SIGLISIS = New MeldeRio.ctlPerioAnwmaliesSyglisis()
        Me.KAKOTEXNIES = New MeldeRio.ctlYesNoLabel()
        Me.TERHDONES = New MeldeRio.ctlYesNoLabel()
        Me.DONTIA_ELEIPONTA = New MeldeRio.ctlYesNoLabel()
        Me.EVRHMATA_XEILH = New MeldeRio.ctlYesNoLabelMemo()
        Me.EMPLOKH_DIXASMWN = New MeldeRio.ctlYesNoLabelTeeth()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ENDO_THER_DONTIA = New MeldeRio.ctlYesNoLabelTeeth()
        Me.PERIOAKR_ALLOIWSEIS = New MeldeRio.ctlYesNoLabelTeeth()
        Me.EGLEISTA_HMIEGLEISTA = New MeldeRio.ctlYesNoLabelTeeth()
        Me.KAKOTEXNES_APOKATASTASEIS = New MeldeRio.ctlYesNoLabelTeeth()
        Me.TERHDONIKES_VLAVES = New MeldeRio.ctlYesNoLabelTeeth()
        Me.ENAPOTHESEIS_TRYGIAS = New MeldeRio.ctlYesNoLabelTeeth()
        Me.ATELEIES_ENDO_THER = New MeldeRio.ctlYesNoLabelTeeth()
        Me.EGGYTHTA_RIZWN = New MeldeRio.ctlYesNoLabelTeeth()
        Me.KATHETES_OSTIKES_VLAVES = New MeldeRio.ctlYesNoLabelTeeth()
        Me.YPERKINHTIKOTHTA = New MeldeRio.ctlYesNoLabelTeeth()
        Me.VRYGMOS = New MeldeRio.ctlYesNoLabel()
        Me.KRADASMOS = New MeldeRio.ctlYesNoLabelTeeth()
        Me.APOTRIVES_AFXENIKES = New MeldeRio.ctlYesNoLabelTeeth()
        Me.APOTRIVES_MASHTIKES = New MeldeRio.ctlYesNoLabelTeeth()
        Me.TYPOS_SIGLISIS = New MeldeRio.ctlLabelRadioDynamic()
        Me.OULOVLENOGONIA_PROB = New MeldeRio.ctlYesNoLabelTeeth()
        Me.PERIO_APOSTHMA = New MeldeRio.ctlYesNoLabelTeeth()
        Me.EKSELKWSH = New MeldeRio.ctlYesNoLabelTeeth()
        Me.YFH_OULWN = New MeldeRio.ctlLabelRadioDynamic()
        Me.XRWMA_OULWN = New MeldeRio.ctlLabelRadioDynamic()
        Me.SXHMA_OULWN = New MeldeRio.ctlLabelRadioDynamic()
        Me.APOKATASTATIKES = New MeldeRio.ctlYesNoLabel()
        Me.EVRHMATA_KEFALH = New MeldeRio.ctlYesNoLabel()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMain.SuspendLayout()
        CType(Me.KATEF_GLISTR.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YFH_OULWN.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XRWMA_OULWN.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SXHMA_OULWN.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlMain
        '
        resources.ApplyResources(Me.LayoutControlMain, "LayoutControlMain")
        Me.LayoutControlMain.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("LayoutControlMain.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlMain.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("LayoutControlMain.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControlMain.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("LayoutControlMain.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlMain.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("LayoutControlMain.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.LayoutControlMain.Controls.Add(Me.PROVIDER_ID)
        Me.LayoutControlMain.Controls.Add(Me.XWROS_PERIRRIZIOU)
        Me.LayoutControlMain.Controls.Add(Me.ORIZ_OST_APWLEIA)
        Me.LayoutControlMain.Controls.Add(Me.ALLA_EVRHMATA_SGS)
        Me.LayoutControlMain.Controls.Add(Me.PRO_EPAFES)
        Me.LayoutControlMain.Controls.Add(Me.KATEF_GLISTR)
        Me.LayoutControlMain.Controls.Add(Me.ANWMALIES_SIGLISIS)
        Me.LayoutControlMain.Controls.Add(Me.KAKOTEXNIES)
        Me.LayoutControlMain.Controls.Add(Me.TERHDONES)
        Me.LayoutControlMain.Controls.Add(Me.DONTIA_ELEIPONTA)
        Me.LayoutControlMain.Controls.Add(Me.EVRHMATA_XEILH)
        Me.LayoutControlMain.Controls.Add(Me.EMPLOKH_DIXASMWN)
        Me.LayoutControlMain.Controls.Add(Me.Label1)
        Me.LayoutControlMain.Controls.Add(Me.ENDO_THER_DONTIA)
        Me.LayoutControlMain.Controls.Add(Me.PERIOAKR_ALLOIWSEIS)
        Me.LayoutControlMain.Controls.Add(Me.EGLEISTA_HMIEGLEISTA)
        Me.LayoutControlMain.Controls.Add(Me.KAKOTEXNES_APOKATASTASEIS)
        Me.LayoutControlMain.Controls.Add(Me.TERHDONIKES_VLAVES)
        Me.LayoutControlMain.Controls.Add(Me.ENAPOTHESEIS_TRYGIAS)
        Me.LayoutControlMain.Controls.Add(Me.ATELEIES_ENDO_THER)
        Me.LayoutControlMain.Controls.Add(Me.EGGYTHTA_RIZWN)
        Me.LayoutControlMain.Controls.Add(Me.KATHETES_OSTIKES_VLAVES)
        Me.LayoutControlMain.Controls.Add(Me.YPERKINHTIKOTHTA)
        Me.LayoutControlMain.Controls.Add(Me.VRYGMOS)
        Me.LayoutControlMain.Controls.Add(Me.KRADASMOS)
        Me.LayoutControlMain.Controls.Add(Me.APOTRIVES_AFXENIKES)
        Me.LayoutControlMain.Controls.Add(Me.APOTRIVES_MASHTIKES)
        Me.LayoutControlMain.Controls.Add(Me.TYPOS_SIGLISIS)
        Me.LayoutControlMain.Controls.Add(Me.OULOVLENOGONIA_PROB)
        Me.LayoutControlMain.Controls.Add(Me.PERIO_APOSTHMA)
        Me.LayoutControlMain.Controls.Add(Me.EKSELKWSH)
        Me.LayoutControlMain.Controls.Add(Me.YFH_OULWN)
        Me.LayoutControlMain.Controls.Add(Me.XRWMA_OULWN)
        Me.LayoutControlMain.Controls.Add(Me.SXHMA_OULWN)
        Me.LayoutControlMain.Controls.Add(Me.APOKATASTATIKES)
        Me.LayoutControlMain.Controls.Add(Me.EVRHMATA_KEFALH)
        Me.LayoutControlMain.Name = "LayoutControlMain"
        Me.LayoutControlMain.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1317, 343, 461, 607)
        Me.LayoutControlMain.Root = Me.LayoutControlGroup1
        '
        'PROVIDER_ID
        '
        resources.ApplyResources(Me.PROVIDER_ID, "PROVIDER_ID")
        Me.PROVIDER_ID.Name = "PROVIDER_ID"
        '
        'XWROS_PERIRRIZIOU
        '
        resources.ApplyResources(Me.XWROS_PERIRRIZIOU, "XWROS_PERIRRIZIOU")
        Me.XWROS_PERIRRIZIOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XWROS_PERIRRIZIOU.Name = "XWROS_PERIRRIZIOU"
        '
        'ORIZ_OST_APWLEIA
        '
        resources.ApplyResources(Me.ORIZ_OST_APWLEIA, "ORIZ_OST_APWLEIA")
        Me.ORIZ_OST_APWLEIA.Appearance.BorderColor = CType(resources.GetObject("ORIZ_OST_APWLEIA.Appearance.BorderColor"), System.Drawing.Color)
        Me.ORIZ_OST_APWLEIA.Appearance.GradientMode = CType(resources.GetObject("ORIZ_OST_APWLEIA.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ORIZ_OST_APWLEIA.Appearance.Image = CType(resources.GetObject("ORIZ_OST_APWLEIA.Appearance.Image"), System.Drawing.Image)
        Me.ORIZ_OST_APWLEIA.Appearance.Options.UseBorderColor = True
        Me.ORIZ_OST_APWLEIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ORIZ_OST_APWLEIA.Name = "ORIZ_OST_APWLEIA"
        '
        'ALLA_EVRHMATA_SGS
        '
        resources.ApplyResources(Me.ALLA_EVRHMATA_SGS, "ALLA_EVRHMATA_SGS")
        Me.ALLA_EVRHMATA_SGS.Appearance.BorderColor = CType(resources.GetObject("ALLA_EVRHMATA_SGS.Appearance.BorderColor"), System.Drawing.Color)
        Me.ALLA_EVRHMATA_SGS.Appearance.GradientMode = CType(resources.GetObject("ALLA_EVRHMATA_SGS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ALLA_EVRHMATA_SGS.Appearance.Image = CType(resources.GetObject("ALLA_EVRHMATA_SGS.Appearance.Image"), System.Drawing.Image)
        Me.ALLA_EVRHMATA_SGS.Appearance.Options.UseBorderColor = True
        Me.ALLA_EVRHMATA_SGS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ALLA_EVRHMATA_SGS.Name = "ALLA_EVRHMATA_SGS"
        '
        'PRO_EPAFES
        '
        resources.ApplyResources(Me.PRO_EPAFES, "PRO_EPAFES")
        Me.PRO_EPAFES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PRO_EPAFES.Name = "PRO_EPAFES"
        '
        'KATEF_GLISTR
        '
        resources.ApplyResources(Me.KATEF_GLISTR, "KATEF_GLISTR")
        Me.KATEF_GLISTR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KATEF_GLISTR.Name = "KATEF_GLISTR"
        '
        'KATEF_GLISTR.RadioGroupCtrl
        '
        Me.KATEF_GLISTR.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.KATEF_GLISTR.RadioGroupCtrl.Anchor = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.KATEF_GLISTR.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.KATEF_GLISTR.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.KATEF_GLISTR.RadioGroupCtrl.Dock = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.KATEF_GLISTR.RadioGroupCtrl.EditValue = resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.EditValue")
        Me.KATEF_GLISTR.RadioGroupCtrl.ImeMode = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KATEF_GLISTR.RadioGroupCtrl.Location = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.KATEF_GLISTR.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.KATEF_GLISTR.RadioGroupCtrl.MinimumSize = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.MinimumSize"), System.Drawing.Size)
        Me.KATEF_GLISTR.RadioGroupCtrl.Name = "RadioGroup"
        Me.KATEF_GLISTR.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("KATEF_GLISTR.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.KATEF_GLISTR.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("KATEF_GLISTR.RadioGroupCtrl.Properties.AccessibleName")
        Me.KATEF_GLISTR.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.KATEF_GLISTR.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KATEF_GLISTR.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.KATEF_GLISTR.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.KATEF_GLISTR.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.KATEF_GLISTR.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Properties.Items"), Object), resources.GetString("KATEF_GLISTR.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Properties.Items2"), Object), resources.GetString("KATEF_GLISTR.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Properties.Items4"), Object), resources.GetString("KATEF_GLISTR.RadioGroupCtrl.Properties.Items5")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Properties.Items6"), Object), resources.GetString("KATEF_GLISTR.RadioGroupCtrl.Properties.Items7"))})
        Me.KATEF_GLISTR.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.KATEF_GLISTR.RadioGroupCtrl.Size = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.KATEF_GLISTR.RadioGroupCtrl.TabIndex = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.TabIndex"), Integer)
        Me.KATEF_GLISTR.RadioGroupCtrl.ToolTip = resources.GetString("KATEF_GLISTR.RadioGroupCtrl.ToolTip")
        Me.KATEF_GLISTR.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("KATEF_GLISTR.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.KATEF_GLISTR.RadioGroupCtrl.ToolTipTitle = resources.GetString("KATEF_GLISTR.RadioGroupCtrl.ToolTipTitle")
        '
        'ANWMALIES_SIGLISIS
        '
        resources.ApplyResources(Me.ANWMALIES_SIGLISIS, "ANWMALIES_SIGLISIS")
        Me.ANWMALIES_SIGLISIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ANWMALIES_SIGLISIS.Name = "ANWMALIES_SIGLISIS"
        '
        'ANWMALIES_SIGLISIS.RadioGroupCtrl
        '
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Anchor = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Dock = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.EditValue = resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.EditValue")
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.ImeMode = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Location = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.MinimumSize = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.MinimumSize"), System.Drawing.Size)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Name = "RadioGroup"
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.AccessibleName")
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Items"), Object), resources.GetString("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Items2"), Object), resources.GetString("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Items4"), Object), resources.GetString("ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties.Items5"))})
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Size = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.TabIndex = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.TabIndex"), Integer)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.ToolTip = resources.GetString("ANWMALIES_SIGLISIS.RadioGroupCtrl.ToolTip")
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("ANWMALIES_SIGLISIS.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.ToolTipTitle = resources.GetString("ANWMALIES_SIGLISIS.RadioGroupCtrl.ToolTipTitle")
        '
        'KAKOTEXNIES
        '
        resources.ApplyResources(Me.KAKOTEXNIES, "KAKOTEXNIES")
        Me.KAKOTEXNIES.Appearance.BorderColor = CType(resources.GetObject("KAKOTEXNIES.Appearance.BorderColor"), System.Drawing.Color)
        Me.KAKOTEXNIES.Appearance.GradientMode = CType(resources.GetObject("KAKOTEXNIES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KAKOTEXNIES.Appearance.Image = CType(resources.GetObject("KAKOTEXNIES.Appearance.Image"), System.Drawing.Image)
        Me.KAKOTEXNIES.Appearance.Options.UseBorderColor = True
        Me.KAKOTEXNIES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KAKOTEXNIES.Name = "KAKOTEXNIES"
        '
        'TERHDONES
        '
        resources.ApplyResources(Me.TERHDONES, "TERHDONES")
        Me.TERHDONES.Appearance.BorderColor = CType(resources.GetObject("TERHDONES.Appearance.BorderColor"), System.Drawing.Color)
        Me.TERHDONES.Appearance.GradientMode = CType(resources.GetObject("TERHDONES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TERHDONES.Appearance.Image = CType(resources.GetObject("TERHDONES.Appearance.Image"), System.Drawing.Image)
        Me.TERHDONES.Appearance.Options.UseBorderColor = True
        Me.TERHDONES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TERHDONES.Name = "TERHDONES"
        '
        'DONTIA_ELEIPONTA
        '
        resources.ApplyResources(Me.DONTIA_ELEIPONTA, "DONTIA_ELEIPONTA")
        Me.DONTIA_ELEIPONTA.Appearance.BorderColor = CType(resources.GetObject("DONTIA_ELEIPONTA.Appearance.BorderColor"), System.Drawing.Color)
        Me.DONTIA_ELEIPONTA.Appearance.GradientMode = CType(resources.GetObject("DONTIA_ELEIPONTA.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.DONTIA_ELEIPONTA.Appearance.Image = CType(resources.GetObject("DONTIA_ELEIPONTA.Appearance.Image"), System.Drawing.Image)
        Me.DONTIA_ELEIPONTA.Appearance.Options.UseBorderColor = True
        Me.DONTIA_ELEIPONTA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DONTIA_ELEIPONTA.Name = "DONTIA_ELEIPONTA"
        '
        'EVRHMATA_XEILH
        '
        resources.ApplyResources(Me.EVRHMATA_XEILH, "EVRHMATA_XEILH")
        Me.EVRHMATA_XEILH.Appearance.BorderColor = CType(resources.GetObject("EVRHMATA_XEILH.Appearance.BorderColor"), System.Drawing.Color)
        Me.EVRHMATA_XEILH.Appearance.GradientMode = CType(resources.GetObject("EVRHMATA_XEILH.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.EVRHMATA_XEILH.Appearance.Image = CType(resources.GetObject("EVRHMATA_XEILH.Appearance.Image"), System.Drawing.Image)
        Me.EVRHMATA_XEILH.Appearance.Options.UseBorderColor = True
        Me.EVRHMATA_XEILH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EVRHMATA_XEILH.Name = "EVRHMATA_XEILH"
        '
        'EMPLOKH_DIXASMWN
        '
        resources.ApplyResources(Me.EMPLOKH_DIXASMWN, "EMPLOKH_DIXASMWN")
        Me.EMPLOKH_DIXASMWN.Appearance.BorderColor = CType(resources.GetObject("EMPLOKH_DIXASMWN.Appearance.BorderColor"), System.Drawing.Color)
        Me.EMPLOKH_DIXASMWN.Appearance.GradientMode = CType(resources.GetObject("EMPLOKH_DIXASMWN.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.EMPLOKH_DIXASMWN.Appearance.Image = CType(resources.GetObject("EMPLOKH_DIXASMWN.Appearance.Image"), System.Drawing.Image)
        Me.EMPLOKH_DIXASMWN.Appearance.Options.UseBorderColor = True
        Me.EMPLOKH_DIXASMWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EMPLOKH_DIXASMWN.Name = "EMPLOKH_DIXASMWN"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ENDO_THER_DONTIA
        '
        resources.ApplyResources(Me.ENDO_THER_DONTIA, "ENDO_THER_DONTIA")
        Me.ENDO_THER_DONTIA.Appearance.BorderColor = CType(resources.GetObject("ENDO_THER_DONTIA.Appearance.BorderColor"), System.Drawing.Color)
        Me.ENDO_THER_DONTIA.Appearance.GradientMode = CType(resources.GetObject("ENDO_THER_DONTIA.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ENDO_THER_DONTIA.Appearance.Image = CType(resources.GetObject("ENDO_THER_DONTIA.Appearance.Image"), System.Drawing.Image)
        Me.ENDO_THER_DONTIA.Appearance.Options.UseBorderColor = True
        Me.ENDO_THER_DONTIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ENDO_THER_DONTIA.Name = "ENDO_THER_DONTIA"
        '
        'PERIOAKR_ALLOIWSEIS
        '
        resources.ApplyResources(Me.PERIOAKR_ALLOIWSEIS, "PERIOAKR_ALLOIWSEIS")
        Me.PERIOAKR_ALLOIWSEIS.Appearance.BorderColor = CType(resources.GetObject("PERIOAKR_ALLOIWSEIS.Appearance.BorderColor"), System.Drawing.Color)
        Me.PERIOAKR_ALLOIWSEIS.Appearance.GradientMode = CType(resources.GetObject("PERIOAKR_ALLOIWSEIS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PERIOAKR_ALLOIWSEIS.Appearance.Image = CType(resources.GetObject("PERIOAKR_ALLOIWSEIS.Appearance.Image"), System.Drawing.Image)
        Me.PERIOAKR_ALLOIWSEIS.Appearance.Options.UseBorderColor = True
        Me.PERIOAKR_ALLOIWSEIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PERIOAKR_ALLOIWSEIS.Name = "PERIOAKR_ALLOIWSEIS"
        '
        'EGLEISTA_HMIEGLEISTA
        '
        resources.ApplyResources(Me.EGLEISTA_HMIEGLEISTA, "EGLEISTA_HMIEGLEISTA")
        Me.EGLEISTA_HMIEGLEISTA.Appearance.BorderColor = CType(resources.GetObject("EGLEISTA_HMIEGLEISTA.Appearance.BorderColor"), System.Drawing.Color)
        Me.EGLEISTA_HMIEGLEISTA.Appearance.GradientMode = CType(resources.GetObject("EGLEISTA_HMIEGLEISTA.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.EGLEISTA_HMIEGLEISTA.Appearance.Image = CType(resources.GetObject("EGLEISTA_HMIEGLEISTA.Appearance.Image"), System.Drawing.Image)
        Me.EGLEISTA_HMIEGLEISTA.Appearance.Options.UseBorderColor = True
        Me.EGLEISTA_HMIEGLEISTA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EGLEISTA_HMIEGLEISTA.Name = "EGLEISTA_HMIEGLEISTA"
        '
        'KAKOTEXNES_APOKATASTASEIS
        '
        resources.ApplyResources(Me.KAKOTEXNES_APOKATASTASEIS, "KAKOTEXNES_APOKATASTASEIS")
        Me.KAKOTEXNES_APOKATASTASEIS.Appearance.BorderColor = CType(resources.GetObject("KAKOTEXNES_APOKATASTASEIS.Appearance.BorderColor"), System.Drawing.Color)
        Me.KAKOTEXNES_APOKATASTASEIS.Appearance.GradientMode = CType(resources.GetObject("KAKOTEXNES_APOKATASTASEIS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KAKOTEXNES_APOKATASTASEIS.Appearance.Image = CType(resources.GetObject("KAKOTEXNES_APOKATASTASEIS.Appearance.Image"), System.Drawing.Image)
        Me.KAKOTEXNES_APOKATASTASEIS.Appearance.Options.UseBorderColor = True
        Me.KAKOTEXNES_APOKATASTASEIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KAKOTEXNES_APOKATASTASEIS.Name = "KAKOTEXNES_APOKATASTASEIS"
        '
        'TERHDONIKES_VLAVES
        '
        resources.ApplyResources(Me.TERHDONIKES_VLAVES, "TERHDONIKES_VLAVES")
        Me.TERHDONIKES_VLAVES.Appearance.BorderColor = CType(resources.GetObject("TERHDONIKES_VLAVES.Appearance.BorderColor"), System.Drawing.Color)
        Me.TERHDONIKES_VLAVES.Appearance.GradientMode = CType(resources.GetObject("TERHDONIKES_VLAVES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TERHDONIKES_VLAVES.Appearance.Image = CType(resources.GetObject("TERHDONIKES_VLAVES.Appearance.Image"), System.Drawing.Image)
        Me.TERHDONIKES_VLAVES.Appearance.Options.UseBorderColor = True
        Me.TERHDONIKES_VLAVES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TERHDONIKES_VLAVES.Name = "TERHDONIKES_VLAVES"
        '
        'ENAPOTHESEIS_TRYGIAS
        '
        resources.ApplyResources(Me.ENAPOTHESEIS_TRYGIAS, "ENAPOTHESEIS_TRYGIAS")
        Me.ENAPOTHESEIS_TRYGIAS.Appearance.BorderColor = CType(resources.GetObject("ENAPOTHESEIS_TRYGIAS.Appearance.BorderColor"), System.Drawing.Color)
        Me.ENAPOTHESEIS_TRYGIAS.Appearance.GradientMode = CType(resources.GetObject("ENAPOTHESEIS_TRYGIAS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ENAPOTHESEIS_TRYGIAS.Appearance.Image = CType(resources.GetObject("ENAPOTHESEIS_TRYGIAS.Appearance.Image"), System.Drawing.Image)
        Me.ENAPOTHESEIS_TRYGIAS.Appearance.Options.UseBorderColor = True
        Me.ENAPOTHESEIS_TRYGIAS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ENAPOTHESEIS_TRYGIAS.Name = "ENAPOTHESEIS_TRYGIAS"
        '
        'ATELEIES_ENDO_THER
        '
        resources.ApplyResources(Me.ATELEIES_ENDO_THER, "ATELEIES_ENDO_THER")
        Me.ATELEIES_ENDO_THER.Appearance.BorderColor = CType(resources.GetObject("ATELEIES_ENDO_THER.Appearance.BorderColor"), System.Drawing.Color)
        Me.ATELEIES_ENDO_THER.Appearance.GradientMode = CType(resources.GetObject("ATELEIES_ENDO_THER.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ATELEIES_ENDO_THER.Appearance.Image = CType(resources.GetObject("ATELEIES_ENDO_THER.Appearance.Image"), System.Drawing.Image)
        Me.ATELEIES_ENDO_THER.Appearance.Options.UseBorderColor = True
        Me.ATELEIES_ENDO_THER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ATELEIES_ENDO_THER.Name = "ATELEIES_ENDO_THER"
        '
        'EGGYTHTA_RIZWN
        '
        resources.ApplyResources(Me.EGGYTHTA_RIZWN, "EGGYTHTA_RIZWN")
        Me.EGGYTHTA_RIZWN.Appearance.BorderColor = CType(resources.GetObject("EGGYTHTA_RIZWN.Appearance.BorderColor"), System.Drawing.Color)
        Me.EGGYTHTA_RIZWN.Appearance.GradientMode = CType(resources.GetObject("EGGYTHTA_RIZWN.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.EGGYTHTA_RIZWN.Appearance.Image = CType(resources.GetObject("EGGYTHTA_RIZWN.Appearance.Image"), System.Drawing.Image)
        Me.EGGYTHTA_RIZWN.Appearance.Options.UseBorderColor = True
        Me.EGGYTHTA_RIZWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EGGYTHTA_RIZWN.Name = "EGGYTHTA_RIZWN"
        '
        'KATHETES_OSTIKES_VLAVES
        '
        resources.ApplyResources(Me.KATHETES_OSTIKES_VLAVES, "KATHETES_OSTIKES_VLAVES")
        Me.KATHETES_OSTIKES_VLAVES.Appearance.BorderColor = CType(resources.GetObject("KATHETES_OSTIKES_VLAVES.Appearance.BorderColor"), System.Drawing.Color)
        Me.KATHETES_OSTIKES_VLAVES.Appearance.GradientMode = CType(resources.GetObject("KATHETES_OSTIKES_VLAVES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KATHETES_OSTIKES_VLAVES.Appearance.Image = CType(resources.GetObject("KATHETES_OSTIKES_VLAVES.Appearance.Image"), System.Drawing.Image)
        Me.KATHETES_OSTIKES_VLAVES.Appearance.Options.UseBorderColor = True
        Me.KATHETES_OSTIKES_VLAVES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KATHETES_OSTIKES_VLAVES.Name = "KATHETES_OSTIKES_VLAVES"
        '
        'YPERKINHTIKOTHTA
        '
        resources.ApplyResources(Me.YPERKINHTIKOTHTA, "YPERKINHTIKOTHTA")
        Me.YPERKINHTIKOTHTA.Appearance.BorderColor = CType(resources.GetObject("YPERKINHTIKOTHTA.Appearance.BorderColor"), System.Drawing.Color)
        Me.YPERKINHTIKOTHTA.Appearance.GradientMode = CType(resources.GetObject("YPERKINHTIKOTHTA.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.YPERKINHTIKOTHTA.Appearance.Image = CType(resources.GetObject("YPERKINHTIKOTHTA.Appearance.Image"), System.Drawing.Image)
        Me.YPERKINHTIKOTHTA.Appearance.Options.UseBorderColor = True
        Me.YPERKINHTIKOTHTA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.YPERKINHTIKOTHTA.Name = "YPERKINHTIKOTHTA"
        '
        'VRYGMOS
        '
        resources.ApplyResources(Me.VRYGMOS, "VRYGMOS")
        Me.VRYGMOS.Appearance.BorderColor = CType(resources.GetObject("VRYGMOS.Appearance.BorderColor"), System.Drawing.Color)
        Me.VRYGMOS.Appearance.GradientMode = CType(resources.GetObject("VRYGMOS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.VRYGMOS.Appearance.Image = CType(resources.GetObject("VRYGMOS.Appearance.Image"), System.Drawing.Image)
        Me.VRYGMOS.Appearance.Options.UseBorderColor = True
        Me.VRYGMOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VRYGMOS.Name = "VRYGMOS"
        '
        'KRADASMOS
        '
        resources.ApplyResources(Me.KRADASMOS, "KRADASMOS")
        Me.KRADASMOS.Appearance.BorderColor = CType(resources.GetObject("KRADASMOS.Appearance.BorderColor"), System.Drawing.Color)
        Me.KRADASMOS.Appearance.GradientMode = CType(resources.GetObject("KRADASMOS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KRADASMOS.Appearance.Image = CType(resources.GetObject("KRADASMOS.Appearance.Image"), System.Drawing.Image)
        Me.KRADASMOS.Appearance.Options.UseBorderColor = True
        Me.KRADASMOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KRADASMOS.Name = "KRADASMOS"
        '
        'APOTRIVES_AFXENIKES
        '
        resources.ApplyResources(Me.APOTRIVES_AFXENIKES, "APOTRIVES_AFXENIKES")
        Me.APOTRIVES_AFXENIKES.Appearance.BorderColor = CType(resources.GetObject("APOTRIVES_AFXENIKES.Appearance.BorderColor"), System.Drawing.Color)
        Me.APOTRIVES_AFXENIKES.Appearance.GradientMode = CType(resources.GetObject("APOTRIVES_AFXENIKES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.APOTRIVES_AFXENIKES.Appearance.Image = CType(resources.GetObject("APOTRIVES_AFXENIKES.Appearance.Image"), System.Drawing.Image)
        Me.APOTRIVES_AFXENIKES.Appearance.Options.UseBorderColor = True
        Me.APOTRIVES_AFXENIKES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.APOTRIVES_AFXENIKES.Name = "APOTRIVES_AFXENIKES"
        '
        'APOTRIVES_MASHTIKES
        '
        resources.ApplyResources(Me.APOTRIVES_MASHTIKES, "APOTRIVES_MASHTIKES")
        Me.APOTRIVES_MASHTIKES.Appearance.BorderColor = CType(resources.GetObject("APOTRIVES_MASHTIKES.Appearance.BorderColor"), System.Drawing.Color)
        Me.APOTRIVES_MASHTIKES.Appearance.GradientMode = CType(resources.GetObject("APOTRIVES_MASHTIKES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.APOTRIVES_MASHTIKES.Appearance.Image = CType(resources.GetObject("APOTRIVES_MASHTIKES.Appearance.Image"), System.Drawing.Image)
        Me.APOTRIVES_MASHTIKES.Appearance.Options.UseBorderColor = True
        Me.APOTRIVES_MASHTIKES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.APOTRIVES_MASHTIKES.Name = "APOTRIVES_MASHTIKES"
        '
        'TYPOS_SIGLISIS
        '
        resources.ApplyResources(Me.TYPOS_SIGLISIS, "TYPOS_SIGLISIS")
        Me.TYPOS_SIGLISIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TYPOS_SIGLISIS.Name = "TYPOS_SIGLISIS"
        '
        'TYPOS_SIGLISIS.RadioGroupCtrl
        '
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Anchor = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Dock = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.EditValue = resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.EditValue")
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.ImeMode = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Location = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Name = "RadioGroup"
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.AccessibleName")
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Items"), Object), resources.GetString("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Items2"), Object), resources.GetString("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Items4"), Object), resources.GetString("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Items5")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Items6"), Object), resources.GetString("TYPOS_SIGLISIS.RadioGroupCtrl.Properties.Items7"))})
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.Size = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.TabIndex = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.TabIndex"), Integer)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.ToolTip = resources.GetString("TYPOS_SIGLISIS.RadioGroupCtrl.ToolTip")
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("TYPOS_SIGLISIS.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.TYPOS_SIGLISIS.RadioGroupCtrl.ToolTipTitle = resources.GetString("TYPOS_SIGLISIS.RadioGroupCtrl.ToolTipTitle")
        '
        'OULOVLENOGONIA_PROB
        '
        resources.ApplyResources(Me.OULOVLENOGONIA_PROB, "OULOVLENOGONIA_PROB")
        Me.OULOVLENOGONIA_PROB.Appearance.BorderColor = CType(resources.GetObject("OULOVLENOGONIA_PROB.Appearance.BorderColor"), System.Drawing.Color)
        Me.OULOVLENOGONIA_PROB.Appearance.GradientMode = CType(resources.GetObject("OULOVLENOGONIA_PROB.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.OULOVLENOGONIA_PROB.Appearance.Image = CType(resources.GetObject("OULOVLENOGONIA_PROB.Appearance.Image"), System.Drawing.Image)
        Me.OULOVLENOGONIA_PROB.Appearance.Options.UseBorderColor = True
        Me.OULOVLENOGONIA_PROB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OULOVLENOGONIA_PROB.Name = "OULOVLENOGONIA_PROB"
        '
        'PERIO_APOSTHMA
        '
        resources.ApplyResources(Me.PERIO_APOSTHMA, "PERIO_APOSTHMA")
        Me.PERIO_APOSTHMA.Appearance.BorderColor = CType(resources.GetObject("PERIO_APOSTHMA.Appearance.BorderColor"), System.Drawing.Color)
        Me.PERIO_APOSTHMA.Appearance.GradientMode = CType(resources.GetObject("PERIO_APOSTHMA.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PERIO_APOSTHMA.Appearance.Image = CType(resources.GetObject("PERIO_APOSTHMA.Appearance.Image"), System.Drawing.Image)
        Me.PERIO_APOSTHMA.Appearance.Options.UseBorderColor = True
        Me.PERIO_APOSTHMA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PERIO_APOSTHMA.Name = "PERIO_APOSTHMA"
        '
        'EKSELKWSH
        '
        resources.ApplyResources(Me.EKSELKWSH, "EKSELKWSH")
        Me.EKSELKWSH.Appearance.BorderColor = CType(resources.GetObject("EKSELKWSH.Appearance.BorderColor"), System.Drawing.Color)
        Me.EKSELKWSH.Appearance.GradientMode = CType(resources.GetObject("EKSELKWSH.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.EKSELKWSH.Appearance.Image = CType(resources.GetObject("EKSELKWSH.Appearance.Image"), System.Drawing.Image)
        Me.EKSELKWSH.Appearance.Options.UseBorderColor = True
        Me.EKSELKWSH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EKSELKWSH.Name = "EKSELKWSH"
        '
        'YFH_OULWN
        '
        resources.ApplyResources(Me.YFH_OULWN, "YFH_OULWN")
        Me.YFH_OULWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.YFH_OULWN.Name = "YFH_OULWN"
        '
        'YFH_OULWN.RadioGroupCtrl
        '
        Me.YFH_OULWN.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.YFH_OULWN.RadioGroupCtrl.Anchor = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.YFH_OULWN.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.YFH_OULWN.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.YFH_OULWN.RadioGroupCtrl.Dock = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.YFH_OULWN.RadioGroupCtrl.EditValue = resources.GetObject("YFH_OULWN.RadioGroupCtrl.EditValue")
        Me.YFH_OULWN.RadioGroupCtrl.ImeMode = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.YFH_OULWN.RadioGroupCtrl.Location = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.YFH_OULWN.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.YFH_OULWN.RadioGroupCtrl.Name = "RadioGroup"
        Me.YFH_OULWN.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("YFH_OULWN.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.YFH_OULWN.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("YFH_OULWN.RadioGroupCtrl.Properties.AccessibleName")
        Me.YFH_OULWN.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.YFH_OULWN.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.YFH_OULWN.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.YFH_OULWN.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.YFH_OULWN.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.YFH_OULWN.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Properties.Items"), Object), resources.GetString("YFH_OULWN.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Properties.Items2"), Object), resources.GetString("YFH_OULWN.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Properties.Items4"), Object), resources.GetString("YFH_OULWN.RadioGroupCtrl.Properties.Items5")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Properties.Items6"), Object), resources.GetString("YFH_OULWN.RadioGroupCtrl.Properties.Items7"))})
        Me.YFH_OULWN.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.YFH_OULWN.RadioGroupCtrl.Size = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.YFH_OULWN.RadioGroupCtrl.TabIndex = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.TabIndex"), Integer)
        Me.YFH_OULWN.RadioGroupCtrl.ToolTip = resources.GetString("YFH_OULWN.RadioGroupCtrl.ToolTip")
        Me.YFH_OULWN.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("YFH_OULWN.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.YFH_OULWN.RadioGroupCtrl.ToolTipTitle = resources.GetString("YFH_OULWN.RadioGroupCtrl.ToolTipTitle")
        '
        'XRWMA_OULWN
        '
        resources.ApplyResources(Me.XRWMA_OULWN, "XRWMA_OULWN")
        Me.XRWMA_OULWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XRWMA_OULWN.Name = "XRWMA_OULWN"
        '
        'XRWMA_OULWN.RadioGroupCtrl
        '
        Me.XRWMA_OULWN.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.XRWMA_OULWN.RadioGroupCtrl.Anchor = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.XRWMA_OULWN.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.XRWMA_OULWN.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.XRWMA_OULWN.RadioGroupCtrl.Dock = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.XRWMA_OULWN.RadioGroupCtrl.EditValue = resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.EditValue")
        Me.XRWMA_OULWN.RadioGroupCtrl.ImeMode = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.XRWMA_OULWN.RadioGroupCtrl.Location = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.XRWMA_OULWN.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.XRWMA_OULWN.RadioGroupCtrl.Name = "RadioGroup"
        Me.XRWMA_OULWN.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("XRWMA_OULWN.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.XRWMA_OULWN.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("XRWMA_OULWN.RadioGroupCtrl.Properties.AccessibleName")
        Me.XRWMA_OULWN.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.XRWMA_OULWN.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.XRWMA_OULWN.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.XRWMA_OULWN.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.XRWMA_OULWN.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XRWMA_OULWN.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Properties.Items"), Object), resources.GetString("XRWMA_OULWN.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Properties.Items2"), Object), resources.GetString("XRWMA_OULWN.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Properties.Items4"), Object), resources.GetString("XRWMA_OULWN.RadioGroupCtrl.Properties.Items5")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Properties.Items6"), Object), resources.GetString("XRWMA_OULWN.RadioGroupCtrl.Properties.Items7")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Properties.Items8"), Object), resources.GetString("XRWMA_OULWN.RadioGroupCtrl.Properties.Items9"))})
        Me.XRWMA_OULWN.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.XRWMA_OULWN.RadioGroupCtrl.Size = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.XRWMA_OULWN.RadioGroupCtrl.TabIndex = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.TabIndex"), Integer)
        Me.XRWMA_OULWN.RadioGroupCtrl.ToolTip = resources.GetString("XRWMA_OULWN.RadioGroupCtrl.ToolTip")
        Me.XRWMA_OULWN.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("XRWMA_OULWN.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.XRWMA_OULWN.RadioGroupCtrl.ToolTipTitle = resources.GetString("XRWMA_OULWN.RadioGroupCtrl.ToolTipTitle")
        '
        'SXHMA_OULWN
        '
        resources.ApplyResources(Me.SXHMA_OULWN, "SXHMA_OULWN")
        Me.SXHMA_OULWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SXHMA_OULWN.Name = "SXHMA_OULWN"
        '
        'SXHMA_OULWN.RadioGroupCtrl
        '
        Me.SXHMA_OULWN.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.SXHMA_OULWN.RadioGroupCtrl.Anchor = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SXHMA_OULWN.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.SXHMA_OULWN.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.SXHMA_OULWN.RadioGroupCtrl.Dock = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.SXHMA_OULWN.RadioGroupCtrl.EditValue = resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.EditValue")
        Me.SXHMA_OULWN.RadioGroupCtrl.ImeMode = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SXHMA_OULWN.RadioGroupCtrl.Location = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.SXHMA_OULWN.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.SXHMA_OULWN.RadioGroupCtrl.Name = "RadioGroup"
        Me.SXHMA_OULWN.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("SXHMA_OULWN.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.SXHMA_OULWN.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("SXHMA_OULWN.RadioGroupCtrl.Properties.AccessibleName")
        Me.SXHMA_OULWN.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.SXHMA_OULWN.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.SXHMA_OULWN.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.SXHMA_OULWN.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.SXHMA_OULWN.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SXHMA_OULWN.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Properties.Items"), Object), resources.GetString("SXHMA_OULWN.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Properties.Items2"), Object), resources.GetString("SXHMA_OULWN.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Properties.Items4"), Object), resources.GetString("SXHMA_OULWN.RadioGroupCtrl.Properties.Items5")), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Properties.Items6"), Object), resources.GetString("SXHMA_OULWN.RadioGroupCtrl.Properties.Items7"))})
        Me.SXHMA_OULWN.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SXHMA_OULWN.RadioGroupCtrl.Size = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.SXHMA_OULWN.RadioGroupCtrl.TabIndex = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.TabIndex"), Integer)
        Me.SXHMA_OULWN.RadioGroupCtrl.ToolTip = resources.GetString("SXHMA_OULWN.RadioGroupCtrl.ToolTip")
        Me.SXHMA_OULWN.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("SXHMA_OULWN.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.SXHMA_OULWN.RadioGroupCtrl.ToolTipTitle = resources.GetString("SXHMA_OULWN.RadioGroupCtrl.ToolTipTitle")
        '
        'APOKATASTATIKES
        '
        resources.ApplyResources(Me.APOKATASTATIKES, "APOKATASTATIKES")
        Me.APOKATASTATIKES.Appearance.BorderColor = CType(resources.GetObject("APOKATASTATIKES.Appearance.BorderColor"), System.Drawing.Color)
        Me.APOKATASTATIKES.Appearance.GradientMode = CType(resources.GetObject("APOKATASTATIKES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.APOKATASTATIKES.Appearance.Image = CType(resources.GetObject("APOKATASTATIKES.Appearance.Image"), System.Drawing.Image)
        Me.APOKATASTATIKES.Appearance.Options.UseBorderColor = True
        Me.APOKATASTATIKES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.APOKATASTATIKES.Name = "APOKATASTATIKES"
        '
        'EVRHMATA_KEFALH
        '
        resources.ApplyResources(Me.EVRHMATA_KEFALH, "EVRHMATA_KEFALH")
        Me.EVRHMATA_KEFALH.Appearance.BorderColor = CType(resources.GetObject("EVRHMATA_KEFALH.Appearance.BorderColor"), System.Drawing.Color)
        Me.EVRHMATA_KEFALH.Appearance.GradientMode = CType(resources.GetObject("EVRHMATA_KEFALH.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.EVRHMATA_KEFALH.Appearance.Image = CType(resources.GetObject("EVRHMATA_KEFALH.Appearance.Image"), System.Drawing.Image)
        Me.EVRHMATA_KEFALH.Appearance.Options.UseBorderColor = True
        Me.EVRHMATA_KEFALH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EVRHMATA_KEFALH.Name = "EVRHMATA_KEFALH"
        '
        'LayoutControlGroup1
        '
        resources.ApplyResources(Me.LayoutControlGroup1, "LayoutControlGroup1")
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlGroup4, Me.LayoutControlGroup5, Me.LayoutControlGroup6})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1200, 2400)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem1, "EmptySpaceItem1")
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 2053)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(1180, 327)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup2
        '
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem35, Me.LayoutControlItem4})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 73)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(1180, 203)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.EVRHMATA_KEFALH
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1156, 30)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.APOKATASTATIKES
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 129)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(577, 30)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.EVRHMATA_XEILH
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(1156, 69)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.DONTIA_ELEIPONTA
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 99)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(577, 30)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.TERHDONES
        resources.ApplyResources(Me.LayoutControlItem35, "LayoutControlItem35")
        Me.LayoutControlItem35.Location = New System.Drawing.Point(577, 99)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(579, 30)
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem35.TextToControlDistance = 0
        Me.LayoutControlItem35.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.KAKOTEXNIES
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.Location = New System.Drawing.Point(577, 129)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(579, 30)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlGroup3
        '
        resources.ApplyResources(Me.LayoutControlGroup3, "LayoutControlGroup3")
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem11, Me.LayoutControlItem12})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 276)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(1180, 399)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.SXHMA_OULWN
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 130)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(0, 65)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(204, 65)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(1156, 65)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextToControlDistance = 0
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.XRWMA_OULWN
        resources.ApplyResources(Me.LayoutControlItem7, "LayoutControlItem7")
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(0, 65)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(204, 65)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(1156, 65)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextToControlDistance = 0
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.YFH_OULWN
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 65)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(0, 65)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(204, 65)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(1156, 65)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextToControlDistance = 0
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.EKSELKWSH
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 195)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(0, 52)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(104, 52)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(1156, 52)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextToControlDistance = 0
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.PERIO_APOSTHMA
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 247)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(1000108, 54)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(209, 54)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(1156, 54)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextToControlDistance = 0
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.OULOVLENOGONIA_PROB
        resources.ApplyResources(Me.LayoutControlItem12, "LayoutControlItem12")
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 301)
        Me.LayoutControlItem12.MaxSize = New System.Drawing.Size(1000108, 54)
        Me.LayoutControlItem12.MinSize = New System.Drawing.Size(209, 54)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(1156, 54)
        Me.LayoutControlItem12.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextToControlDistance = 0
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlGroup4
        '
        resources.ApplyResources(Me.LayoutControlGroup4, "LayoutControlGroup4")
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem14, Me.EmptySpaceItem2, Me.LayoutControlItem18, Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.LayoutControlItem23, Me.LayoutControlItem6, Me.LayoutControlItem36, Me.LayoutControlItem13, Me.LayoutControlItem15})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 675)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(1180, 908)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.TYPOS_SIGLISIS
        resources.ApplyResources(Me.LayoutControlItem14, "LayoutControlItem14")
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem14.MaxSize = New System.Drawing.Size(0, 54)
        Me.LayoutControlItem14.MinSize = New System.Drawing.Size(204, 54)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(1156, 54)
        Me.LayoutControlItem14.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextToControlDistance = 0
        Me.LayoutControlItem14.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem2, "EmptySpaceItem2")
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 488)
        Me.EmptySpaceItem2.MinSize = New System.Drawing.Size(20, 24)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(1156, 60)
        Me.EmptySpaceItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.APOTRIVES_MASHTIKES
        resources.ApplyResources(Me.LayoutControlItem18, "LayoutControlItem18")
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 548)
        Me.LayoutControlItem18.MaxSize = New System.Drawing.Size(1000003, 54)
        Me.LayoutControlItem18.MinSize = New System.Drawing.Size(104, 54)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(1156, 54)
        Me.LayoutControlItem18.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextToControlDistance = 0
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.APOTRIVES_AFXENIKES
        resources.ApplyResources(Me.LayoutControlItem19, "LayoutControlItem19")
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 602)
        Me.LayoutControlItem19.MaxSize = New System.Drawing.Size(1000003, 54)
        Me.LayoutControlItem19.MinSize = New System.Drawing.Size(104, 54)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(1156, 54)
        Me.LayoutControlItem19.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextToControlDistance = 0
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.KRADASMOS
        resources.ApplyResources(Me.LayoutControlItem20, "LayoutControlItem20")
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 656)
        Me.LayoutControlItem20.MaxSize = New System.Drawing.Size(1000003, 54)
        Me.LayoutControlItem20.MinSize = New System.Drawing.Size(104, 54)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(1156, 54)
        Me.LayoutControlItem20.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextToControlDistance = 0
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.VRYGMOS
        resources.ApplyResources(Me.LayoutControlItem21, "LayoutControlItem21")
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 710)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(1156, 30)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextToControlDistance = 0
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.YPERKINHTIKOTHTA
        resources.ApplyResources(Me.LayoutControlItem23, "LayoutControlItem23")
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 810)
        Me.LayoutControlItem23.MaxSize = New System.Drawing.Size(1000254, 54)
        Me.LayoutControlItem23.MinSize = New System.Drawing.Size(355, 54)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(1156, 54)
        Me.LayoutControlItem23.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextToControlDistance = 0
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.ANWMALIES_SIGLISIS
        resources.ApplyResources(Me.LayoutControlItem6, "LayoutControlItem6")
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 54)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 87)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(504, 87)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(1156, 87)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextToControlDistance = 0
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.KATEF_GLISTR
        resources.ApplyResources(Me.LayoutControlItem36, "LayoutControlItem36")
        Me.LayoutControlItem36.Location = New System.Drawing.Point(0, 141)
        Me.LayoutControlItem36.MaxSize = New System.Drawing.Size(0, 87)
        Me.LayoutControlItem36.MinSize = New System.Drawing.Size(304, 87)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(1156, 87)
        Me.LayoutControlItem36.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem36.TextToControlDistance = 0
        Me.LayoutControlItem36.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.PRO_EPAFES
        resources.ApplyResources(Me.LayoutControlItem13, "LayoutControlItem13")
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 228)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(1156, 260)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextToControlDistance = 0
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.ALLA_EVRHMATA_SGS
        resources.ApplyResources(Me.LayoutControlItem15, "LayoutControlItem15")
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 740)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(1156, 70)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextToControlDistance = 0
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlGroup5
        '
        resources.ApplyResources(Me.LayoutControlGroup5, "LayoutControlGroup5")
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem24, Me.LayoutControlItem27, Me.LayoutControlItem28, Me.LayoutControlItem29, Me.LayoutControlItem30, Me.LayoutControlItem26, Me.LayoutControlItem31, Me.LayoutControlItem32, Me.LayoutControlItem33, Me.LayoutControlItem34, Me.EmptySpaceItem4, Me.LayoutControlItem25, Me.LayoutControlItem16, Me.LayoutControlItem17})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 1583)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(1180, 470)
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.KATHETES_OSTIKES_VLAVES
        resources.ApplyResources(Me.LayoutControlItem24, "LayoutControlItem24")
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 62)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(577, 53)
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextToControlDistance = 0
        Me.LayoutControlItem24.TextVisible = False
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.EGGYTHTA_RIZWN
        resources.ApplyResources(Me.LayoutControlItem27, "LayoutControlItem27")
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 215)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(577, 53)
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextToControlDistance = 0
        Me.LayoutControlItem27.TextVisible = False
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.ATELEIES_ENDO_THER
        resources.ApplyResources(Me.LayoutControlItem28, "LayoutControlItem28")
        Me.LayoutControlItem28.Location = New System.Drawing.Point(577, 215)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(579, 53)
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextToControlDistance = 0
        Me.LayoutControlItem28.TextVisible = False
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.ENAPOTHESEIS_TRYGIAS
        resources.ApplyResources(Me.LayoutControlItem29, "LayoutControlItem29")
        Me.LayoutControlItem29.Location = New System.Drawing.Point(0, 268)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(577, 53)
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem29.TextToControlDistance = 0
        Me.LayoutControlItem29.TextVisible = False
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.TERHDONIKES_VLAVES
        resources.ApplyResources(Me.LayoutControlItem30, "LayoutControlItem30")
        Me.LayoutControlItem30.Location = New System.Drawing.Point(577, 268)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(579, 53)
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextToControlDistance = 0
        Me.LayoutControlItem30.TextVisible = False
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.KAKOTEXNES_APOKATASTASEIS
        resources.ApplyResources(Me.LayoutControlItem26, "LayoutControlItem26")
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 321)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(577, 52)
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextToControlDistance = 0
        Me.LayoutControlItem26.TextVisible = False
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.EGLEISTA_HMIEGLEISTA
        resources.ApplyResources(Me.LayoutControlItem31, "LayoutControlItem31")
        Me.LayoutControlItem31.Location = New System.Drawing.Point(577, 321)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(579, 52)
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.TextToControlDistance = 0
        Me.LayoutControlItem31.TextVisible = False
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.PERIOAKR_ALLOIWSEIS
        resources.ApplyResources(Me.LayoutControlItem32, "LayoutControlItem32")
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 373)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(577, 53)
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem32.TextToControlDistance = 0
        Me.LayoutControlItem32.TextVisible = False
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.ENDO_THER_DONTIA
        resources.ApplyResources(Me.LayoutControlItem33, "LayoutControlItem33")
        Me.LayoutControlItem33.Location = New System.Drawing.Point(577, 373)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(579, 53)
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem33.TextToControlDistance = 0
        Me.LayoutControlItem33.TextVisible = False
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.Label1
        resources.ApplyResources(Me.LayoutControlItem34, "LayoutControlItem34")
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 191)
        Me.LayoutControlItem34.MaxSize = New System.Drawing.Size(0, 24)
        Me.LayoutControlItem34.MinSize = New System.Drawing.Size(24, 24)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(1156, 24)
        Me.LayoutControlItem34.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem34.TextToControlDistance = 0
        Me.LayoutControlItem34.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem4, "EmptySpaceItem4")
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 175)
        Me.EmptySpaceItem4.MaxSize = New System.Drawing.Size(0, 16)
        Me.EmptySpaceItem4.MinSize = New System.Drawing.Size(10, 16)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(1156, 16)
        Me.EmptySpaceItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.EMPLOKH_DIXASMWN
        resources.ApplyResources(Me.LayoutControlItem25, "LayoutControlItem25")
        Me.LayoutControlItem25.Location = New System.Drawing.Point(577, 62)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(579, 53)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextToControlDistance = 0
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.ORIZ_OST_APWLEIA
        resources.ApplyResources(Me.LayoutControlItem16, "LayoutControlItem16")
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(1156, 62)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextToControlDistance = 0
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.XWROS_PERIRRIZIOU
        resources.ApplyResources(Me.LayoutControlItem17, "LayoutControlItem17")
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 115)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(1156, 60)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextToControlDistance = 0
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlGroup6
        '
        resources.ApplyResources(Me.LayoutControlGroup6, "LayoutControlGroup6")
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem22})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(1180, 73)
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.PROVIDER_ID
        resources.ApplyResources(Me.LayoutControlItem22, "LayoutControlItem22")
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(1156, 29)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextToControlDistance = 0
        Me.LayoutControlItem22.TextVisible = False
        '
        'ctlIstorikoPerio
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControlMain)
        Me.Name = "ctlIstorikoPerio"
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMain.ResumeLayout(False)
        CType(Me.KATEF_GLISTR.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ANWMALIES_SIGLISIS.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TYPOS_SIGLISIS.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YFH_OULWN.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XRWMA_OULWN.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SXHMA_OULWN.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
