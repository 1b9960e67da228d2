<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlIstorikoPerioRisk
    Inherits MeldeRio.ctlIstorikoBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlIstorikoPerioRisk))
        Me.LayoutControlMain = New DevExpress.XtraLayout.LayoutControl
        Me.PROVIDER_ID = New MeldeRio.ctlDoctorPicker
        Me.TRAVMATIKES_VLAVES = New MeldeRio.ctlYesNoLabel
        Me.ENSFHNWSH_TROFWN = New MeldeRio.ctlYesNoLabelTeeth
        Me.TEL_PRO = New MeldeRio.ctlPerioRiskRadarPrognwsi
        Me.ARX_PRO = New MeldeRio.ctlPerioRiskRadarPrognwsi
        Me.XRONIES_NOSOI = New MeldeRio.ctlYesNoLabel
        Me.FARMAKA_DIOG_OYLWN = New MeldeRio.ctlYesNoLabel
        Me.DIAVITIS = New MeldeRio.ctlPerioRiskDiavitis
        Me.KAPNISMA = New MeldeRio.ctlYesNoLabelRadioDynamic
        Me.MORFWTIKO_EPIPEDO = New MeldeRio.ctlLabelRadioDynamic
        Me.SYNERGASIA_ASTHENOUS = New MeldeRio.ctlPerioRiskSynergasiaAsthenous
        Me.DONTIA_ELL_SYN = New MeldeRio.ctlPerioDontiaElipSyno
        Me.POLYMORFISMOI_GONIDIWN = New MeldeRio.ctlYesNoLabel
        Me.ISTORIKO_VAR_PERIO = New MeldeRio.ctlYesNoLabel
        Me.KAT_ANOSOANEPARKEIAS = New MeldeRio.ctlYesNoLabel
        Me.DIATARAXES_LEFKOKYTARWN = New MeldeRio.ctlYesNoLabel
        Me.STRESS = New MeldeRio.ctlYesNoLabel
        Me.VARIA_NOSOS = New MeldeRio.ctlYesNoLabel
        Me.KINHTIKOTHTA = New MeldeRio.ctlYesNoLabelTeeth
        Me.TRAVMA_SYGLISIS = New MeldeRio.ctlYesNoLabelTeeth
        Me.PAROUSIA_PERIOPATH = New MeldeRio.ctlYesNoLabel
        Me.PROYP_PERIO_NOSOS = New MeldeRio.ctlYesNoLabel
        Me.STOMATIKH_ANAPNOH = New MeldeRio.ctlYesNoLabel
        Me.KAKOTEXNES_ERGASIES = New MeldeRio.ctlYesNoLabelTeeth
        Me.ANATOM_IDIAITEROTITES = New MeldeRio.ctlYesNoLabelMemo
        Me.PROSVOLES_RIZWN = New MeldeRio.ctlYesNoLabelMemo
        Me.VAKTHRIAKH_PLAKA = New MeldeRio.ctlPerioRiskVaktiriakiPlaka
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMain.SuspendLayout()
        CType(Me.KAPNISMA.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LayoutControlMain.Controls.Add(Me.TRAVMATIKES_VLAVES)
        Me.LayoutControlMain.Controls.Add(Me.ENSFHNWSH_TROFWN)
        Me.LayoutControlMain.Controls.Add(Me.TEL_PRO)
        Me.LayoutControlMain.Controls.Add(Me.ARX_PRO)
        Me.LayoutControlMain.Controls.Add(Me.XRONIES_NOSOI)
        Me.LayoutControlMain.Controls.Add(Me.FARMAKA_DIOG_OYLWN)
        Me.LayoutControlMain.Controls.Add(Me.DIAVITIS)
        Me.LayoutControlMain.Controls.Add(Me.KAPNISMA)
        Me.LayoutControlMain.Controls.Add(Me.MORFWTIKO_EPIPEDO)
        Me.LayoutControlMain.Controls.Add(Me.SYNERGASIA_ASTHENOUS)
        Me.LayoutControlMain.Controls.Add(Me.DONTIA_ELL_SYN)
        Me.LayoutControlMain.Controls.Add(Me.POLYMORFISMOI_GONIDIWN)
        Me.LayoutControlMain.Controls.Add(Me.ISTORIKO_VAR_PERIO)
        Me.LayoutControlMain.Controls.Add(Me.KAT_ANOSOANEPARKEIAS)
        Me.LayoutControlMain.Controls.Add(Me.DIATARAXES_LEFKOKYTARWN)
        Me.LayoutControlMain.Controls.Add(Me.STRESS)
        Me.LayoutControlMain.Controls.Add(Me.VARIA_NOSOS)
        Me.LayoutControlMain.Controls.Add(Me.KINHTIKOTHTA)
        Me.LayoutControlMain.Controls.Add(Me.TRAVMA_SYGLISIS)
        Me.LayoutControlMain.Controls.Add(Me.PAROUSIA_PERIOPATH)
        Me.LayoutControlMain.Controls.Add(Me.PROYP_PERIO_NOSOS)
        Me.LayoutControlMain.Controls.Add(Me.STOMATIKH_ANAPNOH)
        Me.LayoutControlMain.Controls.Add(Me.KAKOTEXNES_ERGASIES)
        Me.LayoutControlMain.Controls.Add(Me.ANATOM_IDIAITEROTITES)
        Me.LayoutControlMain.Controls.Add(Me.PROSVOLES_RIZWN)
        Me.LayoutControlMain.Controls.Add(Me.VAKTHRIAKH_PLAKA)
        Me.LayoutControlMain.Name = "LayoutControlMain"
        Me.LayoutControlMain.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1279, 151, 250, 350)
        Me.LayoutControlMain.Root = Me.LayoutControlGroup1
        '
        'PROVIDER_ID
        '
        resources.ApplyResources(Me.PROVIDER_ID, "PROVIDER_ID")
        Me.PROVIDER_ID.Name = "PROVIDER_ID"
        '
        'TRAVMATIKES_VLAVES
        '
        resources.ApplyResources(Me.TRAVMATIKES_VLAVES, "TRAVMATIKES_VLAVES")
        Me.TRAVMATIKES_VLAVES.Appearance.BorderColor = CType(resources.GetObject("TRAVMATIKES_VLAVES.Appearance.BorderColor"), System.Drawing.Color)
        Me.TRAVMATIKES_VLAVES.Appearance.GradientMode = CType(resources.GetObject("TRAVMATIKES_VLAVES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TRAVMATIKES_VLAVES.Appearance.Image = CType(resources.GetObject("TRAVMATIKES_VLAVES.Appearance.Image"), System.Drawing.Image)
        Me.TRAVMATIKES_VLAVES.Appearance.Options.UseBorderColor = True
        Me.TRAVMATIKES_VLAVES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TRAVMATIKES_VLAVES.Name = "TRAVMATIKES_VLAVES"
        '
        'ENSFHNWSH_TROFWN
        '
        resources.ApplyResources(Me.ENSFHNWSH_TROFWN, "ENSFHNWSH_TROFWN")
        Me.ENSFHNWSH_TROFWN.Appearance.BorderColor = CType(resources.GetObject("ENSFHNWSH_TROFWN.Appearance.BorderColor"), System.Drawing.Color)
        Me.ENSFHNWSH_TROFWN.Appearance.GradientMode = CType(resources.GetObject("ENSFHNWSH_TROFWN.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ENSFHNWSH_TROFWN.Appearance.Image = CType(resources.GetObject("ENSFHNWSH_TROFWN.Appearance.Image"), System.Drawing.Image)
        Me.ENSFHNWSH_TROFWN.Appearance.Options.UseBorderColor = True
        Me.ENSFHNWSH_TROFWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ENSFHNWSH_TROFWN.Name = "ENSFHNWSH_TROFWN"
        '
        'TEL_PRO
        '
        resources.ApplyResources(Me.TEL_PRO, "TEL_PRO")
        Me.TEL_PRO.Name = "TEL_PRO"
        Me.TEL_PRO.PerioRisk = MainWrk.modEnums.PerioRisk.High
        '
        'ARX_PRO
        '
        resources.ApplyResources(Me.ARX_PRO, "ARX_PRO")
        Me.ARX_PRO.Name = "ARX_PRO"
        Me.ARX_PRO.PerioRisk = MainWrk.modEnums.PerioRisk.High
        '
        'XRONIES_NOSOI
        '
        resources.ApplyResources(Me.XRONIES_NOSOI, "XRONIES_NOSOI")
        Me.XRONIES_NOSOI.Appearance.BorderColor = CType(resources.GetObject("XRONIES_NOSOI.Appearance.BorderColor"), System.Drawing.Color)
        Me.XRONIES_NOSOI.Appearance.GradientMode = CType(resources.GetObject("XRONIES_NOSOI.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.XRONIES_NOSOI.Appearance.Image = CType(resources.GetObject("XRONIES_NOSOI.Appearance.Image"), System.Drawing.Image)
        Me.XRONIES_NOSOI.Appearance.Options.UseBorderColor = True
        Me.XRONIES_NOSOI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XRONIES_NOSOI.Name = "XRONIES_NOSOI"
        '
        'FARMAKA_DIOG_OYLWN
        '
        resources.ApplyResources(Me.FARMAKA_DIOG_OYLWN, "FARMAKA_DIOG_OYLWN")
        Me.FARMAKA_DIOG_OYLWN.Appearance.BorderColor = CType(resources.GetObject("FARMAKA_DIOG_OYLWN.Appearance.BorderColor"), System.Drawing.Color)
        Me.FARMAKA_DIOG_OYLWN.Appearance.GradientMode = CType(resources.GetObject("FARMAKA_DIOG_OYLWN.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.FARMAKA_DIOG_OYLWN.Appearance.Image = CType(resources.GetObject("FARMAKA_DIOG_OYLWN.Appearance.Image"), System.Drawing.Image)
        Me.FARMAKA_DIOG_OYLWN.Appearance.Options.UseBorderColor = True
        Me.FARMAKA_DIOG_OYLWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FARMAKA_DIOG_OYLWN.Name = "FARMAKA_DIOG_OYLWN"
        '
        'DIAVITIS
        '
        resources.ApplyResources(Me.DIAVITIS, "DIAVITIS")
        Me.DIAVITIS.Appearance.BorderColor = CType(resources.GetObject("DIAVITIS.Appearance.BorderColor"), System.Drawing.Color)
        Me.DIAVITIS.Appearance.GradientMode = CType(resources.GetObject("DIAVITIS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.DIAVITIS.Appearance.Image = CType(resources.GetObject("DIAVITIS.Appearance.Image"), System.Drawing.Image)
        Me.DIAVITIS.Appearance.Options.UseBorderColor = True
        Me.DIAVITIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DIAVITIS.Name = "DIAVITIS"
        '
        'KAPNISMA
        '
        resources.ApplyResources(Me.KAPNISMA, "KAPNISMA")
        Me.KAPNISMA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KAPNISMA.Name = "KAPNISMA"
        '
        'KAPNISMA.RadioGroupCtrl
        '
        Me.KAPNISMA.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.KAPNISMA.RadioGroupCtrl.Anchor = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.KAPNISMA.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.KAPNISMA.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.KAPNISMA.RadioGroupCtrl.Dock = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.KAPNISMA.RadioGroupCtrl.EditValue = resources.GetObject("KAPNISMA.RadioGroupCtrl.EditValue")
        Me.KAPNISMA.RadioGroupCtrl.ImeMode = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KAPNISMA.RadioGroupCtrl.Location = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.KAPNISMA.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.KAPNISMA.RadioGroupCtrl.MinimumSize = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.MinimumSize"), System.Drawing.Size)
        Me.KAPNISMA.RadioGroupCtrl.Name = "RadioGroup"
        Me.KAPNISMA.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("KAPNISMA.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.KAPNISMA.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("KAPNISMA.RadioGroupCtrl.Properties.AccessibleName")
        Me.KAPNISMA.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.KAPNISMA.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KAPNISMA.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.KAPNISMA.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.KAPNISMA.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.KAPNISMA.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("KAPNISMA.RadioGroupCtrl.Properties.Items"), resources.GetString("KAPNISMA.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("KAPNISMA.RadioGroupCtrl.Properties.Items2"), resources.GetString("KAPNISMA.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("KAPNISMA.RadioGroupCtrl.Properties.Items4"), resources.GetString("KAPNISMA.RadioGroupCtrl.Properties.Items5")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("KAPNISMA.RadioGroupCtrl.Properties.Items6"), resources.GetString("KAPNISMA.RadioGroupCtrl.Properties.Items7")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("KAPNISMA.RadioGroupCtrl.Properties.Items8"), resources.GetString("KAPNISMA.RadioGroupCtrl.Properties.Items9"))})
        Me.KAPNISMA.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.KAPNISMA.RadioGroupCtrl.Size = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.KAPNISMA.RadioGroupCtrl.TabIndex = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.TabIndex"), Integer)
        Me.KAPNISMA.RadioGroupCtrl.ToolTip = resources.GetString("KAPNISMA.RadioGroupCtrl.ToolTip")
        Me.KAPNISMA.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("KAPNISMA.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.KAPNISMA.RadioGroupCtrl.ToolTipTitle = resources.GetString("KAPNISMA.RadioGroupCtrl.ToolTipTitle")
        '
        'MORFWTIKO_EPIPEDO
        '
        resources.ApplyResources(Me.MORFWTIKO_EPIPEDO, "MORFWTIKO_EPIPEDO")
        Me.MORFWTIKO_EPIPEDO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MORFWTIKO_EPIPEDO.Name = "MORFWTIKO_EPIPEDO"
        '
        'MORFWTIKO_EPIPEDO.RadioGroupCtrl
        '
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Anchor = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Dock = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.EditValue = resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.EditValue")
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.ImeMode = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Location = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Name = "RadioGroup"
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.AccessibleName")
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Items"), resources.GetString("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Items2"), resources.GetString("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Items4"), resources.GetString("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties.Items5"))})
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Size = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.TabIndex = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.TabIndex"), Integer)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.ToolTip = resources.GetString("MORFWTIKO_EPIPEDO.RadioGroupCtrl.ToolTip")
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("MORFWTIKO_EPIPEDO.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.ToolTipTitle = resources.GetString("MORFWTIKO_EPIPEDO.RadioGroupCtrl.ToolTipTitle")
        '
        'SYNERGASIA_ASTHENOUS
        '
        resources.ApplyResources(Me.SYNERGASIA_ASTHENOUS, "SYNERGASIA_ASTHENOUS")
        Me.SYNERGASIA_ASTHENOUS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SYNERGASIA_ASTHENOUS.Name = "SYNERGASIA_ASTHENOUS"
        '
        'DONTIA_ELL_SYN
        '
        resources.ApplyResources(Me.DONTIA_ELL_SYN, "DONTIA_ELL_SYN")
        Me.DONTIA_ELL_SYN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DONTIA_ELL_SYN.Name = "DONTIA_ELL_SYN"
        '
        'POLYMORFISMOI_GONIDIWN
        '
        resources.ApplyResources(Me.POLYMORFISMOI_GONIDIWN, "POLYMORFISMOI_GONIDIWN")
        Me.POLYMORFISMOI_GONIDIWN.Appearance.BorderColor = CType(resources.GetObject("POLYMORFISMOI_GONIDIWN.Appearance.BorderColor"), System.Drawing.Color)
        Me.POLYMORFISMOI_GONIDIWN.Appearance.GradientMode = CType(resources.GetObject("POLYMORFISMOI_GONIDIWN.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.POLYMORFISMOI_GONIDIWN.Appearance.Image = CType(resources.GetObject("POLYMORFISMOI_GONIDIWN.Appearance.Image"), System.Drawing.Image)
        Me.POLYMORFISMOI_GONIDIWN.Appearance.Options.UseBorderColor = True
        Me.POLYMORFISMOI_GONIDIWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.POLYMORFISMOI_GONIDIWN.Name = "POLYMORFISMOI_GONIDIWN"
        '
        'ISTORIKO_VAR_PERIO
        '
        resources.ApplyResources(Me.ISTORIKO_VAR_PERIO, "ISTORIKO_VAR_PERIO")
        Me.ISTORIKO_VAR_PERIO.Appearance.BorderColor = CType(resources.GetObject("ISTORIKO_VAR_PERIO.Appearance.BorderColor"), System.Drawing.Color)
        Me.ISTORIKO_VAR_PERIO.Appearance.GradientMode = CType(resources.GetObject("ISTORIKO_VAR_PERIO.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ISTORIKO_VAR_PERIO.Appearance.Image = CType(resources.GetObject("ISTORIKO_VAR_PERIO.Appearance.Image"), System.Drawing.Image)
        Me.ISTORIKO_VAR_PERIO.Appearance.Options.UseBorderColor = True
        Me.ISTORIKO_VAR_PERIO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ISTORIKO_VAR_PERIO.Name = "ISTORIKO_VAR_PERIO"
        '
        'KAT_ANOSOANEPARKEIAS
        '
        resources.ApplyResources(Me.KAT_ANOSOANEPARKEIAS, "KAT_ANOSOANEPARKEIAS")
        Me.KAT_ANOSOANEPARKEIAS.Appearance.BorderColor = CType(resources.GetObject("KAT_ANOSOANEPARKEIAS.Appearance.BorderColor"), System.Drawing.Color)
        Me.KAT_ANOSOANEPARKEIAS.Appearance.GradientMode = CType(resources.GetObject("KAT_ANOSOANEPARKEIAS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KAT_ANOSOANEPARKEIAS.Appearance.Image = CType(resources.GetObject("KAT_ANOSOANEPARKEIAS.Appearance.Image"), System.Drawing.Image)
        Me.KAT_ANOSOANEPARKEIAS.Appearance.Options.UseBorderColor = True
        Me.KAT_ANOSOANEPARKEIAS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KAT_ANOSOANEPARKEIAS.Name = "KAT_ANOSOANEPARKEIAS"
        '
        'DIATARAXES_LEFKOKYTARWN
        '
        resources.ApplyResources(Me.DIATARAXES_LEFKOKYTARWN, "DIATARAXES_LEFKOKYTARWN")
        Me.DIATARAXES_LEFKOKYTARWN.Appearance.BorderColor = CType(resources.GetObject("DIATARAXES_LEFKOKYTARWN.Appearance.BorderColor"), System.Drawing.Color)
        Me.DIATARAXES_LEFKOKYTARWN.Appearance.GradientMode = CType(resources.GetObject("DIATARAXES_LEFKOKYTARWN.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.DIATARAXES_LEFKOKYTARWN.Appearance.Image = CType(resources.GetObject("DIATARAXES_LEFKOKYTARWN.Appearance.Image"), System.Drawing.Image)
        Me.DIATARAXES_LEFKOKYTARWN.Appearance.Options.UseBorderColor = True
        Me.DIATARAXES_LEFKOKYTARWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DIATARAXES_LEFKOKYTARWN.Name = "DIATARAXES_LEFKOKYTARWN"
        '
        'STRESS
        '
        resources.ApplyResources(Me.STRESS, "STRESS")
        Me.STRESS.Appearance.BorderColor = CType(resources.GetObject("STRESS.Appearance.BorderColor"), System.Drawing.Color)
        Me.STRESS.Appearance.GradientMode = CType(resources.GetObject("STRESS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.STRESS.Appearance.Image = CType(resources.GetObject("STRESS.Appearance.Image"), System.Drawing.Image)
        Me.STRESS.Appearance.Options.UseBorderColor = True
        Me.STRESS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.STRESS.Name = "STRESS"
        '
        'VARIA_NOSOS
        '
        resources.ApplyResources(Me.VARIA_NOSOS, "VARIA_NOSOS")
        Me.VARIA_NOSOS.Appearance.BorderColor = CType(resources.GetObject("VARIA_NOSOS.Appearance.BorderColor"), System.Drawing.Color)
        Me.VARIA_NOSOS.Appearance.GradientMode = CType(resources.GetObject("VARIA_NOSOS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.VARIA_NOSOS.Appearance.Image = CType(resources.GetObject("VARIA_NOSOS.Appearance.Image"), System.Drawing.Image)
        Me.VARIA_NOSOS.Appearance.Options.UseBorderColor = True
        Me.VARIA_NOSOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VARIA_NOSOS.Name = "VARIA_NOSOS"
        '
        'KINHTIKOTHTA
        '
        resources.ApplyResources(Me.KINHTIKOTHTA, "KINHTIKOTHTA")
        Me.KINHTIKOTHTA.Appearance.BorderColor = CType(resources.GetObject("KINHTIKOTHTA.Appearance.BorderColor"), System.Drawing.Color)
        Me.KINHTIKOTHTA.Appearance.GradientMode = CType(resources.GetObject("KINHTIKOTHTA.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KINHTIKOTHTA.Appearance.Image = CType(resources.GetObject("KINHTIKOTHTA.Appearance.Image"), System.Drawing.Image)
        Me.KINHTIKOTHTA.Appearance.Options.UseBorderColor = True
        Me.KINHTIKOTHTA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KINHTIKOTHTA.Name = "KINHTIKOTHTA"
        '
        'TRAVMA_SYGLISIS
        '
        resources.ApplyResources(Me.TRAVMA_SYGLISIS, "TRAVMA_SYGLISIS")
        Me.TRAVMA_SYGLISIS.Appearance.BorderColor = CType(resources.GetObject("TRAVMA_SYGLISIS.Appearance.BorderColor"), System.Drawing.Color)
        Me.TRAVMA_SYGLISIS.Appearance.GradientMode = CType(resources.GetObject("TRAVMA_SYGLISIS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TRAVMA_SYGLISIS.Appearance.Image = CType(resources.GetObject("TRAVMA_SYGLISIS.Appearance.Image"), System.Drawing.Image)
        Me.TRAVMA_SYGLISIS.Appearance.Options.UseBorderColor = True
        Me.TRAVMA_SYGLISIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TRAVMA_SYGLISIS.Name = "TRAVMA_SYGLISIS"
        '
        'PAROUSIA_PERIOPATH
        '
        resources.ApplyResources(Me.PAROUSIA_PERIOPATH, "PAROUSIA_PERIOPATH")
        Me.PAROUSIA_PERIOPATH.Appearance.BorderColor = CType(resources.GetObject("PAROUSIA_PERIOPATH.Appearance.BorderColor"), System.Drawing.Color)
        Me.PAROUSIA_PERIOPATH.Appearance.GradientMode = CType(resources.GetObject("PAROUSIA_PERIOPATH.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PAROUSIA_PERIOPATH.Appearance.Image = CType(resources.GetObject("PAROUSIA_PERIOPATH.Appearance.Image"), System.Drawing.Image)
        Me.PAROUSIA_PERIOPATH.Appearance.Options.UseBorderColor = True
        Me.PAROUSIA_PERIOPATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PAROUSIA_PERIOPATH.Name = "PAROUSIA_PERIOPATH"
        '
        'PROYP_PERIO_NOSOS
        '
        resources.ApplyResources(Me.PROYP_PERIO_NOSOS, "PROYP_PERIO_NOSOS")
        Me.PROYP_PERIO_NOSOS.Appearance.BorderColor = CType(resources.GetObject("PROYP_PERIO_NOSOS.Appearance.BorderColor"), System.Drawing.Color)
        Me.PROYP_PERIO_NOSOS.Appearance.GradientMode = CType(resources.GetObject("PROYP_PERIO_NOSOS.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PROYP_PERIO_NOSOS.Appearance.Image = CType(resources.GetObject("PROYP_PERIO_NOSOS.Appearance.Image"), System.Drawing.Image)
        Me.PROYP_PERIO_NOSOS.Appearance.Options.UseBorderColor = True
        Me.PROYP_PERIO_NOSOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PROYP_PERIO_NOSOS.Name = "PROYP_PERIO_NOSOS"
        '
        'STOMATIKH_ANAPNOH
        '
        resources.ApplyResources(Me.STOMATIKH_ANAPNOH, "STOMATIKH_ANAPNOH")
        Me.STOMATIKH_ANAPNOH.Appearance.BorderColor = CType(resources.GetObject("STOMATIKH_ANAPNOH.Appearance.BorderColor"), System.Drawing.Color)
        Me.STOMATIKH_ANAPNOH.Appearance.GradientMode = CType(resources.GetObject("STOMATIKH_ANAPNOH.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.STOMATIKH_ANAPNOH.Appearance.Image = CType(resources.GetObject("STOMATIKH_ANAPNOH.Appearance.Image"), System.Drawing.Image)
        Me.STOMATIKH_ANAPNOH.Appearance.Options.UseBorderColor = True
        Me.STOMATIKH_ANAPNOH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.STOMATIKH_ANAPNOH.Name = "STOMATIKH_ANAPNOH"
        '
        'KAKOTEXNES_ERGASIES
        '
        resources.ApplyResources(Me.KAKOTEXNES_ERGASIES, "KAKOTEXNES_ERGASIES")
        Me.KAKOTEXNES_ERGASIES.Appearance.BorderColor = CType(resources.GetObject("KAKOTEXNES_ERGASIES.Appearance.BorderColor"), System.Drawing.Color)
        Me.KAKOTEXNES_ERGASIES.Appearance.GradientMode = CType(resources.GetObject("KAKOTEXNES_ERGASIES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KAKOTEXNES_ERGASIES.Appearance.Image = CType(resources.GetObject("KAKOTEXNES_ERGASIES.Appearance.Image"), System.Drawing.Image)
        Me.KAKOTEXNES_ERGASIES.Appearance.Options.UseBorderColor = True
        Me.KAKOTEXNES_ERGASIES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KAKOTEXNES_ERGASIES.Name = "KAKOTEXNES_ERGASIES"
        '
        'ANATOM_IDIAITEROTITES
        '
        resources.ApplyResources(Me.ANATOM_IDIAITEROTITES, "ANATOM_IDIAITEROTITES")
        Me.ANATOM_IDIAITEROTITES.Appearance.BorderColor = CType(resources.GetObject("ANATOM_IDIAITEROTITES.Appearance.BorderColor"), System.Drawing.Color)
        Me.ANATOM_IDIAITEROTITES.Appearance.GradientMode = CType(resources.GetObject("ANATOM_IDIAITEROTITES.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ANATOM_IDIAITEROTITES.Appearance.Image = CType(resources.GetObject("ANATOM_IDIAITEROTITES.Appearance.Image"), System.Drawing.Image)
        Me.ANATOM_IDIAITEROTITES.Appearance.Options.UseBorderColor = True
        Me.ANATOM_IDIAITEROTITES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ANATOM_IDIAITEROTITES.Name = "ANATOM_IDIAITEROTITES"
        '
        'PROSVOLES_RIZWN
        '
        resources.ApplyResources(Me.PROSVOLES_RIZWN, "PROSVOLES_RIZWN")
        Me.PROSVOLES_RIZWN.Appearance.BorderColor = CType(resources.GetObject("PROSVOLES_RIZWN.Appearance.BorderColor"), System.Drawing.Color)
        Me.PROSVOLES_RIZWN.Appearance.GradientMode = CType(resources.GetObject("PROSVOLES_RIZWN.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PROSVOLES_RIZWN.Appearance.Image = CType(resources.GetObject("PROSVOLES_RIZWN.Appearance.Image"), System.Drawing.Image)
        Me.PROSVOLES_RIZWN.Appearance.Options.UseBorderColor = True
        Me.PROSVOLES_RIZWN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PROSVOLES_RIZWN.Name = "PROSVOLES_RIZWN"
        '
        'VAKTHRIAKH_PLAKA
        '
        resources.ApplyResources(Me.VAKTHRIAKH_PLAKA, "VAKTHRIAKH_PLAKA")
        Me.VAKTHRIAKH_PLAKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VAKTHRIAKH_PLAKA.Name = "VAKTHRIAKH_PLAKA"
        '
        'LayoutControlGroup1
        '
        resources.ApplyResources(Me.LayoutControlGroup1, "LayoutControlGroup1")
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlGroup4, Me.LayoutControlGroup5, Me.LayoutControlGroup6})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(914, 3000)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem1, "EmptySpaceItem1")
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 2388)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(104, 24)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(894, 592)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup2
        '
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem15, Me.LayoutControlItem18, Me.LayoutControlItem25, Me.LayoutControlItem26})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(894, 660)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.VAKTHRIAKH_PLAKA
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(870, 88)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextToControlDistance = 0
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.PROSVOLES_RIZWN
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 88)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(870, 69)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextToControlDistance = 0
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.ANATOM_IDIAITEROTITES
        resources.ApplyResources(Me.LayoutControlItem12, "LayoutControlItem12")
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 157)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(870, 69)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextToControlDistance = 0
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.KAKOTEXNES_ERGASIES
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 226)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(870, 52)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.STOMATIKH_ANAPNOH
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 278)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.PROYP_PERIO_NOSOS
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 452)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.PAROUSIA_PERIOPATH
        resources.ApplyResources(Me.LayoutControlItem13, "LayoutControlItem13")
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 482)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextToControlDistance = 0
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.TRAVMA_SYGLISIS
        resources.ApplyResources(Me.LayoutControlItem14, "LayoutControlItem14")
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 512)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(870, 52)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextToControlDistance = 0
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.KINHTIKOTHTA
        resources.ApplyResources(Me.LayoutControlItem15, "LayoutControlItem15")
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 564)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(870, 52)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextToControlDistance = 0
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.DONTIA_ELL_SYN
        resources.ApplyResources(Me.LayoutControlItem18, "LayoutControlItem18")
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 308)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(870, 62)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextToControlDistance = 0
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.ENSFHNWSH_TROFWN
        resources.ApplyResources(Me.LayoutControlItem25, "LayoutControlItem25")
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 370)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(870, 52)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextToControlDistance = 0
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.TRAVMATIKES_VLAVES
        resources.ApplyResources(Me.LayoutControlItem26, "LayoutControlItem26")
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 422)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextToControlDistance = 0
        Me.LayoutControlItem26.TextVisible = False
        '
        'LayoutControlGroup3
        '
        resources.ApplyResources(Me.LayoutControlGroup3, "LayoutControlGroup3")
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem6, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem16, Me.LayoutControlItem17, Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem22})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 732)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(894, 510)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.VARIA_NOSOS
        resources.ApplyResources(Me.LayoutControlItem7, "LayoutControlItem7")
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 60)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextToControlDistance = 0
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.STRESS
        resources.ApplyResources(Me.LayoutControlItem6, "LayoutControlItem6")
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 198)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextToControlDistance = 0
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.DIATARAXES_LEFKOKYTARWN
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 286)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextToControlDistance = 0
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.KAT_ANOSOANEPARKEIAS
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 316)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextToControlDistance = 0
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.ISTORIKO_VAR_PERIO
        resources.ApplyResources(Me.LayoutControlItem16, "LayoutControlItem16")
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 346)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextToControlDistance = 0
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.POLYMORFISMOI_GONIDIWN
        resources.ApplyResources(Me.LayoutControlItem17, "LayoutControlItem17")
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 376)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextToControlDistance = 0
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.SYNERGASIA_ASTHENOUS
        resources.ApplyResources(Me.LayoutControlItem19, "LayoutControlItem19")
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(870, 60)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextToControlDistance = 0
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.MORFWTIKO_EPIPEDO
        resources.ApplyResources(Me.LayoutControlItem20, "LayoutControlItem20")
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 90)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(870, 54)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextToControlDistance = 0
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.KAPNISMA
        resources.ApplyResources(Me.LayoutControlItem21, "LayoutControlItem21")
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 144)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(870, 54)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextToControlDistance = 0
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.DIAVITIS
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 228)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(870, 58)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.FARMAKA_DIOG_OYLWN
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 406)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.XRONIES_NOSOI
        resources.ApplyResources(Me.LayoutControlItem22, "LayoutControlItem22")
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 436)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(870, 30)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextToControlDistance = 0
        Me.LayoutControlItem22.TextVisible = False
        '
        'LayoutControlGroup4
        '
        resources.ApplyResources(Me.LayoutControlGroup4, "LayoutControlGroup4")
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem23})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 1242)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(894, 574)
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.ARX_PRO
        resources.ApplyResources(Me.LayoutControlItem23, "LayoutControlItem23")
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem23.MaxSize = New System.Drawing.Size(0, 530)
        Me.LayoutControlItem23.MinSize = New System.Drawing.Size(104, 530)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(870, 530)
        Me.LayoutControlItem23.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextToControlDistance = 0
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlGroup5
        '
        resources.ApplyResources(Me.LayoutControlGroup5, "LayoutControlGroup5")
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem24})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 1816)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(894, 572)
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.TEL_PRO
        resources.ApplyResources(Me.LayoutControlItem24, "LayoutControlItem24")
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem24.MaxSize = New System.Drawing.Size(0, 528)
        Me.LayoutControlItem24.MinSize = New System.Drawing.Size(104, 528)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(870, 528)
        Me.LayoutControlItem24.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextToControlDistance = 0
        Me.LayoutControlItem24.TextVisible = False
        '
        'LayoutControlGroup6
        '
        resources.ApplyResources(Me.LayoutControlGroup6, "LayoutControlGroup6")
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem27})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(894, 72)
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.PROVIDER_ID
        resources.ApplyResources(Me.LayoutControlItem27, "LayoutControlItem27")
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(870, 28)
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextToControlDistance = 0
        Me.LayoutControlItem27.TextVisible = False
        '
        'ctlIstorikoPerioRisk
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControlMain)
        Me.Name = "ctlIstorikoPerioRisk"
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMain.ResumeLayout(False)
        CType(Me.KAPNISMA.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MORFWTIKO_EPIPEDO.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControlMain As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents VAKTHRIAKH_PLAKA As MeldeRio.ctlPerioRiskVaktiriakiPlaka
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KINHTIKOTHTA As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents TRAVMA_SYGLISIS As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents PAROUSIA_PERIOPATH As MeldeRio.ctlYesNoLabel
    Friend WithEvents PROYP_PERIO_NOSOS As MeldeRio.ctlYesNoLabel
    Friend WithEvents STOMATIKH_ANAPNOH As MeldeRio.ctlYesNoLabel
    Friend WithEvents KAKOTEXNES_ERGASIES As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents ANATOM_IDIAITEROTITES As MeldeRio.ctlYesNoLabelMemo
    Friend WithEvents PROSVOLES_RIZWN As MeldeRio.ctlYesNoLabelMemo
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents POLYMORFISMOI_GONIDIWN As MeldeRio.ctlYesNoLabel
    Friend WithEvents ISTORIKO_VAR_PERIO As MeldeRio.ctlYesNoLabel
    Friend WithEvents KAT_ANOSOANEPARKEIAS As MeldeRio.ctlYesNoLabel
    Friend WithEvents DIATARAXES_LEFKOKYTARWN As MeldeRio.ctlYesNoLabel
    Friend WithEvents STRESS As MeldeRio.ctlYesNoLabel
    Friend WithEvents VARIA_NOSOS As MeldeRio.ctlYesNoLabel
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DONTIA_ELL_SYN As MeldeRio.ctlPerioDontiaElipSyno
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SYNERGASIA_ASTHENOUS As MeldeRio.ctlPerioRiskSynergasiaAsthenous
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MORFWTIKO_EPIPEDO As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KAPNISMA As MeldeRio.ctlYesNoLabelRadioDynamic
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents XRONIES_NOSOI As MeldeRio.ctlYesNoLabel
    Friend WithEvents FARMAKA_DIOG_OYLWN As MeldeRio.ctlYesNoLabel
    Friend WithEvents DIAVITIS As MeldeRio.ctlPerioRiskDiavitis
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TEL_PRO As MeldeRio.ctlPerioRiskRadarPrognwsi
    Friend WithEvents ARX_PRO As MeldeRio.ctlPerioRiskRadarPrognwsi
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TRAVMATIKES_VLAVES As MeldeRio.ctlYesNoLabel
    Friend WithEvents ENSFHNWSH_TROFWN As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PROVIDER_ID As MeldeRio.ctlDoctorPicker
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem

End Class
