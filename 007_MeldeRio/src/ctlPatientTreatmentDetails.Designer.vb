<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPatientTreatmentDetails
    Inherits ctlIstorikoBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPatientTreatmentDetails))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LayoutControlMain = New DevExpress.XtraLayout.LayoutControl
        Me.btnEditConfirmationProvider = New DevExpress.XtraEditors.ButtonEdit
        Me.btnTreatmentConfirmation = New DevExpress.XtraEditors.SimpleButton
        Me.cboAltTreatDesc = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PROVIDER_ID = New ctlDoctorPicker
        Me.CtlPicEdit1 = New ctlPicEdit
        Me.CtlPatientTreatmentImplantData2 = New ctlPatientTreatmentImplantData
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.chVothriou = New System.Windows.Forms.CheckBox
        Me.chAfxeniko = New System.Windows.Forms.CheckBox
        Me.picToothFaces = New System.Windows.Forms.PictureBox
        Me.chEpifaneias = New System.Windows.Forms.CheckBox
        Me.cboGefyraEws = New System.Windows.Forms.ComboBox
        Me.cboGefyraApo = New System.Windows.Forms.ComboBox
        Me.txtNotes = New DevExpress.XtraEditors.MemoEdit
        Me.txtXrwma = New DevExpress.XtraEditors.TextEdit
        Me.txtCharge = New DevExpress.XtraEditors.TextEdit
        Me.lblTreatment = New DevExpress.XtraEditors.LabelControl
        Me.dtKataxwrisi = New DevExpress.XtraEditors.DateEdit
        Me.lblToothNumber = New DevExpress.XtraEditors.LabelControl
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItemGefyraEws = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItemGefyraApo = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItemCharge = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItemLblTooth = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItemLayoutControlItemCharge = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutAltTreatmentDescription = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItemConfirmationButton = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItemConfirmationProvider = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.EmptySpaceItemToohFaces = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlGroupToohFaces = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlGroupImplant = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItemCtlPicEdit1 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItemCtlPicEdit1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator
        Me.EmptySpaceItemRigth = New DevExpress.XtraLayout.EmptySpaceItem
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMain.SuspendLayout()
        CType(Me.btnEditConfirmationProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAltTreatDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picToothFaces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXrwma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtKataxwrisi.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtKataxwrisi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemGefyraEws, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemGefyraApo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemLblTooth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItemLayoutControlItemCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutAltTreatmentDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemConfirmationButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemConfirmationProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItemToohFaces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupToohFaces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupImplant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItemCtlPicEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemCtlPicEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItemRigth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlMain
        '
        Me.LayoutControlMain.Controls.Add(Me.btnEditConfirmationProvider)
        Me.LayoutControlMain.Controls.Add(Me.btnTreatmentConfirmation)
        Me.LayoutControlMain.Controls.Add(Me.cboAltTreatDesc)
        Me.LayoutControlMain.Controls.Add(Me.PROVIDER_ID)
        Me.LayoutControlMain.Controls.Add(Me.CtlPicEdit1)
        Me.LayoutControlMain.Controls.Add(Me.CtlPatientTreatmentImplantData2)
        Me.LayoutControlMain.Controls.Add(Me.btnClose)
        Me.LayoutControlMain.Controls.Add(Me.btnDelete)
        Me.LayoutControlMain.Controls.Add(Me.btnSave)
        Me.LayoutControlMain.Controls.Add(Me.chVothriou)
        Me.LayoutControlMain.Controls.Add(Me.chAfxeniko)
        Me.LayoutControlMain.Controls.Add(Me.picToothFaces)
        Me.LayoutControlMain.Controls.Add(Me.chEpifaneias)
        Me.LayoutControlMain.Controls.Add(Me.cboGefyraEws)
        Me.LayoutControlMain.Controls.Add(Me.cboGefyraApo)
        Me.LayoutControlMain.Controls.Add(Me.txtNotes)
        Me.LayoutControlMain.Controls.Add(Me.txtXrwma)
        Me.LayoutControlMain.Controls.Add(Me.txtCharge)
        Me.LayoutControlMain.Controls.Add(Me.lblTreatment)
        Me.LayoutControlMain.Controls.Add(Me.dtKataxwrisi)
        Me.LayoutControlMain.Controls.Add(Me.lblToothNumber)
        resources.ApplyResources(Me.LayoutControlMain, "LayoutControlMain")
        Me.LayoutControlMain.Name = "LayoutControlMain"
        Me.LayoutControlMain.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1126, 187, 399, 725)
        Me.LayoutControlMain.Root = Me.LayoutControlGroup1
        '
        'btnEditConfirmationProvider
        '
        resources.ApplyResources(Me.btnEditConfirmationProvider, "btnEditConfirmationProvider")
        Me.btnEditConfirmationProvider.Name = "btnEditConfirmationProvider"
        Me.btnEditConfirmationProvider.Properties.Appearance.Font = CType(resources.GetObject("btnEditConfirmationProvider.Properties.Appearance.Font"), System.Drawing.Font)
        Me.btnEditConfirmationProvider.Properties.Appearance.ForeColor = CType(resources.GetObject("btnEditConfirmationProvider.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.btnEditConfirmationProvider.Properties.Appearance.Options.UseFont = True
        Me.btnEditConfirmationProvider.Properties.Appearance.Options.UseForeColor = True
        Me.btnEditConfirmationProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines), resources.GetString("btnEditConfirmationProvider.Properties.Buttons1"), CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons2"), Integer), CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons3"), Boolean), CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons4"), Boolean), CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons5"), Boolean), CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons6"), DevExpress.XtraEditors.ImageLocation), CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons7"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, resources.GetString("btnEditConfirmationProvider.Properties.Buttons8"), CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons9"), Object), CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons10"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("btnEditConfirmationProvider.Properties.Buttons11"), Boolean))})
        Me.btnEditConfirmationProvider.Properties.ReadOnly = True
        Me.btnEditConfirmationProvider.StyleController = Me.LayoutControlMain
        '
        'btnTreatmentConfirmation
        '
        resources.ApplyResources(Me.btnTreatmentConfirmation, "btnTreatmentConfirmation")
        Me.btnTreatmentConfirmation.Name = "btnTreatmentConfirmation"
        Me.btnTreatmentConfirmation.StyleController = Me.LayoutControlMain
        '
        'cboAltTreatDesc
        '
        resources.ApplyResources(Me.cboAltTreatDesc, "cboAltTreatDesc")
        Me.cboAltTreatDesc.Name = "cboAltTreatDesc"
        Me.cboAltTreatDesc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboAltTreatDesc.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboAltTreatDesc.StyleController = Me.LayoutControlMain
        '
        'PROVIDER_ID
        '
        resources.ApplyResources(Me.PROVIDER_ID, "PROVIDER_ID")
        Me.PROVIDER_ID.Name = "PROVIDER_ID"
        '
        'CtlPicEdit1
        '
        Me.CtlPicEdit1.AcceptOnlyImages = False
        Me.CtlPicEdit1.isImage = True
        resources.ApplyResources(Me.CtlPicEdit1, "CtlPicEdit1")
        Me.CtlPicEdit1.Name = "CtlPicEdit1"
        Me.CtlPicEdit1.SelectedFile = Nothing
        '
        'CtlPatientTreatmentImplantData2
        '
        resources.ApplyResources(Me.CtlPatientTreatmentImplantData2, "CtlPatientTreatmentImplantData2")
        Me.CtlPatientTreatmentImplantData2.Name = "CtlPatientTreatmentImplantData2"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        '
        'chVothriou
        '
        resources.ApplyResources(Me.chVothriou, "chVothriou")
        Me.chVothriou.Name = "chVothriou"
        '
        'chAfxeniko
        '
        resources.ApplyResources(Me.chAfxeniko, "chAfxeniko")
        Me.chAfxeniko.Name = "chAfxeniko"
        '
        'picToothFaces
        '
        resources.ApplyResources(Me.picToothFaces, "picToothFaces")
        Me.picToothFaces.Name = "picToothFaces"
        Me.picToothFaces.TabStop = False
        '
        'chEpifaneias
        '
        resources.ApplyResources(Me.chEpifaneias, "chEpifaneias")
        Me.chEpifaneias.Name = "chEpifaneias"
        '
        'cboGefyraEws
        '
        Me.cboGefyraEws.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboGefyraEws, "cboGefyraEws")
        Me.cboGefyraEws.Name = "cboGefyraEws"
        '
        'cboGefyraApo
        '
        Me.cboGefyraApo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboGefyraApo, "cboGefyraApo")
        Me.cboGefyraApo.Name = "cboGefyraApo"
        '
        'txtNotes
        '
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.StyleController = Me.LayoutControlMain
        '
        'txtXrwma
        '
        resources.ApplyResources(Me.txtXrwma, "txtXrwma")
        Me.txtXrwma.Name = "txtXrwma"
        Me.txtXrwma.Properties.MaxLength = 30
        Me.txtXrwma.StyleController = Me.LayoutControlMain
        '
        'txtCharge
        '
        resources.ApplyResources(Me.txtCharge, "txtCharge")
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Properties.DisplayFormat.FormatString = "c"
        Me.txtCharge.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtCharge.Properties.EditFormat.FormatString = "c"
        Me.txtCharge.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtCharge.Properties.Mask.EditMask = resources.GetString("txtCharge.Properties.Mask.EditMask")
        Me.txtCharge.Properties.Mask.MaskType = CType(resources.GetObject("txtCharge.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtCharge.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtCharge.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtCharge.Properties.MaxLength = 12
        Me.txtCharge.StyleController = Me.LayoutControlMain
        '
        'lblTreatment
        '
        resources.ApplyResources(Me.lblTreatment, "lblTreatment")
        Me.lblTreatment.Name = "lblTreatment"
        Me.lblTreatment.StyleController = Me.LayoutControlMain
        '
        'dtKataxwrisi
        '
        resources.ApplyResources(Me.dtKataxwrisi, "dtKataxwrisi")
        Me.dtKataxwrisi.Name = "dtKataxwrisi"
        Me.dtKataxwrisi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("dtKataxwrisi.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtKataxwrisi.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtKataxwrisi.StyleController = Me.LayoutControlMain
        '
        'lblToothNumber
        '
        resources.ApplyResources(Me.lblToothNumber, "lblToothNumber")
        Me.lblToothNumber.Name = "lblToothNumber"
        Me.lblToothNumber.StyleController = Me.LayoutControlMain
        '
        'LayoutControlGroup1
        '
        resources.ApplyResources(Me.LayoutControlGroup1, "LayoutControlGroup1")
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.EmptySpaceItem2, Me.EmptySpaceItemToohFaces, Me.LayoutControlGroupToohFaces, Me.EmptySpaceItem6, Me.EmptySpaceItem5, Me.LayoutControlGroupImplant, Me.EmptySpaceItemCtlPicEdit1, Me.LayoutControlItemCtlPicEdit1, Me.LayoutControlItem14, Me.LayoutControlItem15, Me.LayoutControlItem16, Me.SimpleSeparator1, Me.EmptySpaceItemRigth})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(873, 2000)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItemGefyraEws, Me.LayoutControlItemGefyraApo, Me.LayoutControlItem6, Me.LayoutControlItem5, Me.LayoutControlItemCharge, Me.LayoutControlItem3, Me.LayoutControlItem2, Me.LayoutControlItemLblTooth, Me.EmptySpaceItemLayoutControlItemCharge, Me.LayoutControlItem1, Me.LayoutAltTreatmentDescription, Me.LayoutControlItemConfirmationButton, Me.LayoutControlItemConfirmationProvider})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(466, 339)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlItemGefyraEws
        '
        Me.LayoutControlItemGefyraEws.Control = Me.cboGefyraEws
        resources.ApplyResources(Me.LayoutControlItemGefyraEws, "LayoutControlItemGefyraEws")
        Me.LayoutControlItemGefyraEws.Location = New System.Drawing.Point(0, 290)
        Me.LayoutControlItemGefyraEws.Name = "LayoutControlItemGefyraEws"
        Me.LayoutControlItemGefyraEws.Size = New System.Drawing.Size(442, 25)
        Me.LayoutControlItemGefyraEws.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItemGefyraApo
        '
        Me.LayoutControlItemGefyraApo.Control = Me.cboGefyraApo
        resources.ApplyResources(Me.LayoutControlItemGefyraApo, "LayoutControlItemGefyraApo")
        Me.LayoutControlItemGefyraApo.Location = New System.Drawing.Point(0, 265)
        Me.LayoutControlItemGefyraApo.Name = "LayoutControlItemGefyraApo"
        Me.LayoutControlItemGefyraApo.Size = New System.Drawing.Size(442, 25)
        Me.LayoutControlItemGefyraApo.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtNotes
        resources.ApplyResources(Me.LayoutControlItem6, "LayoutControlItem6")
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 184)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(442, 114)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(442, 54)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(442, 81)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtXrwma
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 160)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(442, 24)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItemCharge
        '
        Me.LayoutControlItemCharge.Control = Me.txtCharge
        resources.ApplyResources(Me.LayoutControlItemCharge, "LayoutControlItemCharge")
        Me.LayoutControlItemCharge.Location = New System.Drawing.Point(0, 136)
        Me.LayoutControlItemCharge.MaxSize = New System.Drawing.Size(211, 24)
        Me.LayoutControlItemCharge.MinSize = New System.Drawing.Size(211, 24)
        Me.LayoutControlItemCharge.Name = "LayoutControlItemCharge"
        Me.LayoutControlItemCharge.Size = New System.Drawing.Size(211, 24)
        Me.LayoutControlItemCharge.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItemCharge.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.lblTreatment
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 69)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(442, 17)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.dtKataxwrisi
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 17)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(323, 24)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItemLblTooth
        '
        Me.LayoutControlItemLblTooth.Control = Me.lblToothNumber
        resources.ApplyResources(Me.LayoutControlItemLblTooth, "LayoutControlItemLblTooth")
        Me.LayoutControlItemLblTooth.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItemLblTooth.Name = "LayoutControlItemLblTooth"
        Me.LayoutControlItemLblTooth.Size = New System.Drawing.Size(442, 17)
        Me.LayoutControlItemLblTooth.TextSize = New System.Drawing.Size(84, 13)
        '
        'EmptySpaceItemLayoutControlItemCharge
        '
        Me.EmptySpaceItemLayoutControlItemCharge.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItemLayoutControlItemCharge, "EmptySpaceItemLayoutControlItemCharge")
        Me.EmptySpaceItemLayoutControlItemCharge.Location = New System.Drawing.Point(211, 136)
        Me.EmptySpaceItemLayoutControlItemCharge.Name = "EmptySpaceItemLayoutControlItemCharge"
        Me.EmptySpaceItemLayoutControlItemCharge.Size = New System.Drawing.Size(231, 24)
        Me.EmptySpaceItemLayoutControlItemCharge.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PROVIDER_ID
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 41)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(442, 28)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutAltTreatmentDescription
        '
        Me.LayoutAltTreatmentDescription.Control = Me.cboAltTreatDesc
        resources.ApplyResources(Me.LayoutAltTreatmentDescription, "LayoutAltTreatmentDescription")
        Me.LayoutAltTreatmentDescription.Location = New System.Drawing.Point(323, 17)
        Me.LayoutAltTreatmentDescription.Name = "LayoutAltTreatmentDescription"
        Me.LayoutAltTreatmentDescription.Size = New System.Drawing.Size(119, 24)
        Me.LayoutAltTreatmentDescription.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutAltTreatmentDescription.TextToControlDistance = 0
        Me.LayoutAltTreatmentDescription.TextVisible = False
        Me.LayoutAltTreatmentDescription.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItemConfirmationButton
        '
        Me.LayoutControlItemConfirmationButton.Control = Me.btnTreatmentConfirmation
        resources.ApplyResources(Me.LayoutControlItemConfirmationButton, "LayoutControlItemConfirmationButton")
        Me.LayoutControlItemConfirmationButton.Location = New System.Drawing.Point(0, 86)
        Me.LayoutControlItemConfirmationButton.Name = "LayoutControlItemConfirmationButton"
        Me.LayoutControlItemConfirmationButton.Size = New System.Drawing.Size(442, 26)
        Me.LayoutControlItemConfirmationButton.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItemConfirmationProvider
        '
        Me.LayoutControlItemConfirmationProvider.Control = Me.btnEditConfirmationProvider
        resources.ApplyResources(Me.LayoutControlItemConfirmationProvider, "LayoutControlItemConfirmationProvider")
        Me.LayoutControlItemConfirmationProvider.Location = New System.Drawing.Point(0, 112)
        Me.LayoutControlItemConfirmationProvider.Name = "LayoutControlItemConfirmationProvider"
        Me.LayoutControlItemConfirmationProvider.Size = New System.Drawing.Size(442, 24)
        Me.LayoutControlItemConfirmationProvider.TextSize = New System.Drawing.Size(84, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem2, "EmptySpaceItem2")
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 339)
        Me.EmptySpaceItem2.MinSize = New System.Drawing.Size(104, 10)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(466, 10)
        Me.EmptySpaceItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItemToohFaces
        '
        Me.EmptySpaceItemToohFaces.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItemToohFaces, "EmptySpaceItemToohFaces")
        Me.EmptySpaceItemToohFaces.Location = New System.Drawing.Point(466, 210)
        Me.EmptySpaceItemToohFaces.Name = "EmptySpaceItemToohFaces"
        Me.EmptySpaceItemToohFaces.Size = New System.Drawing.Size(143, 139)
        Me.EmptySpaceItemToohFaces.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroupToohFaces
        '
        resources.ApplyResources(Me.LayoutControlGroupToohFaces, "LayoutControlGroupToohFaces")
        Me.LayoutControlGroupToohFaces.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem12})
        Me.LayoutControlGroupToohFaces.Location = New System.Drawing.Point(466, 0)
        Me.LayoutControlGroupToohFaces.Name = "LayoutControlGroupToohFaces"
        Me.LayoutControlGroupToohFaces.Size = New System.Drawing.Size(143, 210)
        Me.LayoutControlGroupToohFaces.TextVisible = False
        Me.LayoutControlGroupToohFaces.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.picToothFaces
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(119, 114)
        Me.LayoutControlItem9.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chEpifaneias
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 114)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(119, 24)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextToControlDistance = 0
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.chAfxeniko
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 138)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(119, 24)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextToControlDistance = 0
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.chVothriou
        resources.ApplyResources(Me.LayoutControlItem12, "LayoutControlItem12")
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 162)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(119, 24)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextToControlDistance = 0
        Me.LayoutControlItem12.TextVisible = False
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem6, "EmptySpaceItem6")
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(556, 1952)
        Me.EmptySpaceItem6.MinSize = New System.Drawing.Size(104, 24)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(297, 28)
        Me.EmptySpaceItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem5, "EmptySpaceItem5")
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 1952)
        Me.EmptySpaceItem5.MinSize = New System.Drawing.Size(104, 24)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(256, 28)
        Me.EmptySpaceItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroupImplant
        '
        resources.ApplyResources(Me.LayoutControlGroupImplant, "LayoutControlGroupImplant")
        Me.LayoutControlGroupImplant.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18})
        Me.LayoutControlGroupImplant.Location = New System.Drawing.Point(0, 349)
        Me.LayoutControlGroupImplant.Name = "LayoutControlGroupImplant"
        Me.LayoutControlGroupImplant.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroupImplant.Size = New System.Drawing.Size(853, 1601)
        Me.LayoutControlGroupImplant.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.CtlPatientTreatmentImplantData2
        resources.ApplyResources(Me.LayoutControlItem18, "LayoutControlItem18")
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(847, 1575)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextToControlDistance = 0
        Me.LayoutControlItem18.TextVisible = False
        '
        'EmptySpaceItemCtlPicEdit1
        '
        Me.EmptySpaceItemCtlPicEdit1.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItemCtlPicEdit1, "EmptySpaceItemCtlPicEdit1")
        Me.EmptySpaceItemCtlPicEdit1.Location = New System.Drawing.Point(609, 188)
        Me.EmptySpaceItemCtlPicEdit1.Name = "EmptySpaceItemCtlPicEdit1"
        Me.EmptySpaceItemCtlPicEdit1.Size = New System.Drawing.Size(172, 161)
        Me.EmptySpaceItemCtlPicEdit1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItemCtlPicEdit1
        '
        Me.LayoutControlItemCtlPicEdit1.Control = Me.CtlPicEdit1
        resources.ApplyResources(Me.LayoutControlItemCtlPicEdit1, "LayoutControlItemCtlPicEdit1")
        Me.LayoutControlItemCtlPicEdit1.Location = New System.Drawing.Point(609, 0)
        Me.LayoutControlItemCtlPicEdit1.MaxSize = New System.Drawing.Size(172, 188)
        Me.LayoutControlItemCtlPicEdit1.MinSize = New System.Drawing.Size(172, 188)
        Me.LayoutControlItemCtlPicEdit1.Name = "LayoutControlItemCtlPicEdit1"
        Me.LayoutControlItemCtlPicEdit1.Size = New System.Drawing.Size(172, 188)
        Me.LayoutControlItemCtlPicEdit1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItemCtlPicEdit1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItemCtlPicEdit1.TextToControlDistance = 0
        Me.LayoutControlItemCtlPicEdit1.TextVisible = False
        Me.LayoutControlItemCtlPicEdit1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.btnSave
        resources.ApplyResources(Me.LayoutControlItem14, "LayoutControlItem14")
        Me.LayoutControlItem14.Location = New System.Drawing.Point(256, 1952)
        Me.LayoutControlItem14.MaxSize = New System.Drawing.Size(100, 28)
        Me.LayoutControlItem14.MinSize = New System.Drawing.Size(100, 28)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(100, 28)
        Me.LayoutControlItem14.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextToControlDistance = 0
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.btnDelete
        resources.ApplyResources(Me.LayoutControlItem15, "LayoutControlItem15")
        Me.LayoutControlItem15.Location = New System.Drawing.Point(356, 1952)
        Me.LayoutControlItem15.MaxSize = New System.Drawing.Size(100, 28)
        Me.LayoutControlItem15.MinSize = New System.Drawing.Size(100, 28)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(100, 28)
        Me.LayoutControlItem15.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextToControlDistance = 0
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.btnClose
        resources.ApplyResources(Me.LayoutControlItem16, "LayoutControlItem16")
        Me.LayoutControlItem16.Location = New System.Drawing.Point(456, 1952)
        Me.LayoutControlItem16.MaxSize = New System.Drawing.Size(100, 28)
        Me.LayoutControlItem16.MinSize = New System.Drawing.Size(100, 28)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(100, 28)
        Me.LayoutControlItem16.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextToControlDistance = 0
        Me.LayoutControlItem16.TextVisible = False
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        resources.ApplyResources(Me.SimpleSeparator1, "SimpleSeparator1")
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 1950)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(853, 2)
        '
        'EmptySpaceItemRigth
        '
        Me.EmptySpaceItemRigth.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItemRigth, "EmptySpaceItemRigth")
        Me.EmptySpaceItemRigth.Location = New System.Drawing.Point(781, 0)
        Me.EmptySpaceItemRigth.Name = "EmptySpaceItemRigth"
        Me.EmptySpaceItemRigth.Size = New System.Drawing.Size(72, 349)
        Me.EmptySpaceItemRigth.TextSize = New System.Drawing.Size(0, 0)
        '
        'ctlPatientTreatmentDetails
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControlMain)
        Me.Name = "ctlPatientTreatmentDetails"
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMain.ResumeLayout(False)
        CType(Me.btnEditConfirmationProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAltTreatDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picToothFaces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXrwma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtKataxwrisi.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtKataxwrisi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemGefyraEws, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemGefyraApo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemLblTooth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItemLayoutControlItemCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutAltTreatmentDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemConfirmationButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemConfirmationProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItemToohFaces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupToohFaces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupImplant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItemCtlPicEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemCtlPicEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItemRigth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControlMain As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblToothNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItemLblTooth As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dtKataxwrisi As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lblTreatment As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtCharge As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItemCharge As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtXrwma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboGefyraApo As System.Windows.Forms.ComboBox
    Friend WithEvents LayoutControlItemGefyraApo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboGefyraEws As System.Windows.Forms.ComboBox
    Friend WithEvents LayoutControlItemGefyraEws As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItemToohFaces As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents picToothFaces As System.Windows.Forms.PictureBox
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroupToohFaces As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents chEpifaneias As System.Windows.Forms.CheckBox
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chAfxeniko As System.Windows.Forms.CheckBox
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chVothriou As System.Windows.Forms.CheckBox
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroupImplant As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CtlPatientTreatmentImplantData2 As ctlPatientTreatmentImplantData
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItemLayoutControlItemCharge As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents CtlPicEdit1 As ctlPicEdit
    Friend WithEvents EmptySpaceItemCtlPicEdit1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItemCtlPicEdit1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents EmptySpaceItemRigth As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents PROVIDER_ID As ctlDoctorPicker
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboAltTreatDesc As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutAltTreatmentDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnTreatmentConfirmation As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItemConfirmationButton As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnEditConfirmationProvider As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItemConfirmationProvider As DevExpress.XtraLayout.LayoutControlItem
End Class
