<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlIstorikoPeriemfytevmatiko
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlIstorikoPeriemfytevmatiko))
        Me.LayoutControlMain = New DevExpress.XtraLayout.LayoutControl()
        Me.PROVIDER_ID = New MeldeRio.ctlDoctorPicker()
        Me.ARXIKH_EKTIMHSH = New MeldeRio.ctlLabelRadioDynamic()
        Me.OIKON_PERIORISMOI = New MeldeRio.ctlYesNoLabel()
        Me.EPITHYMIA_ASTHENH = New MeldeRio.ctlLabelMemo()
        Me.SXESH_ZWTIK_ANAT = New MeldeRio.ctlLabelMemo()
        Me.SXESH_PARAK_DONT = New MeldeRio.ctlLabelRadioDynamic()
        Me.APOSTASH_PARAKEIM = New MeldeRio.ctlLabelSpin()
        Me.DIATHES_NODOTHTAS = New MeldeRio.ctlLabelSpin()
        Me.AKROLOF_KATAK = New MeldeRio.ctlPeriEmfAporFatniakisAkroKata()
        Me.ENDOSTOM_ELEGX = New MeldeRio.ctlPeriemfEndostoElegxos()
        Me.XEIROYRG_DIEFTHE = New MeldeRio.ctlYesNoLabel()
        Me.APORROF_FATN = New MeldeRio.ctlLabelRadioDynamic()
        Me.BIOTYPOS_PERIO = New MeldeRio.ctlLabelRadioDynamic()
        Me.AKROLOF_ORIZ = New MeldeRio.ctlPeriEmfAporFatniakisAkro()
        Me.EKSOSTOM_ELEGX = New MeldeRio.ctlLabelRadioDynamic()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMain.SuspendLayout()
        CType(Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.APORROF_FATN.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LayoutControlMain.Controls.Add(Me.ARXIKH_EKTIMHSH)
        Me.LayoutControlMain.Controls.Add(Me.OIKON_PERIORISMOI)
        Me.LayoutControlMain.Controls.Add(Me.EPITHYMIA_ASTHENH)
        Me.LayoutControlMain.Controls.Add(Me.SXESH_ZWTIK_ANAT)
        Me.LayoutControlMain.Controls.Add(Me.SXESH_PARAK_DONT)
        Me.LayoutControlMain.Controls.Add(Me.APOSTASH_PARAKEIM)
        Me.LayoutControlMain.Controls.Add(Me.DIATHES_NODOTHTAS)
        Me.LayoutControlMain.Controls.Add(Me.AKROLOF_KATAK)
        Me.LayoutControlMain.Controls.Add(Me.ENDOSTOM_ELEGX)
        Me.LayoutControlMain.Controls.Add(Me.XEIROYRG_DIEFTHE)
        Me.LayoutControlMain.Controls.Add(Me.APORROF_FATN)
        Me.LayoutControlMain.Controls.Add(Me.BIOTYPOS_PERIO)
        Me.LayoutControlMain.Controls.Add(Me.AKROLOF_ORIZ)
        Me.LayoutControlMain.Controls.Add(Me.EKSOSTOM_ELEGX)
        Me.LayoutControlMain.Name = "LayoutControlMain"
        Me.LayoutControlMain.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1227, 312, 250, 350)
        Me.LayoutControlMain.Root = Me.LayoutControlGroup1
        '
        'PROVIDER_ID
        '
        resources.ApplyResources(Me.PROVIDER_ID, "PROVIDER_ID")
        Me.PROVIDER_ID.Name = "PROVIDER_ID"
        '
        'ARXIKH_EKTIMHSH
        '
        resources.ApplyResources(Me.ARXIKH_EKTIMHSH, "ARXIKH_EKTIMHSH")
        Me.ARXIKH_EKTIMHSH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ARXIKH_EKTIMHSH.Name = "ARXIKH_EKTIMHSH"
        '
        'ARXIKH_EKTIMHSH.RadioGroupCtrl
        '
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Anchor = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Dock = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.EditValue = resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.EditValue")
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.ImeMode = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Location = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Name = "RadioGroup"
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.AccessibleName")
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Items"), resources.GetString("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Items2"), resources.GetString("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Items4"), resources.GetString("ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties.Items5"))})
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Size = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.TabIndex = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.TabIndex"), Integer)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.ToolTip = resources.GetString("ARXIKH_EKTIMHSH.RadioGroupCtrl.ToolTip")
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("ARXIKH_EKTIMHSH.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.ToolTipTitle = resources.GetString("ARXIKH_EKTIMHSH.RadioGroupCtrl.ToolTipTitle")
        '
        'OIKON_PERIORISMOI
        '
        resources.ApplyResources(Me.OIKON_PERIORISMOI, "OIKON_PERIORISMOI")
        Me.OIKON_PERIORISMOI.Appearance.BorderColor = CType(resources.GetObject("OIKON_PERIORISMOI.Appearance.BorderColor"), System.Drawing.Color)
        Me.OIKON_PERIORISMOI.Appearance.GradientMode = CType(resources.GetObject("OIKON_PERIORISMOI.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.OIKON_PERIORISMOI.Appearance.Image = CType(resources.GetObject("OIKON_PERIORISMOI.Appearance.Image"), System.Drawing.Image)
        Me.OIKON_PERIORISMOI.Appearance.Options.UseBorderColor = True
        Me.OIKON_PERIORISMOI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OIKON_PERIORISMOI.Name = "OIKON_PERIORISMOI"
        '
        'EPITHYMIA_ASTHENH
        '
        resources.ApplyResources(Me.EPITHYMIA_ASTHENH, "EPITHYMIA_ASTHENH")
        Me.EPITHYMIA_ASTHENH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EPITHYMIA_ASTHENH.Name = "EPITHYMIA_ASTHENH"
        '
        'SXESH_ZWTIK_ANAT
        '
        resources.ApplyResources(Me.SXESH_ZWTIK_ANAT, "SXESH_ZWTIK_ANAT")
        Me.SXESH_ZWTIK_ANAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SXESH_ZWTIK_ANAT.Name = "SXESH_ZWTIK_ANAT"
        '
        'SXESH_PARAK_DONT
        '
        resources.ApplyResources(Me.SXESH_PARAK_DONT, "SXESH_PARAK_DONT")
        Me.SXESH_PARAK_DONT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SXESH_PARAK_DONT.Name = "SXESH_PARAK_DONT"
        '
        'SXESH_PARAK_DONT.RadioGroupCtrl
        '
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Anchor = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Dock = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.EditValue = resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.EditValue")
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.ImeMode = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Location = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Name = "RadioGroup"
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.AccessibleName")
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Items"), resources.GetString("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Items2"), resources.GetString("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Items4"), resources.GetString("SXESH_PARAK_DONT.RadioGroupCtrl.Properties.Items5"))})
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.Size = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.TabIndex = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.TabIndex"), Integer)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.ToolTip = resources.GetString("SXESH_PARAK_DONT.RadioGroupCtrl.ToolTip")
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("SXESH_PARAK_DONT.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.SXESH_PARAK_DONT.RadioGroupCtrl.ToolTipTitle = resources.GetString("SXESH_PARAK_DONT.RadioGroupCtrl.ToolTipTitle")
        '
        'APOSTASH_PARAKEIM
        '
        resources.ApplyResources(Me.APOSTASH_PARAKEIM, "APOSTASH_PARAKEIM")
        Me.APOSTASH_PARAKEIM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.APOSTASH_PARAKEIM.Name = "APOSTASH_PARAKEIM"
        '
        'DIATHES_NODOTHTAS
        '
        resources.ApplyResources(Me.DIATHES_NODOTHTAS, "DIATHES_NODOTHTAS")
        Me.DIATHES_NODOTHTAS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DIATHES_NODOTHTAS.Name = "DIATHES_NODOTHTAS"
        '
        'AKROLOF_KATAK
        '
        resources.ApplyResources(Me.AKROLOF_KATAK, "AKROLOF_KATAK")
        Me.AKROLOF_KATAK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AKROLOF_KATAK.Name = "AKROLOF_KATAK"
        '
        'ENDOSTOM_ELEGX
        '
        resources.ApplyResources(Me.ENDOSTOM_ELEGX, "ENDOSTOM_ELEGX")
        Me.ENDOSTOM_ELEGX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ENDOSTOM_ELEGX.Name = "ENDOSTOM_ELEGX"
        '
        'XEIROYRG_DIEFTHE
        '
        resources.ApplyResources(Me.XEIROYRG_DIEFTHE, "XEIROYRG_DIEFTHE")
        Me.XEIROYRG_DIEFTHE.Appearance.BorderColor = CType(resources.GetObject("XEIROYRG_DIEFTHE.Appearance.BorderColor"), System.Drawing.Color)
        Me.XEIROYRG_DIEFTHE.Appearance.GradientMode = CType(resources.GetObject("XEIROYRG_DIEFTHE.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.XEIROYRG_DIEFTHE.Appearance.Image = CType(resources.GetObject("XEIROYRG_DIEFTHE.Appearance.Image"), System.Drawing.Image)
        Me.XEIROYRG_DIEFTHE.Appearance.Options.UseBorderColor = True
        Me.XEIROYRG_DIEFTHE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XEIROYRG_DIEFTHE.Name = "XEIROYRG_DIEFTHE"
        '
        'APORROF_FATN
        '
        resources.ApplyResources(Me.APORROF_FATN, "APORROF_FATN")
        Me.APORROF_FATN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.APORROF_FATN.Name = "APORROF_FATN"
        '
        'APORROF_FATN.RadioGroupCtrl
        '
        Me.APORROF_FATN.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.APORROF_FATN.RadioGroupCtrl.Anchor = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.APORROF_FATN.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.APORROF_FATN.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.APORROF_FATN.RadioGroupCtrl.Dock = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.APORROF_FATN.RadioGroupCtrl.EditValue = resources.GetObject("APORROF_FATN.RadioGroupCtrl.EditValue")
        Me.APORROF_FATN.RadioGroupCtrl.ImeMode = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.APORROF_FATN.RadioGroupCtrl.Location = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.APORROF_FATN.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.APORROF_FATN.RadioGroupCtrl.Name = "RadioGroup"
        Me.APORROF_FATN.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("APORROF_FATN.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.APORROF_FATN.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("APORROF_FATN.RadioGroupCtrl.Properties.AccessibleName")
        Me.APORROF_FATN.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.APORROF_FATN.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.APORROF_FATN.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.APORROF_FATN.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.APORROF_FATN.RadioGroupCtrl.Properties.Appearance.Options.UseTextOptions = True
        Me.APORROF_FATN.RadioGroupCtrl.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.APORROF_FATN.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.APORROF_FATN.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Properties.Items"), resources.GetString("APORROF_FATN.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Properties.Items2"), resources.GetString("APORROF_FATN.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Properties.Items4"), resources.GetString("APORROF_FATN.RadioGroupCtrl.Properties.Items5"))})
        Me.APORROF_FATN.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.APORROF_FATN.RadioGroupCtrl.Size = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.APORROF_FATN.RadioGroupCtrl.TabIndex = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.TabIndex"), Integer)
        Me.APORROF_FATN.RadioGroupCtrl.ToolTip = resources.GetString("APORROF_FATN.RadioGroupCtrl.ToolTip")
        Me.APORROF_FATN.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("APORROF_FATN.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.APORROF_FATN.RadioGroupCtrl.ToolTipTitle = resources.GetString("APORROF_FATN.RadioGroupCtrl.ToolTipTitle")
        '
        'BIOTYPOS_PERIO
        '
        resources.ApplyResources(Me.BIOTYPOS_PERIO, "BIOTYPOS_PERIO")
        Me.BIOTYPOS_PERIO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BIOTYPOS_PERIO.Name = "BIOTYPOS_PERIO"
        '
        'BIOTYPOS_PERIO.RadioGroupCtrl
        '
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Anchor = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Dock = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.EditValue = resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.EditValue")
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.ImeMode = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Location = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Name = "RadioGroup"
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("BIOTYPOS_PERIO.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("BIOTYPOS_PERIO.RadioGroupCtrl.Properties.AccessibleName")
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Items"), resources.GetString("BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Items2"), resources.GetString("BIOTYPOS_PERIO.RadioGroupCtrl.Properties.Items3"))})
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.Size = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.TabIndex = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.TabIndex"), Integer)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.ToolTip = resources.GetString("BIOTYPOS_PERIO.RadioGroupCtrl.ToolTip")
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("BIOTYPOS_PERIO.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.BIOTYPOS_PERIO.RadioGroupCtrl.ToolTipTitle = resources.GetString("BIOTYPOS_PERIO.RadioGroupCtrl.ToolTipTitle")
        '
        'AKROLOF_ORIZ
        '
        resources.ApplyResources(Me.AKROLOF_ORIZ, "AKROLOF_ORIZ")
        Me.AKROLOF_ORIZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AKROLOF_ORIZ.Name = "AKROLOF_ORIZ"
        '
        'EKSOSTOM_ELEGX
        '
        resources.ApplyResources(Me.EKSOSTOM_ELEGX, "EKSOSTOM_ELEGX")
        Me.EKSOSTOM_ELEGX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EKSOSTOM_ELEGX.Name = "EKSOSTOM_ELEGX"
        '
        'EKSOSTOM_ELEGX.RadioGroupCtrl
        '
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.AllowHtmlTextInToolTip = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Anchor = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.BackgroundImage = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.BackgroundImage"), System.Drawing.Image)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.BackgroundImageLayout = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Dock = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Dock"), System.Windows.Forms.DockStyle)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.EditValue = resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.EditValue")
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.ImeMode = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Location = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Location"), System.Drawing.Point)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.MaximumSize = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.MaximumSize"), System.Drawing.Size)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Name = "RadioGroup"
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.AccessibleDescription = resources.GetString("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.AccessibleDescription")
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.AccessibleName = resources.GetString("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.AccessibleName")
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Appearance.BackColor = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Appearance.GradientMode = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Appearance.Image = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Appearance.Image"), System.Drawing.Image)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Items"), resources.GetString("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Items2"), resources.GetString("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Items4"), resources.GetString("EKSOSTOM_ELEGX.RadioGroupCtrl.Properties.Items5"))})
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.RightToLeft = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Size = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.Size"), System.Drawing.Size)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.TabIndex = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.TabIndex"), Integer)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.ToolTip = resources.GetString("EKSOSTOM_ELEGX.RadioGroupCtrl.ToolTip")
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.ToolTipIconType = CType(resources.GetObject("EKSOSTOM_ELEGX.RadioGroupCtrl.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.EKSOSTOM_ELEGX.RadioGroupCtrl.ToolTipTitle = resources.GetString("EKSOSTOM_ELEGX.RadioGroupCtrl.ToolTipTitle")
        '
        'LayoutControlGroup1
        '
        resources.ApplyResources(Me.LayoutControlGroup1, "LayoutControlGroup1")
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlGroup4, Me.LayoutControlGroup5, Me.LayoutControlGroup6})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(827, 2000)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem1, "EmptySpaceItem1")
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 1611)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(807, 369)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup2
        '
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(807, 1131)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.EKSOSTOM_ELEGX
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(783, 54)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.AKROLOF_ORIZ
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 305)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 232)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(105, 228)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(783, 228)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.BIOTYPOS_PERIO
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 1033)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(783, 54)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.APORROF_FATN
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 221)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(783, 54)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.XEIROYRG_DIEFTHE
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 275)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(783, 30)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.ENDOSTOM_ELEGX
        resources.ApplyResources(Me.LayoutControlItem6, "LayoutControlItem6")
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 54)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(783, 107)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextToControlDistance = 0
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.AKROLOF_KATAK
        resources.ApplyResources(Me.LayoutControlItem7, "LayoutControlItem7")
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 533)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(783, 440)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextToControlDistance = 0
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.DIATHES_NODOTHTAS
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 161)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(783, 60)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextToControlDistance = 0
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.APOSTASH_PARAKEIM
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 973)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(783, 60)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextToControlDistance = 0
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlGroup3
        '
        resources.ApplyResources(Me.LayoutControlGroup3, "LayoutControlGroup3")
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem11})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 1203)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(807, 167)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.SXESH_PARAK_DONT
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(783, 54)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextToControlDistance = 0
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.SXESH_ZWTIK_ANAT
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 54)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(783, 69)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextToControlDistance = 0
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlGroup4
        '
        resources.ApplyResources(Me.LayoutControlGroup4, "LayoutControlGroup4")
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem13})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 1370)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(807, 143)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.EPITHYMIA_ASTHENH
        resources.ApplyResources(Me.LayoutControlItem12, "LayoutControlItem12")
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(783, 69)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextToControlDistance = 0
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.OIKON_PERIORISMOI
        resources.ApplyResources(Me.LayoutControlItem13, "LayoutControlItem13")
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 69)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(783, 30)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextToControlDistance = 0
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlGroup5
        '
        resources.ApplyResources(Me.LayoutControlGroup5, "LayoutControlGroup5")
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem14})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 1513)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(807, 98)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.ARXIKH_EKTIMHSH
        resources.ApplyResources(Me.LayoutControlItem14, "LayoutControlItem14")
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(783, 54)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextToControlDistance = 0
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlGroup6
        '
        resources.ApplyResources(Me.LayoutControlGroup6, "LayoutControlGroup6")
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(807, 72)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.PROVIDER_ID
        resources.ApplyResources(Me.LayoutControlItem15, "LayoutControlItem15")
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(783, 28)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextToControlDistance = 0
        Me.LayoutControlItem15.TextVisible = False
        '
        'ctlIstorikoPeriemfytevmatiko
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControlMain)
        Me.Name = "ctlIstorikoPeriemfytevmatiko"
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMain.ResumeLayout(False)
        CType(Me.ARXIKH_EKTIMHSH.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SXESH_PARAK_DONT.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.APORROF_FATN.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BIOTYPOS_PERIO.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EKSOSTOM_ELEGX.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControlMain As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EKSOSTOM_ELEGX As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BIOTYPOS_PERIO As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents AKROLOF_ORIZ As MeldeRio.ctlPeriEmfAporFatniakisAkro
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents APORROF_FATN As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents XEIROYRG_DIEFTHE As MeldeRio.ctlYesNoLabel
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ENDOSTOM_ELEGX As MeldeRio.ctlPeriemfEndostoElegxos
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AKROLOF_KATAK As MeldeRio.ctlPeriEmfAporFatniakisAkroKata
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DIATHES_NODOTHTAS As MeldeRio.ctlLabelSpin
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents APOSTASH_PARAKEIM As MeldeRio.ctlLabelSpin
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SXESH_PARAK_DONT As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SXESH_ZWTIK_ANAT As MeldeRio.ctlLabelMemo
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents OIKON_PERIORISMOI As MeldeRio.ctlYesNoLabel
    Friend WithEvents EPITHYMIA_ASTHENH As MeldeRio.ctlLabelMemo
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ARXIKH_EKTIMHSH As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PROVIDER_ID As MeldeRio.ctlDoctorPicker
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
End Class
