Partial Class frmEpiloges
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEpiloges))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPageEpiloges = New DevExpress.XtraTab.XtraTabPage
        Me.chLoadInvoiceList = New DevExpress.XtraEditors.CheckEdit
        Me.chLoadPatients = New DevExpress.XtraEditors.CheckEdit
        Me.chLoadAppointments = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.RadioDiepafi = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.btnSettingsPath = New DevExpress.XtraEditors.SimpleButton
        Me.btnReset = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.RadioStoixeiaAstheni = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TabKartelaAstheni = New DevExpress.XtraTab.XtraTabPage
        Me.chPaymentRecall = New System.Windows.Forms.CheckBox
        Me.NumPaymentRecallDays = New DevExpress.XtraEditors.SpinEdit
        Me.lblPaymentRecall2 = New System.Windows.Forms.Label
        Me.lblPaymentRecall1 = New System.Windows.Forms.Label
        Me.NumRecallDays = New DevExpress.XtraEditors.SpinEdit
        Me.lblRecall2 = New System.Windows.Forms.Label
        Me.ChRecall = New System.Windows.Forms.CheckBox
        Me.lblRecall1 = New System.Windows.Forms.Label
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.chPlanoShowTreatments = New DevExpress.XtraEditors.CheckEdit
        Me.RadioEpilogiFragmou = New DevExpress.XtraEditors.RadioGroup
        Me.chPlanoShowPerio = New DevExpress.XtraEditors.CheckEdit
        Me.TabPlanoTherapeias = New DevExpress.XtraTab.XtraTabPage
        Me.RadioProvoliOdontPraksewn = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.RadioScrollbarsPlanoy = New DevExpress.XtraEditors.RadioGroup
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabInvoices = New DevExpress.XtraTab.XtraTabPage
        Me.CtlInvoiceSettings1 = New MeldeRio.ctlInvoiceSettings
        Me.TabDatabase = New DevExpress.XtraTab.XtraTabPage
        Me.btnRestoreDatabase = New DevExpress.XtraEditors.SimpleButton
        Me.btnBackupDatabase = New DevExpress.XtraEditors.SimpleButton
        Me.btnCheckDBConnection = New DevExpress.XtraEditors.SimpleButton
        Me.chAutoBackup = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtHost = New DevExpress.XtraEditors.TextEdit
        Me.radioRemoteDB = New System.Windows.Forms.RadioButton
        Me.radioLocalDB = New System.Windows.Forms.RadioButton
        Me.txtRemoteDBPath = New DevExpress.XtraEditors.ButtonEdit
        Me.TabGefyrwsi = New DevExpress.XtraTab.XtraTabPage
        Me.txtBridgeTimeout = New DevExpress.XtraEditors.TextEdit
        Me.lblBridgeTimeout = New DevExpress.XtraEditors.LabelControl
        Me.txtBridgeProcessName = New DevExpress.XtraEditors.TextEdit
        Me.lblBridgeProcessName = New DevExpress.XtraEditors.LabelControl
        Me.chBridgeHide = New System.Windows.Forms.CheckBox
        Me.lstBridges = New DevExpress.XtraEditors.ListBoxControl
        Me.txtBridgeParameters = New DevExpress.XtraEditors.TextEdit
        Me.lblBridgeParameters = New DevExpress.XtraEditors.LabelControl
        Me.txtBridgeApplicationPath = New DevExpress.XtraEditors.ButtonEdit
        Me.lblBridgeApplicationPath = New DevExpress.XtraEditors.LabelControl
        Me.txtBridgeButtonTitle = New DevExpress.XtraEditors.TextEdit
        Me.lblBridgeButtonTitle = New DevExpress.XtraEditors.LabelControl
        Me.TabSync = New DevExpress.XtraTab.XtraTabPage
        Me.lblTokenRecieved = New DevExpress.XtraEditors.LabelControl
        Me.btnGetRefreshToken = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.lblGCalTrexousa = New DevExpress.XtraEditors.LabelControl
        Me.spinSyncGoogleCalDaysAfter = New DevExpress.XtraEditors.SpinEdit
        Me.spinSyncGoogleCalDaysBefore = New DevExpress.XtraEditors.SpinEdit
        Me.lblGCalPrin = New DevExpress.XtraEditors.LabelControl
        Me.lblGCalMeta = New DevExpress.XtraEditors.LabelControl
        Me.lblGCalApo = New DevExpress.XtraEditors.LabelControl
        Me.lblGCalNotes1 = New DevExpress.XtraEditors.LabelControl
        Me.PicGoogle = New DevExpress.XtraEditors.PictureEdit
        Me.cboGoogleCalendar = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblHmerologio = New DevExpress.XtraEditors.LabelControl
        Me.chSyncGoogleCalendar = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtGoogleRefreshToken = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.btnTerminate = New DevExpress.XtraEditors.SimpleButton
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageEpiloges.SuspendLayout()
        CType(Me.chLoadInvoiceList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLoadPatients.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLoadAppointments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioDiepafi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioStoixeiaAstheni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKartelaAstheni.SuspendLayout()
        CType(Me.NumPaymentRecallDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumRecallDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chPlanoShowTreatments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioEpilogiFragmou.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chPlanoShowPerio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPlanoTherapeias.SuspendLayout()
        CType(Me.RadioProvoliOdontPraksewn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioScrollbarsPlanoy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInvoices.SuspendLayout()
        Me.TabDatabase.SuspendLayout()
        CType(Me.chAutoBackup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemoteDBPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGefyrwsi.SuspendLayout()
        CType(Me.txtBridgeTimeout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBridgeProcessName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstBridges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBridgeParameters.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBridgeApplicationPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBridgeButtonTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSync.SuspendLayout()
        CType(Me.spinSyncGoogleCalDaysAfter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinSyncGoogleCalDaysBefore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGoogle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGoogleCalendar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSyncGoogleCalendar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGoogleRefreshToken.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        resources.ApplyResources(Me.XtraTabControl1, "XtraTabControl1")
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageEpiloges
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageEpiloges, Me.TabKartelaAstheni, Me.TabPlanoTherapeias, Me.TabInvoices, Me.TabDatabase, Me.TabGefyrwsi, Me.TabSync})
        '
        'XtraTabPageEpiloges
        '
        resources.ApplyResources(Me.XtraTabPageEpiloges, "XtraTabPageEpiloges")
        Me.XtraTabPageEpiloges.Controls.Add(Me.chLoadInvoiceList)
        Me.XtraTabPageEpiloges.Controls.Add(Me.chLoadPatients)
        Me.XtraTabPageEpiloges.Controls.Add(Me.chLoadAppointments)
        Me.XtraTabPageEpiloges.Controls.Add(Me.LabelControl5)
        Me.XtraTabPageEpiloges.Controls.Add(Me.RadioDiepafi)
        Me.XtraTabPageEpiloges.Controls.Add(Me.LabelControl4)
        Me.XtraTabPageEpiloges.Controls.Add(Me.btnSettingsPath)
        Me.XtraTabPageEpiloges.Controls.Add(Me.btnReset)
        Me.XtraTabPageEpiloges.Controls.Add(Me.LabelControl3)
        Me.XtraTabPageEpiloges.Controls.Add(Me.cboLanguage)
        Me.XtraTabPageEpiloges.Controls.Add(Me.LabelControl2)
        Me.XtraTabPageEpiloges.Controls.Add(Me.RadioStoixeiaAstheni)
        Me.XtraTabPageEpiloges.Controls.Add(Me.LabelControl1)
        Me.XtraTabPageEpiloges.Name = "XtraTabPageEpiloges"
        '
        'chLoadInvoiceList
        '
        resources.ApplyResources(Me.chLoadInvoiceList, "chLoadInvoiceList")
        Me.chLoadInvoiceList.Name = "chLoadInvoiceList"
        Me.chLoadInvoiceList.Properties.AccessibleDescription = resources.GetString("chLoadInvoiceList.Properties.AccessibleDescription")
        Me.chLoadInvoiceList.Properties.AccessibleName = resources.GetString("chLoadInvoiceList.Properties.AccessibleName")
        Me.chLoadInvoiceList.Properties.AutoHeight = CType(resources.GetObject("chLoadInvoiceList.Properties.AutoHeight"), Boolean)
        Me.chLoadInvoiceList.Properties.Caption = resources.GetString("chLoadInvoiceList.Properties.Caption")
        Me.chLoadInvoiceList.Properties.DisplayValueChecked = resources.GetString("chLoadInvoiceList.Properties.DisplayValueChecked")
        Me.chLoadInvoiceList.Properties.DisplayValueGrayed = resources.GetString("chLoadInvoiceList.Properties.DisplayValueGrayed")
        Me.chLoadInvoiceList.Properties.DisplayValueUnchecked = resources.GetString("chLoadInvoiceList.Properties.DisplayValueUnchecked")
        '
        'chLoadPatients
        '
        resources.ApplyResources(Me.chLoadPatients, "chLoadPatients")
        Me.chLoadPatients.Name = "chLoadPatients"
        Me.chLoadPatients.Properties.AccessibleDescription = resources.GetString("chLoadPatients.Properties.AccessibleDescription")
        Me.chLoadPatients.Properties.AccessibleName = resources.GetString("chLoadPatients.Properties.AccessibleName")
        Me.chLoadPatients.Properties.AutoHeight = CType(resources.GetObject("chLoadPatients.Properties.AutoHeight"), Boolean)
        Me.chLoadPatients.Properties.Caption = resources.GetString("chLoadPatients.Properties.Caption")
        Me.chLoadPatients.Properties.DisplayValueChecked = resources.GetString("chLoadPatients.Properties.DisplayValueChecked")
        Me.chLoadPatients.Properties.DisplayValueGrayed = resources.GetString("chLoadPatients.Properties.DisplayValueGrayed")
        Me.chLoadPatients.Properties.DisplayValueUnchecked = resources.GetString("chLoadPatients.Properties.DisplayValueUnchecked")
        '
        'chLoadAppointments
        '
        resources.ApplyResources(Me.chLoadAppointments, "chLoadAppointments")
        Me.chLoadAppointments.Name = "chLoadAppointments"
        Me.chLoadAppointments.Properties.AccessibleDescription = resources.GetString("chLoadAppointments.Properties.AccessibleDescription")
        Me.chLoadAppointments.Properties.AccessibleName = resources.GetString("chLoadAppointments.Properties.AccessibleName")
        Me.chLoadAppointments.Properties.AutoHeight = CType(resources.GetObject("chLoadAppointments.Properties.AutoHeight"), Boolean)
        Me.chLoadAppointments.Properties.Caption = resources.GetString("chLoadAppointments.Properties.Caption")
        Me.chLoadAppointments.Properties.DisplayValueChecked = resources.GetString("chLoadAppointments.Properties.DisplayValueChecked")
        Me.chLoadAppointments.Properties.DisplayValueGrayed = resources.GetString("chLoadAppointments.Properties.DisplayValueGrayed")
        Me.chLoadAppointments.Properties.DisplayValueUnchecked = resources.GetString("chLoadAppointments.Properties.DisplayValueUnchecked")
        '
        'LabelControl5
        '
        resources.ApplyResources(Me.LabelControl5, "LabelControl5")
        Me.LabelControl5.Name = "LabelControl5"
        '
        'RadioDiepafi
        '
        resources.ApplyResources(Me.RadioDiepafi, "RadioDiepafi")
        Me.RadioDiepafi.Name = "RadioDiepafi"
        Me.RadioDiepafi.Properties.AccessibleDescription = resources.GetString("RadioDiepafi.Properties.AccessibleDescription")
        Me.RadioDiepafi.Properties.AccessibleName = resources.GetString("RadioDiepafi.Properties.AccessibleName")
        Me.RadioDiepafi.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioDiepafi.Properties.Items"), resources.GetString("RadioDiepafi.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioDiepafi.Properties.Items2"), resources.GetString("RadioDiepafi.Properties.Items3"))})
        Me.RadioDiepafi.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RadioDiepafi.Properties.LookAndFeel.UseWindowsXPTheme = True
        '
        'LabelControl4
        '
        resources.ApplyResources(Me.LabelControl4, "LabelControl4")
        Me.LabelControl4.Name = "LabelControl4"
        '
        'btnSettingsPath
        '
        resources.ApplyResources(Me.btnSettingsPath, "btnSettingsPath")
        Me.btnSettingsPath.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSettingsPath.LookAndFeel.UseWindowsXPTheme = True
        Me.btnSettingsPath.Name = "btnSettingsPath"
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnReset.LookAndFeel.UseWindowsXPTheme = True
        Me.btnReset.Name = "btnReset"
        '
        'LabelControl3
        '
        resources.ApplyResources(Me.LabelControl3, "LabelControl3")
        Me.LabelControl3.Name = "LabelControl3"
        '
        'cboLanguage
        '
        resources.ApplyResources(Me.cboLanguage, "cboLanguage")
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Name = "cboLanguage"
        '
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Name = "LabelControl2"
        '
        'RadioStoixeiaAstheni
        '
        resources.ApplyResources(Me.RadioStoixeiaAstheni, "RadioStoixeiaAstheni")
        Me.RadioStoixeiaAstheni.Name = "RadioStoixeiaAstheni"
        Me.RadioStoixeiaAstheni.Properties.AccessibleDescription = resources.GetString("RadioStoixeiaAstheni.Properties.AccessibleDescription")
        Me.RadioStoixeiaAstheni.Properties.AccessibleName = resources.GetString("RadioStoixeiaAstheni.Properties.AccessibleName")
        Me.RadioStoixeiaAstheni.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioStoixeiaAstheni.Properties.Items"), resources.GetString("RadioStoixeiaAstheni.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioStoixeiaAstheni.Properties.Items2"), resources.GetString("RadioStoixeiaAstheni.Properties.Items3"))})
        Me.RadioStoixeiaAstheni.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RadioStoixeiaAstheni.Properties.LookAndFeel.UseWindowsXPTheme = True
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'TabKartelaAstheni
        '
        resources.ApplyResources(Me.TabKartelaAstheni, "TabKartelaAstheni")
        Me.TabKartelaAstheni.Controls.Add(Me.chPaymentRecall)
        Me.TabKartelaAstheni.Controls.Add(Me.NumPaymentRecallDays)
        Me.TabKartelaAstheni.Controls.Add(Me.lblPaymentRecall2)
        Me.TabKartelaAstheni.Controls.Add(Me.lblPaymentRecall1)
        Me.TabKartelaAstheni.Controls.Add(Me.NumRecallDays)
        Me.TabKartelaAstheni.Controls.Add(Me.lblRecall2)
        Me.TabKartelaAstheni.Controls.Add(Me.ChRecall)
        Me.TabKartelaAstheni.Controls.Add(Me.lblRecall1)
        Me.TabKartelaAstheni.Controls.Add(Me.LabelControl6)
        Me.TabKartelaAstheni.Controls.Add(Me.chPlanoShowTreatments)
        Me.TabKartelaAstheni.Controls.Add(Me.RadioEpilogiFragmou)
        Me.TabKartelaAstheni.Controls.Add(Me.chPlanoShowPerio)
        Me.TabKartelaAstheni.Name = "TabKartelaAstheni"
        '
        'chPaymentRecall
        '
        resources.ApplyResources(Me.chPaymentRecall, "chPaymentRecall")
        Me.chPaymentRecall.Name = "chPaymentRecall"
        '
        'NumPaymentRecallDays
        '
        resources.ApplyResources(Me.NumPaymentRecallDays, "NumPaymentRecallDays")
        Me.NumPaymentRecallDays.Name = "NumPaymentRecallDays"
        Me.NumPaymentRecallDays.Properties.AccessibleDescription = resources.GetString("NumPaymentRecallDays.Properties.AccessibleDescription")
        Me.NumPaymentRecallDays.Properties.AccessibleName = resources.GetString("NumPaymentRecallDays.Properties.AccessibleName")
        Me.NumPaymentRecallDays.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.NumPaymentRecallDays.Properties.AutoHeight = CType(resources.GetObject("NumPaymentRecallDays.Properties.AutoHeight"), Boolean)
        Me.NumPaymentRecallDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumPaymentRecallDays.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NumPaymentRecallDays.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.NumPaymentRecallDays.Properties.Mask.AutoComplete = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.NumPaymentRecallDays.Properties.Mask.BeepOnError = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.BeepOnError"), Boolean)
        Me.NumPaymentRecallDays.Properties.Mask.EditMask = resources.GetString("NumPaymentRecallDays.Properties.Mask.EditMask")
        Me.NumPaymentRecallDays.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NumPaymentRecallDays.Properties.Mask.MaskType = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumPaymentRecallDays.Properties.Mask.PlaceHolder = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.PlaceHolder"), Char)
        Me.NumPaymentRecallDays.Properties.Mask.SaveLiteral = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.SaveLiteral"), Boolean)
        Me.NumPaymentRecallDays.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.NumPaymentRecallDays.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.NumPaymentRecallDays.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumPaymentRecallDays.Properties.NullText = resources.GetString("NumPaymentRecallDays.Properties.NullText")
        Me.NumPaymentRecallDays.Properties.NullValuePrompt = resources.GetString("NumPaymentRecallDays.Properties.NullValuePrompt")
        Me.NumPaymentRecallDays.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("NumPaymentRecallDays.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'lblPaymentRecall2
        '
        resources.ApplyResources(Me.lblPaymentRecall2, "lblPaymentRecall2")
        Me.lblPaymentRecall2.Name = "lblPaymentRecall2"
        '
        'lblPaymentRecall1
        '
        resources.ApplyResources(Me.lblPaymentRecall1, "lblPaymentRecall1")
        Me.lblPaymentRecall1.Name = "lblPaymentRecall1"
        '
        'NumRecallDays
        '
        resources.ApplyResources(Me.NumRecallDays, "NumRecallDays")
        Me.NumRecallDays.Name = "NumRecallDays"
        Me.NumRecallDays.Properties.AccessibleDescription = resources.GetString("NumRecallDays.Properties.AccessibleDescription")
        Me.NumRecallDays.Properties.AccessibleName = resources.GetString("NumRecallDays.Properties.AccessibleName")
        Me.NumRecallDays.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.NumRecallDays.Properties.AutoHeight = CType(resources.GetObject("NumRecallDays.Properties.AutoHeight"), Boolean)
        Me.NumRecallDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumRecallDays.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NumRecallDays.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.NumRecallDays.Properties.Mask.AutoComplete = CType(resources.GetObject("NumRecallDays.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.NumRecallDays.Properties.Mask.BeepOnError = CType(resources.GetObject("NumRecallDays.Properties.Mask.BeepOnError"), Boolean)
        Me.NumRecallDays.Properties.Mask.EditMask = resources.GetString("NumRecallDays.Properties.Mask.EditMask")
        Me.NumRecallDays.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NumRecallDays.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NumRecallDays.Properties.Mask.MaskType = CType(resources.GetObject("NumRecallDays.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumRecallDays.Properties.Mask.PlaceHolder = CType(resources.GetObject("NumRecallDays.Properties.Mask.PlaceHolder"), Char)
        Me.NumRecallDays.Properties.Mask.SaveLiteral = CType(resources.GetObject("NumRecallDays.Properties.Mask.SaveLiteral"), Boolean)
        Me.NumRecallDays.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NumRecallDays.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.NumRecallDays.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("NumRecallDays.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.NumRecallDays.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumRecallDays.Properties.NullText = resources.GetString("NumRecallDays.Properties.NullText")
        Me.NumRecallDays.Properties.NullValuePrompt = resources.GetString("NumRecallDays.Properties.NullValuePrompt")
        Me.NumRecallDays.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("NumRecallDays.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'lblRecall2
        '
        resources.ApplyResources(Me.lblRecall2, "lblRecall2")
        Me.lblRecall2.Name = "lblRecall2"
        '
        'ChRecall
        '
        resources.ApplyResources(Me.ChRecall, "ChRecall")
        Me.ChRecall.Name = "ChRecall"
        '
        'lblRecall1
        '
        resources.ApplyResources(Me.lblRecall1, "lblRecall1")
        Me.lblRecall1.Name = "lblRecall1"
        '
        'LabelControl6
        '
        resources.ApplyResources(Me.LabelControl6, "LabelControl6")
        Me.LabelControl6.Name = "LabelControl6"
        '
        'chPlanoShowTreatments
        '
        resources.ApplyResources(Me.chPlanoShowTreatments, "chPlanoShowTreatments")
        Me.chPlanoShowTreatments.Name = "chPlanoShowTreatments"
        Me.chPlanoShowTreatments.Properties.AccessibleDescription = resources.GetString("chPlanoShowTreatments.Properties.AccessibleDescription")
        Me.chPlanoShowTreatments.Properties.AccessibleName = resources.GetString("chPlanoShowTreatments.Properties.AccessibleName")
        Me.chPlanoShowTreatments.Properties.AutoHeight = CType(resources.GetObject("chPlanoShowTreatments.Properties.AutoHeight"), Boolean)
        Me.chPlanoShowTreatments.Properties.Caption = resources.GetString("chPlanoShowTreatments.Properties.Caption")
        Me.chPlanoShowTreatments.Properties.DisplayValueChecked = resources.GetString("chPlanoShowTreatments.Properties.DisplayValueChecked")
        Me.chPlanoShowTreatments.Properties.DisplayValueGrayed = resources.GetString("chPlanoShowTreatments.Properties.DisplayValueGrayed")
        Me.chPlanoShowTreatments.Properties.DisplayValueUnchecked = resources.GetString("chPlanoShowTreatments.Properties.DisplayValueUnchecked")
        '
        'RadioEpilogiFragmou
        '
        resources.ApplyResources(Me.RadioEpilogiFragmou, "RadioEpilogiFragmou")
        Me.RadioEpilogiFragmou.Name = "RadioEpilogiFragmou"
        Me.RadioEpilogiFragmou.Properties.AccessibleDescription = resources.GetString("RadioEpilogiFragmou.Properties.AccessibleDescription")
        Me.RadioEpilogiFragmou.Properties.AccessibleName = resources.GetString("RadioEpilogiFragmou.Properties.AccessibleName")
        Me.RadioEpilogiFragmou.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioEpilogiFragmou.Properties.Items"), resources.GetString("RadioEpilogiFragmou.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioEpilogiFragmou.Properties.Items2"), resources.GetString("RadioEpilogiFragmou.Properties.Items3"))})
        '
        'chPlanoShowPerio
        '
        resources.ApplyResources(Me.chPlanoShowPerio, "chPlanoShowPerio")
        Me.chPlanoShowPerio.Name = "chPlanoShowPerio"
        Me.chPlanoShowPerio.Properties.AccessibleDescription = resources.GetString("chPlanoShowPerio.Properties.AccessibleDescription")
        Me.chPlanoShowPerio.Properties.AccessibleName = resources.GetString("chPlanoShowPerio.Properties.AccessibleName")
        Me.chPlanoShowPerio.Properties.AutoHeight = CType(resources.GetObject("chPlanoShowPerio.Properties.AutoHeight"), Boolean)
        Me.chPlanoShowPerio.Properties.Caption = resources.GetString("chPlanoShowPerio.Properties.Caption")
        Me.chPlanoShowPerio.Properties.DisplayValueChecked = resources.GetString("chPlanoShowPerio.Properties.DisplayValueChecked")
        Me.chPlanoShowPerio.Properties.DisplayValueGrayed = resources.GetString("chPlanoShowPerio.Properties.DisplayValueGrayed")
        Me.chPlanoShowPerio.Properties.DisplayValueUnchecked = resources.GetString("chPlanoShowPerio.Properties.DisplayValueUnchecked")
        '
        'TabPlanoTherapeias
        '
        resources.ApplyResources(Me.TabPlanoTherapeias, "TabPlanoTherapeias")
        Me.TabPlanoTherapeias.Controls.Add(Me.RadioProvoliOdontPraksewn)
        Me.TabPlanoTherapeias.Controls.Add(Me.LabelControl9)
        Me.TabPlanoTherapeias.Controls.Add(Me.RadioScrollbarsPlanoy)
        Me.TabPlanoTherapeias.Controls.Add(Me.Label1)
        Me.TabPlanoTherapeias.Name = "TabPlanoTherapeias"
        '
        'RadioProvoliOdontPraksewn
        '
        resources.ApplyResources(Me.RadioProvoliOdontPraksewn, "RadioProvoliOdontPraksewn")
        Me.RadioProvoliOdontPraksewn.Name = "RadioProvoliOdontPraksewn"
        Me.RadioProvoliOdontPraksewn.Properties.AccessibleDescription = resources.GetString("RadioProvoliOdontPraksewn.Properties.AccessibleDescription")
        Me.RadioProvoliOdontPraksewn.Properties.AccessibleName = resources.GetString("RadioProvoliOdontPraksewn.Properties.AccessibleName")
        Me.RadioProvoliOdontPraksewn.Properties.Columns = 2
        Me.RadioProvoliOdontPraksewn.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioProvoliOdontPraksewn.Properties.Items"), resources.GetString("RadioProvoliOdontPraksewn.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioProvoliOdontPraksewn.Properties.Items2"), resources.GetString("RadioProvoliOdontPraksewn.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioProvoliOdontPraksewn.Properties.Items4"), resources.GetString("RadioProvoliOdontPraksewn.Properties.Items5"))})
        '
        'LabelControl9
        '
        resources.ApplyResources(Me.LabelControl9, "LabelControl9")
        Me.LabelControl9.Name = "LabelControl9"
        '
        'RadioScrollbarsPlanoy
        '
        resources.ApplyResources(Me.RadioScrollbarsPlanoy, "RadioScrollbarsPlanoy")
        Me.RadioScrollbarsPlanoy.Name = "RadioScrollbarsPlanoy"
        Me.RadioScrollbarsPlanoy.Properties.AccessibleDescription = resources.GetString("RadioScrollbarsPlanoy.Properties.AccessibleDescription")
        Me.RadioScrollbarsPlanoy.Properties.AccessibleName = resources.GetString("RadioScrollbarsPlanoy.Properties.AccessibleName")
        Me.RadioScrollbarsPlanoy.Properties.Columns = 2
        Me.RadioScrollbarsPlanoy.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioScrollbarsPlanoy.Properties.Items"), resources.GetString("RadioScrollbarsPlanoy.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioScrollbarsPlanoy.Properties.Items2"), resources.GetString("RadioScrollbarsPlanoy.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetString("RadioScrollbarsPlanoy.Properties.Items4"), resources.GetString("RadioScrollbarsPlanoy.Properties.Items5"))})
        Me.RadioScrollbarsPlanoy.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RadioScrollbarsPlanoy.Properties.LookAndFeel.UseWindowsXPTheme = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TabInvoices
        '
        resources.ApplyResources(Me.TabInvoices, "TabInvoices")
        Me.TabInvoices.Controls.Add(Me.CtlInvoiceSettings1)
        Me.TabInvoices.Name = "TabInvoices"
        '
        'CtlInvoiceSettings1
        '
        resources.ApplyResources(Me.CtlInvoiceSettings1, "CtlInvoiceSettings1")
        Me.CtlInvoiceSettings1.IsDirty = True
        Me.CtlInvoiceSettings1.Name = "CtlInvoiceSettings1"
        Me.CtlInvoiceSettings1.SeriesLoadedFlag = False
        '
        'TabDatabase
        '
        resources.ApplyResources(Me.TabDatabase, "TabDatabase")
        Me.TabDatabase.Controls.Add(Me.btnRestoreDatabase)
        Me.TabDatabase.Controls.Add(Me.btnBackupDatabase)
        Me.TabDatabase.Controls.Add(Me.btnCheckDBConnection)
        Me.TabDatabase.Controls.Add(Me.chAutoBackup)
        Me.TabDatabase.Controls.Add(Me.LabelControl8)
        Me.TabDatabase.Controls.Add(Me.LabelControl7)
        Me.TabDatabase.Controls.Add(Me.txtHost)
        Me.TabDatabase.Controls.Add(Me.radioRemoteDB)
        Me.TabDatabase.Controls.Add(Me.radioLocalDB)
        Me.TabDatabase.Controls.Add(Me.txtRemoteDBPath)
        Me.TabDatabase.Name = "TabDatabase"
        '
        'btnRestoreDatabase
        '
        resources.ApplyResources(Me.btnRestoreDatabase, "btnRestoreDatabase")
        Me.btnRestoreDatabase.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnRestoreDatabase.LookAndFeel.UseWindowsXPTheme = True
        Me.btnRestoreDatabase.Name = "btnRestoreDatabase"
        '
        'btnBackupDatabase
        '
        resources.ApplyResources(Me.btnBackupDatabase, "btnBackupDatabase")
        Me.btnBackupDatabase.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnBackupDatabase.LookAndFeel.UseWindowsXPTheme = True
        Me.btnBackupDatabase.Name = "btnBackupDatabase"
        '
        'btnCheckDBConnection
        '
        resources.ApplyResources(Me.btnCheckDBConnection, "btnCheckDBConnection")
        Me.btnCheckDBConnection.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnCheckDBConnection.LookAndFeel.UseWindowsXPTheme = True
        Me.btnCheckDBConnection.Name = "btnCheckDBConnection"
        '
        'chAutoBackup
        '
        resources.ApplyResources(Me.chAutoBackup, "chAutoBackup")
        Me.chAutoBackup.Name = "chAutoBackup"
        Me.chAutoBackup.Properties.AccessibleDescription = resources.GetString("chAutoBackup.Properties.AccessibleDescription")
        Me.chAutoBackup.Properties.AccessibleName = resources.GetString("chAutoBackup.Properties.AccessibleName")
        Me.chAutoBackup.Properties.AutoHeight = CType(resources.GetObject("chAutoBackup.Properties.AutoHeight"), Boolean)
        Me.chAutoBackup.Properties.AutoWidth = True
        Me.chAutoBackup.Properties.Caption = resources.GetString("chAutoBackup.Properties.Caption")
        Me.chAutoBackup.Properties.DisplayValueChecked = resources.GetString("chAutoBackup.Properties.DisplayValueChecked")
        Me.chAutoBackup.Properties.DisplayValueGrayed = resources.GetString("chAutoBackup.Properties.DisplayValueGrayed")
        Me.chAutoBackup.Properties.DisplayValueUnchecked = resources.GetString("chAutoBackup.Properties.DisplayValueUnchecked")
        '
        'LabelControl8
        '
        resources.ApplyResources(Me.LabelControl8, "LabelControl8")
        Me.LabelControl8.Name = "LabelControl8"
        '
        'LabelControl7
        '
        resources.ApplyResources(Me.LabelControl7, "LabelControl7")
        Me.LabelControl7.Name = "LabelControl7"
        '
        'txtHost
        '
        resources.ApplyResources(Me.txtHost, "txtHost")
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Properties.AccessibleDescription = resources.GetString("txtHost.Properties.AccessibleDescription")
        Me.txtHost.Properties.AccessibleName = resources.GetString("txtHost.Properties.AccessibleName")
        Me.txtHost.Properties.AutoHeight = CType(resources.GetObject("txtHost.Properties.AutoHeight"), Boolean)
        Me.txtHost.Properties.Mask.AutoComplete = CType(resources.GetObject("txtHost.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtHost.Properties.Mask.BeepOnError = CType(resources.GetObject("txtHost.Properties.Mask.BeepOnError"), Boolean)
        Me.txtHost.Properties.Mask.EditMask = resources.GetString("txtHost.Properties.Mask.EditMask")
        Me.txtHost.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtHost.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtHost.Properties.Mask.MaskType = CType(resources.GetObject("txtHost.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtHost.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtHost.Properties.Mask.PlaceHolder"), Char)
        Me.txtHost.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtHost.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtHost.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtHost.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtHost.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtHost.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtHost.Properties.NullValuePrompt = resources.GetString("txtHost.Properties.NullValuePrompt")
        Me.txtHost.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtHost.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'radioRemoteDB
        '
        resources.ApplyResources(Me.radioRemoteDB, "radioRemoteDB")
        Me.radioRemoteDB.Name = "radioRemoteDB"
        Me.radioRemoteDB.TabStop = True
        Me.radioRemoteDB.UseVisualStyleBackColor = True
        '
        'radioLocalDB
        '
        resources.ApplyResources(Me.radioLocalDB, "radioLocalDB")
        Me.radioLocalDB.Name = "radioLocalDB"
        Me.radioLocalDB.TabStop = True
        Me.radioLocalDB.UseVisualStyleBackColor = True
        '
        'txtRemoteDBPath
        '
        resources.ApplyResources(Me.txtRemoteDBPath, "txtRemoteDBPath")
        Me.txtRemoteDBPath.Name = "txtRemoteDBPath"
        Me.txtRemoteDBPath.Properties.AccessibleDescription = resources.GetString("txtRemoteDBPath.Properties.AccessibleDescription")
        Me.txtRemoteDBPath.Properties.AccessibleName = resources.GetString("txtRemoteDBPath.Properties.AccessibleName")
        Me.txtRemoteDBPath.Properties.AutoHeight = CType(resources.GetObject("txtRemoteDBPath.Properties.AutoHeight"), Boolean)
        Me.txtRemoteDBPath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtRemoteDBPath.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtRemoteDBPath.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.txtRemoteDBPath.Properties.Mask.AutoComplete = CType(resources.GetObject("txtRemoteDBPath.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtRemoteDBPath.Properties.Mask.BeepOnError = CType(resources.GetObject("txtRemoteDBPath.Properties.Mask.BeepOnError"), Boolean)
        Me.txtRemoteDBPath.Properties.Mask.EditMask = resources.GetString("txtRemoteDBPath.Properties.Mask.EditMask")
        Me.txtRemoteDBPath.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtRemoteDBPath.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtRemoteDBPath.Properties.Mask.MaskType = CType(resources.GetObject("txtRemoteDBPath.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtRemoteDBPath.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtRemoteDBPath.Properties.Mask.PlaceHolder"), Char)
        Me.txtRemoteDBPath.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtRemoteDBPath.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtRemoteDBPath.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtRemoteDBPath.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtRemoteDBPath.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtRemoteDBPath.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtRemoteDBPath.Properties.NullValuePrompt = resources.GetString("txtRemoteDBPath.Properties.NullValuePrompt")
        Me.txtRemoteDBPath.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtRemoteDBPath.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'TabGefyrwsi
        '
        resources.ApplyResources(Me.TabGefyrwsi, "TabGefyrwsi")
        Me.TabGefyrwsi.Controls.Add(Me.txtBridgeTimeout)
        Me.TabGefyrwsi.Controls.Add(Me.lblBridgeTimeout)
        Me.TabGefyrwsi.Controls.Add(Me.txtBridgeProcessName)
        Me.TabGefyrwsi.Controls.Add(Me.lblBridgeProcessName)
        Me.TabGefyrwsi.Controls.Add(Me.chBridgeHide)
        Me.TabGefyrwsi.Controls.Add(Me.lstBridges)
        Me.TabGefyrwsi.Controls.Add(Me.txtBridgeParameters)
        Me.TabGefyrwsi.Controls.Add(Me.lblBridgeParameters)
        Me.TabGefyrwsi.Controls.Add(Me.txtBridgeApplicationPath)
        Me.TabGefyrwsi.Controls.Add(Me.lblBridgeApplicationPath)
        Me.TabGefyrwsi.Controls.Add(Me.txtBridgeButtonTitle)
        Me.TabGefyrwsi.Controls.Add(Me.lblBridgeButtonTitle)
        Me.TabGefyrwsi.Name = "TabGefyrwsi"
        '
        'txtBridgeTimeout
        '
        resources.ApplyResources(Me.txtBridgeTimeout, "txtBridgeTimeout")
        Me.txtBridgeTimeout.Name = "txtBridgeTimeout"
        Me.txtBridgeTimeout.Properties.AccessibleDescription = resources.GetString("txtBridgeTimeout.Properties.AccessibleDescription")
        Me.txtBridgeTimeout.Properties.AccessibleName = resources.GetString("txtBridgeTimeout.Properties.AccessibleName")
        Me.txtBridgeTimeout.Properties.AutoHeight = CType(resources.GetObject("txtBridgeTimeout.Properties.AutoHeight"), Boolean)
        Me.txtBridgeTimeout.Properties.DisplayFormat.FormatString = "f0"
        Me.txtBridgeTimeout.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtBridgeTimeout.Properties.EditFormat.FormatString = "f0"
        Me.txtBridgeTimeout.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtBridgeTimeout.Properties.Mask.AutoComplete = CType(resources.GetObject("txtBridgeTimeout.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtBridgeTimeout.Properties.Mask.BeepOnError = CType(resources.GetObject("txtBridgeTimeout.Properties.Mask.BeepOnError"), Boolean)
        Me.txtBridgeTimeout.Properties.Mask.EditMask = resources.GetString("txtBridgeTimeout.Properties.Mask.EditMask")
        Me.txtBridgeTimeout.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtBridgeTimeout.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtBridgeTimeout.Properties.Mask.MaskType = CType(resources.GetObject("txtBridgeTimeout.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtBridgeTimeout.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtBridgeTimeout.Properties.Mask.PlaceHolder"), Char)
        Me.txtBridgeTimeout.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtBridgeTimeout.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtBridgeTimeout.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtBridgeTimeout.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtBridgeTimeout.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtBridgeTimeout.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtBridgeTimeout.Properties.NullValuePrompt = resources.GetString("txtBridgeTimeout.Properties.NullValuePrompt")
        Me.txtBridgeTimeout.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtBridgeTimeout.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'lblBridgeTimeout
        '
        resources.ApplyResources(Me.lblBridgeTimeout, "lblBridgeTimeout")
        Me.lblBridgeTimeout.Name = "lblBridgeTimeout"
        '
        'txtBridgeProcessName
        '
        resources.ApplyResources(Me.txtBridgeProcessName, "txtBridgeProcessName")
        Me.txtBridgeProcessName.Name = "txtBridgeProcessName"
        Me.txtBridgeProcessName.Properties.AccessibleDescription = resources.GetString("txtBridgeProcessName.Properties.AccessibleDescription")
        Me.txtBridgeProcessName.Properties.AccessibleName = resources.GetString("txtBridgeProcessName.Properties.AccessibleName")
        Me.txtBridgeProcessName.Properties.AutoHeight = CType(resources.GetObject("txtBridgeProcessName.Properties.AutoHeight"), Boolean)
        Me.txtBridgeProcessName.Properties.Mask.AutoComplete = CType(resources.GetObject("txtBridgeProcessName.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtBridgeProcessName.Properties.Mask.BeepOnError = CType(resources.GetObject("txtBridgeProcessName.Properties.Mask.BeepOnError"), Boolean)
        Me.txtBridgeProcessName.Properties.Mask.EditMask = resources.GetString("txtBridgeProcessName.Properties.Mask.EditMask")
        Me.txtBridgeProcessName.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtBridgeProcessName.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtBridgeProcessName.Properties.Mask.MaskType = CType(resources.GetObject("txtBridgeProcessName.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtBridgeProcessName.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtBridgeProcessName.Properties.Mask.PlaceHolder"), Char)
        Me.txtBridgeProcessName.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtBridgeProcessName.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtBridgeProcessName.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtBridgeProcessName.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtBridgeProcessName.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtBridgeProcessName.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtBridgeProcessName.Properties.NullValuePrompt = resources.GetString("txtBridgeProcessName.Properties.NullValuePrompt")
        Me.txtBridgeProcessName.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtBridgeProcessName.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'lblBridgeProcessName
        '
        resources.ApplyResources(Me.lblBridgeProcessName, "lblBridgeProcessName")
        Me.lblBridgeProcessName.Name = "lblBridgeProcessName"
        '
        'chBridgeHide
        '
        resources.ApplyResources(Me.chBridgeHide, "chBridgeHide")
        Me.chBridgeHide.Name = "chBridgeHide"
        Me.chBridgeHide.UseVisualStyleBackColor = True
        '
        'lstBridges
        '
        resources.ApplyResources(Me.lstBridges, "lstBridges")
        Me.lstBridges.Name = "lstBridges"
        '
        'txtBridgeParameters
        '
        resources.ApplyResources(Me.txtBridgeParameters, "txtBridgeParameters")
        Me.txtBridgeParameters.Name = "txtBridgeParameters"
        Me.txtBridgeParameters.Properties.AccessibleDescription = resources.GetString("txtBridgeParameters.Properties.AccessibleDescription")
        Me.txtBridgeParameters.Properties.AccessibleName = resources.GetString("txtBridgeParameters.Properties.AccessibleName")
        Me.txtBridgeParameters.Properties.AutoHeight = CType(resources.GetObject("txtBridgeParameters.Properties.AutoHeight"), Boolean)
        Me.txtBridgeParameters.Properties.Mask.AutoComplete = CType(resources.GetObject("txtBridgeParameters.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtBridgeParameters.Properties.Mask.BeepOnError = CType(resources.GetObject("txtBridgeParameters.Properties.Mask.BeepOnError"), Boolean)
        Me.txtBridgeParameters.Properties.Mask.EditMask = resources.GetString("txtBridgeParameters.Properties.Mask.EditMask")
        Me.txtBridgeParameters.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtBridgeParameters.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtBridgeParameters.Properties.Mask.MaskType = CType(resources.GetObject("txtBridgeParameters.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtBridgeParameters.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtBridgeParameters.Properties.Mask.PlaceHolder"), Char)
        Me.txtBridgeParameters.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtBridgeParameters.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtBridgeParameters.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtBridgeParameters.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtBridgeParameters.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtBridgeParameters.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtBridgeParameters.Properties.NullValuePrompt = resources.GetString("txtBridgeParameters.Properties.NullValuePrompt")
        Me.txtBridgeParameters.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtBridgeParameters.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'lblBridgeParameters
        '
        resources.ApplyResources(Me.lblBridgeParameters, "lblBridgeParameters")
        Me.lblBridgeParameters.Name = "lblBridgeParameters"
        '
        'txtBridgeApplicationPath
        '
        resources.ApplyResources(Me.txtBridgeApplicationPath, "txtBridgeApplicationPath")
        Me.txtBridgeApplicationPath.Name = "txtBridgeApplicationPath"
        Me.txtBridgeApplicationPath.Properties.AccessibleDescription = resources.GetString("txtBridgeApplicationPath.Properties.AccessibleDescription")
        Me.txtBridgeApplicationPath.Properties.AccessibleName = resources.GetString("txtBridgeApplicationPath.Properties.AccessibleName")
        Me.txtBridgeApplicationPath.Properties.AutoHeight = CType(resources.GetObject("txtBridgeApplicationPath.Properties.AutoHeight"), Boolean)
        Me.txtBridgeApplicationPath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtBridgeApplicationPath.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtBridgeApplicationPath.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.txtBridgeApplicationPath.Properties.Mask.AutoComplete = CType(resources.GetObject("txtBridgeApplicationPath.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtBridgeApplicationPath.Properties.Mask.BeepOnError = CType(resources.GetObject("txtBridgeApplicationPath.Properties.Mask.BeepOnError"), Boolean)
        Me.txtBridgeApplicationPath.Properties.Mask.EditMask = resources.GetString("txtBridgeApplicationPath.Properties.Mask.EditMask")
        Me.txtBridgeApplicationPath.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtBridgeApplicationPath.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtBridgeApplicationPath.Properties.Mask.MaskType = CType(resources.GetObject("txtBridgeApplicationPath.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtBridgeApplicationPath.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtBridgeApplicationPath.Properties.Mask.PlaceHolder"), Char)
        Me.txtBridgeApplicationPath.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtBridgeApplicationPath.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtBridgeApplicationPath.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtBridgeApplicationPath.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtBridgeApplicationPath.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtBridgeApplicationPath.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtBridgeApplicationPath.Properties.NullValuePrompt = resources.GetString("txtBridgeApplicationPath.Properties.NullValuePrompt")
        Me.txtBridgeApplicationPath.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtBridgeApplicationPath.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'lblBridgeApplicationPath
        '
        resources.ApplyResources(Me.lblBridgeApplicationPath, "lblBridgeApplicationPath")
        Me.lblBridgeApplicationPath.Name = "lblBridgeApplicationPath"
        '
        'txtBridgeButtonTitle
        '
        resources.ApplyResources(Me.txtBridgeButtonTitle, "txtBridgeButtonTitle")
        Me.txtBridgeButtonTitle.Name = "txtBridgeButtonTitle"
        Me.txtBridgeButtonTitle.Properties.AccessibleDescription = resources.GetString("txtBridgeButtonTitle.Properties.AccessibleDescription")
        Me.txtBridgeButtonTitle.Properties.AccessibleName = resources.GetString("txtBridgeButtonTitle.Properties.AccessibleName")
        Me.txtBridgeButtonTitle.Properties.AutoHeight = CType(resources.GetObject("txtBridgeButtonTitle.Properties.AutoHeight"), Boolean)
        Me.txtBridgeButtonTitle.Properties.Mask.AutoComplete = CType(resources.GetObject("txtBridgeButtonTitle.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtBridgeButtonTitle.Properties.Mask.BeepOnError = CType(resources.GetObject("txtBridgeButtonTitle.Properties.Mask.BeepOnError"), Boolean)
        Me.txtBridgeButtonTitle.Properties.Mask.EditMask = resources.GetString("txtBridgeButtonTitle.Properties.Mask.EditMask")
        Me.txtBridgeButtonTitle.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtBridgeButtonTitle.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtBridgeButtonTitle.Properties.Mask.MaskType = CType(resources.GetObject("txtBridgeButtonTitle.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtBridgeButtonTitle.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtBridgeButtonTitle.Properties.Mask.PlaceHolder"), Char)
        Me.txtBridgeButtonTitle.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtBridgeButtonTitle.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtBridgeButtonTitle.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtBridgeButtonTitle.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtBridgeButtonTitle.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtBridgeButtonTitle.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtBridgeButtonTitle.Properties.NullValuePrompt = resources.GetString("txtBridgeButtonTitle.Properties.NullValuePrompt")
        Me.txtBridgeButtonTitle.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtBridgeButtonTitle.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'lblBridgeButtonTitle
        '
        resources.ApplyResources(Me.lblBridgeButtonTitle, "lblBridgeButtonTitle")
        Me.lblBridgeButtonTitle.Name = "lblBridgeButtonTitle"
        '
        'TabSync
        '
        resources.ApplyResources(Me.TabSync, "TabSync")
        Me.TabSync.Controls.Add(Me.lblTokenRecieved)
        Me.TabSync.Controls.Add(Me.btnGetRefreshToken)
        Me.TabSync.Controls.Add(Me.LabelControl10)
        Me.TabSync.Controls.Add(Me.lblGCalTrexousa)
        Me.TabSync.Controls.Add(Me.spinSyncGoogleCalDaysAfter)
        Me.TabSync.Controls.Add(Me.spinSyncGoogleCalDaysBefore)
        Me.TabSync.Controls.Add(Me.lblGCalPrin)
        Me.TabSync.Controls.Add(Me.lblGCalMeta)
        Me.TabSync.Controls.Add(Me.lblGCalApo)
        Me.TabSync.Controls.Add(Me.lblGCalNotes1)
        Me.TabSync.Controls.Add(Me.PicGoogle)
        Me.TabSync.Controls.Add(Me.cboGoogleCalendar)
        Me.TabSync.Controls.Add(Me.lblHmerologio)
        Me.TabSync.Controls.Add(Me.chSyncGoogleCalendar)
        Me.TabSync.Controls.Add(Me.LabelControl11)
        Me.TabSync.Controls.Add(Me.txtGoogleRefreshToken)
        Me.TabSync.Controls.Add(Me.Label2)
        Me.TabSync.Name = "TabSync"
        '
        'lblTokenRecieved
        '
        resources.ApplyResources(Me.lblTokenRecieved, "lblTokenRecieved")
        Me.lblTokenRecieved.Appearance.DisabledImage = CType(resources.GetObject("lblTokenRecieved.Appearance.DisabledImage"), System.Drawing.Image)
        Me.lblTokenRecieved.Appearance.Font = CType(resources.GetObject("lblTokenRecieved.Appearance.Font"), System.Drawing.Font)
        Me.lblTokenRecieved.Appearance.ForeColor = CType(resources.GetObject("lblTokenRecieved.Appearance.ForeColor"), System.Drawing.Color)
        Me.lblTokenRecieved.Appearance.GradientMode = CType(resources.GetObject("lblTokenRecieved.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.lblTokenRecieved.Appearance.HoverImage = CType(resources.GetObject("lblTokenRecieved.Appearance.HoverImage"), System.Drawing.Image)
        Me.lblTokenRecieved.Appearance.Image = CType(resources.GetObject("lblTokenRecieved.Appearance.Image"), System.Drawing.Image)
        Me.lblTokenRecieved.Appearance.PressedImage = CType(resources.GetObject("lblTokenRecieved.Appearance.PressedImage"), System.Drawing.Image)
        Me.lblTokenRecieved.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblTokenRecieved.Name = "lblTokenRecieved"
        '
        'btnGetRefreshToken
        '
        resources.ApplyResources(Me.btnGetRefreshToken, "btnGetRefreshToken")
        Me.btnGetRefreshToken.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnGetRefreshToken.LookAndFeel.UseWindowsXPTheme = True
        Me.btnGetRefreshToken.Name = "btnGetRefreshToken"
        '
        'LabelControl10
        '
        resources.ApplyResources(Me.LabelControl10, "LabelControl10")
        Me.LabelControl10.AllowHtmlString = True
        Me.LabelControl10.Appearance.DisabledImage = CType(resources.GetObject("LabelControl10.Appearance.DisabledImage"), System.Drawing.Image)
        Me.LabelControl10.Appearance.GradientMode = CType(resources.GetObject("LabelControl10.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LabelControl10.Appearance.HoverImage = CType(resources.GetObject("LabelControl10.Appearance.HoverImage"), System.Drawing.Image)
        Me.LabelControl10.Appearance.Image = CType(resources.GetObject("LabelControl10.Appearance.Image"), System.Drawing.Image)
        Me.LabelControl10.Appearance.PressedImage = CType(resources.GetObject("LabelControl10.Appearance.PressedImage"), System.Drawing.Image)
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl10.Name = "LabelControl10"
        '
        'lblGCalTrexousa
        '
        resources.ApplyResources(Me.lblGCalTrexousa, "lblGCalTrexousa")
        Me.lblGCalTrexousa.Appearance.DisabledImage = CType(resources.GetObject("lblGCalTrexousa.Appearance.DisabledImage"), System.Drawing.Image)
        Me.lblGCalTrexousa.Appearance.GradientMode = CType(resources.GetObject("lblGCalTrexousa.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.lblGCalTrexousa.Appearance.HoverImage = CType(resources.GetObject("lblGCalTrexousa.Appearance.HoverImage"), System.Drawing.Image)
        Me.lblGCalTrexousa.Appearance.Image = CType(resources.GetObject("lblGCalTrexousa.Appearance.Image"), System.Drawing.Image)
        Me.lblGCalTrexousa.Appearance.PressedImage = CType(resources.GetObject("lblGCalTrexousa.Appearance.PressedImage"), System.Drawing.Image)
        Me.lblGCalTrexousa.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblGCalTrexousa.Name = "lblGCalTrexousa"
        '
        'spinSyncGoogleCalDaysAfter
        '
        resources.ApplyResources(Me.spinSyncGoogleCalDaysAfter, "spinSyncGoogleCalDaysAfter")
        Me.spinSyncGoogleCalDaysAfter.Name = "spinSyncGoogleCalDaysAfter"
        Me.spinSyncGoogleCalDaysAfter.Properties.AccessibleDescription = resources.GetString("spinSyncGoogleCalDaysAfter.Properties.AccessibleDescription")
        Me.spinSyncGoogleCalDaysAfter.Properties.AccessibleName = resources.GetString("spinSyncGoogleCalDaysAfter.Properties.AccessibleName")
        Me.spinSyncGoogleCalDaysAfter.Properties.Appearance.GradientMode = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.spinSyncGoogleCalDaysAfter.Properties.Appearance.Image = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Appearance.Image"), System.Drawing.Image)
        Me.spinSyncGoogleCalDaysAfter.Properties.Appearance.Options.UseTextOptions = True
        Me.spinSyncGoogleCalDaysAfter.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinSyncGoogleCalDaysAfter.Properties.AutoHeight = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.AutoHeight"), Boolean)
        Me.spinSyncGoogleCalDaysAfter.Properties.IsFloatValue = False
        Me.spinSyncGoogleCalDaysAfter.Properties.Mask.AutoComplete = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.spinSyncGoogleCalDaysAfter.Properties.Mask.BeepOnError = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Mask.BeepOnError"), Boolean)
        Me.spinSyncGoogleCalDaysAfter.Properties.Mask.EditMask = resources.GetString("spinSyncGoogleCalDaysAfter.Properties.Mask.EditMask")
        Me.spinSyncGoogleCalDaysAfter.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.spinSyncGoogleCalDaysAfter.Properties.Mask.MaskType = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.spinSyncGoogleCalDaysAfter.Properties.Mask.PlaceHolder = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Mask.PlaceHolder"), Char)
        Me.spinSyncGoogleCalDaysAfter.Properties.Mask.SaveLiteral = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Mask.SaveLiteral"), Boolean)
        Me.spinSyncGoogleCalDaysAfter.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.spinSyncGoogleCalDaysAfter.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.spinSyncGoogleCalDaysAfter.Properties.MaxLength = 3
        Me.spinSyncGoogleCalDaysAfter.Properties.MaxValue = New Decimal(New Integer() {730, 0, 0, 0})
        Me.spinSyncGoogleCalDaysAfter.Properties.MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.spinSyncGoogleCalDaysAfter.Properties.NullValuePrompt = resources.GetString("spinSyncGoogleCalDaysAfter.Properties.NullValuePrompt")
        Me.spinSyncGoogleCalDaysAfter.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("spinSyncGoogleCalDaysAfter.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'spinSyncGoogleCalDaysBefore
        '
        resources.ApplyResources(Me.spinSyncGoogleCalDaysBefore, "spinSyncGoogleCalDaysBefore")
        Me.spinSyncGoogleCalDaysBefore.Name = "spinSyncGoogleCalDaysBefore"
        Me.spinSyncGoogleCalDaysBefore.Properties.AccessibleDescription = resources.GetString("spinSyncGoogleCalDaysBefore.Properties.AccessibleDescription")
        Me.spinSyncGoogleCalDaysBefore.Properties.AccessibleName = resources.GetString("spinSyncGoogleCalDaysBefore.Properties.AccessibleName")
        Me.spinSyncGoogleCalDaysBefore.Properties.Appearance.GradientMode = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.spinSyncGoogleCalDaysBefore.Properties.Appearance.Image = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Appearance.Image"), System.Drawing.Image)
        Me.spinSyncGoogleCalDaysBefore.Properties.Appearance.Options.UseTextOptions = True
        Me.spinSyncGoogleCalDaysBefore.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinSyncGoogleCalDaysBefore.Properties.AutoHeight = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.AutoHeight"), Boolean)
        Me.spinSyncGoogleCalDaysBefore.Properties.IsFloatValue = False
        Me.spinSyncGoogleCalDaysBefore.Properties.Mask.AutoComplete = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.spinSyncGoogleCalDaysBefore.Properties.Mask.BeepOnError = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Mask.BeepOnError"), Boolean)
        Me.spinSyncGoogleCalDaysBefore.Properties.Mask.EditMask = resources.GetString("spinSyncGoogleCalDaysBefore.Properties.Mask.EditMask")
        Me.spinSyncGoogleCalDaysBefore.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.spinSyncGoogleCalDaysBefore.Properties.Mask.MaskType = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.spinSyncGoogleCalDaysBefore.Properties.Mask.PlaceHolder = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Mask.PlaceHolder"), Char)
        Me.spinSyncGoogleCalDaysBefore.Properties.Mask.SaveLiteral = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Mask.SaveLiteral"), Boolean)
        Me.spinSyncGoogleCalDaysBefore.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.spinSyncGoogleCalDaysBefore.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.spinSyncGoogleCalDaysBefore.Properties.MaxLength = 2
        Me.spinSyncGoogleCalDaysBefore.Properties.MaxValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.spinSyncGoogleCalDaysBefore.Properties.MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.spinSyncGoogleCalDaysBefore.Properties.NullValuePrompt = resources.GetString("spinSyncGoogleCalDaysBefore.Properties.NullValuePrompt")
        Me.spinSyncGoogleCalDaysBefore.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("spinSyncGoogleCalDaysBefore.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'lblGCalPrin
        '
        resources.ApplyResources(Me.lblGCalPrin, "lblGCalPrin")
        Me.lblGCalPrin.Appearance.DisabledImage = CType(resources.GetObject("lblGCalPrin.Appearance.DisabledImage"), System.Drawing.Image)
        Me.lblGCalPrin.Appearance.GradientMode = CType(resources.GetObject("lblGCalPrin.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.lblGCalPrin.Appearance.HoverImage = CType(resources.GetObject("lblGCalPrin.Appearance.HoverImage"), System.Drawing.Image)
        Me.lblGCalPrin.Appearance.Image = CType(resources.GetObject("lblGCalPrin.Appearance.Image"), System.Drawing.Image)
        Me.lblGCalPrin.Appearance.PressedImage = CType(resources.GetObject("lblGCalPrin.Appearance.PressedImage"), System.Drawing.Image)
        Me.lblGCalPrin.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblGCalPrin.Name = "lblGCalPrin"
        '
        'lblGCalMeta
        '
        resources.ApplyResources(Me.lblGCalMeta, "lblGCalMeta")
        Me.lblGCalMeta.Appearance.DisabledImage = CType(resources.GetObject("lblGCalMeta.Appearance.DisabledImage"), System.Drawing.Image)
        Me.lblGCalMeta.Appearance.GradientMode = CType(resources.GetObject("lblGCalMeta.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.lblGCalMeta.Appearance.HoverImage = CType(resources.GetObject("lblGCalMeta.Appearance.HoverImage"), System.Drawing.Image)
        Me.lblGCalMeta.Appearance.Image = CType(resources.GetObject("lblGCalMeta.Appearance.Image"), System.Drawing.Image)
        Me.lblGCalMeta.Appearance.PressedImage = CType(resources.GetObject("lblGCalMeta.Appearance.PressedImage"), System.Drawing.Image)
        Me.lblGCalMeta.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblGCalMeta.Name = "lblGCalMeta"
        '
        'lblGCalApo
        '
        resources.ApplyResources(Me.lblGCalApo, "lblGCalApo")
        Me.lblGCalApo.Appearance.DisabledImage = CType(resources.GetObject("lblGCalApo.Appearance.DisabledImage"), System.Drawing.Image)
        Me.lblGCalApo.Appearance.GradientMode = CType(resources.GetObject("lblGCalApo.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.lblGCalApo.Appearance.HoverImage = CType(resources.GetObject("lblGCalApo.Appearance.HoverImage"), System.Drawing.Image)
        Me.lblGCalApo.Appearance.Image = CType(resources.GetObject("lblGCalApo.Appearance.Image"), System.Drawing.Image)
        Me.lblGCalApo.Appearance.PressedImage = CType(resources.GetObject("lblGCalApo.Appearance.PressedImage"), System.Drawing.Image)
        Me.lblGCalApo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblGCalApo.Name = "lblGCalApo"
        '
        'lblGCalNotes1
        '
        resources.ApplyResources(Me.lblGCalNotes1, "lblGCalNotes1")
        Me.lblGCalNotes1.AllowHtmlString = True
        Me.lblGCalNotes1.Appearance.DisabledImage = CType(resources.GetObject("lblGCalNotes1.Appearance.DisabledImage"), System.Drawing.Image)
        Me.lblGCalNotes1.Appearance.Font = CType(resources.GetObject("lblGCalNotes1.Appearance.Font"), System.Drawing.Font)
        Me.lblGCalNotes1.Appearance.GradientMode = CType(resources.GetObject("lblGCalNotes1.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.lblGCalNotes1.Appearance.HoverImage = CType(resources.GetObject("lblGCalNotes1.Appearance.HoverImage"), System.Drawing.Image)
        Me.lblGCalNotes1.Appearance.Image = CType(resources.GetObject("lblGCalNotes1.Appearance.Image"), System.Drawing.Image)
        Me.lblGCalNotes1.Appearance.PressedImage = CType(resources.GetObject("lblGCalNotes1.Appearance.PressedImage"), System.Drawing.Image)
        Me.lblGCalNotes1.Name = "lblGCalNotes1"
        '
        'PicGoogle
        '
        resources.ApplyResources(Me.PicGoogle, "PicGoogle")
        Me.PicGoogle.EditValue = My.Resources.Resources.google_logo
        Me.PicGoogle.Name = "PicGoogle"
        Me.PicGoogle.Properties.AccessibleDescription = resources.GetString("PicGoogle.Properties.AccessibleDescription")
        Me.PicGoogle.Properties.AccessibleName = resources.GetString("PicGoogle.Properties.AccessibleName")
        Me.PicGoogle.Properties.Appearance.BackColor = CType(resources.GetObject("PicGoogle.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.PicGoogle.Properties.Appearance.GradientMode = CType(resources.GetObject("PicGoogle.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PicGoogle.Properties.Appearance.Image = CType(resources.GetObject("PicGoogle.Properties.Appearance.Image"), System.Drawing.Image)
        Me.PicGoogle.Properties.Appearance.Options.UseBackColor = True
        Me.PicGoogle.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        '
        'cboGoogleCalendar
        '
        resources.ApplyResources(Me.cboGoogleCalendar, "cboGoogleCalendar")
        Me.cboGoogleCalendar.Name = "cboGoogleCalendar"
        Me.cboGoogleCalendar.Properties.AccessibleDescription = resources.GetString("cboGoogleCalendar.Properties.AccessibleDescription")
        Me.cboGoogleCalendar.Properties.AccessibleName = resources.GetString("cboGoogleCalendar.Properties.AccessibleName")
        Me.cboGoogleCalendar.Properties.AutoHeight = CType(resources.GetObject("cboGoogleCalendar.Properties.AutoHeight"), Boolean)
        Me.cboGoogleCalendar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboGoogleCalendar.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboGoogleCalendar.Properties.NullValuePrompt = resources.GetString("cboGoogleCalendar.Properties.NullValuePrompt")
        Me.cboGoogleCalendar.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("cboGoogleCalendar.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.cboGoogleCalendar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'lblHmerologio
        '
        resources.ApplyResources(Me.lblHmerologio, "lblHmerologio")
        Me.lblHmerologio.Appearance.DisabledImage = CType(resources.GetObject("lblHmerologio.Appearance.DisabledImage"), System.Drawing.Image)
        Me.lblHmerologio.Appearance.GradientMode = CType(resources.GetObject("lblHmerologio.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.lblHmerologio.Appearance.HoverImage = CType(resources.GetObject("lblHmerologio.Appearance.HoverImage"), System.Drawing.Image)
        Me.lblHmerologio.Appearance.Image = CType(resources.GetObject("lblHmerologio.Appearance.Image"), System.Drawing.Image)
        Me.lblHmerologio.Appearance.PressedImage = CType(resources.GetObject("lblHmerologio.Appearance.PressedImage"), System.Drawing.Image)
        Me.lblHmerologio.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblHmerologio.Name = "lblHmerologio"
        '
        'chSyncGoogleCalendar
        '
        resources.ApplyResources(Me.chSyncGoogleCalendar, "chSyncGoogleCalendar")
        Me.chSyncGoogleCalendar.Name = "chSyncGoogleCalendar"
        Me.chSyncGoogleCalendar.Properties.AccessibleDescription = resources.GetString("chSyncGoogleCalendar.Properties.AccessibleDescription")
        Me.chSyncGoogleCalendar.Properties.AccessibleName = resources.GetString("chSyncGoogleCalendar.Properties.AccessibleName")
        Me.chSyncGoogleCalendar.Properties.Appearance.Font = CType(resources.GetObject("chSyncGoogleCalendar.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chSyncGoogleCalendar.Properties.Appearance.GradientMode = CType(resources.GetObject("chSyncGoogleCalendar.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.chSyncGoogleCalendar.Properties.Appearance.Image = CType(resources.GetObject("chSyncGoogleCalendar.Properties.Appearance.Image"), System.Drawing.Image)
        Me.chSyncGoogleCalendar.Properties.Appearance.Options.UseFont = True
        Me.chSyncGoogleCalendar.Properties.AutoHeight = CType(resources.GetObject("chSyncGoogleCalendar.Properties.AutoHeight"), Boolean)
        Me.chSyncGoogleCalendar.Properties.Caption = resources.GetString("chSyncGoogleCalendar.Properties.Caption")
        Me.chSyncGoogleCalendar.Properties.DisplayValueChecked = resources.GetString("chSyncGoogleCalendar.Properties.DisplayValueChecked")
        Me.chSyncGoogleCalendar.Properties.DisplayValueGrayed = resources.GetString("chSyncGoogleCalendar.Properties.DisplayValueGrayed")
        Me.chSyncGoogleCalendar.Properties.DisplayValueUnchecked = resources.GetString("chSyncGoogleCalendar.Properties.DisplayValueUnchecked")
        '
        'LabelControl11
        '
        resources.ApplyResources(Me.LabelControl11, "LabelControl11")
        Me.LabelControl11.Appearance.DisabledImage = CType(resources.GetObject("LabelControl11.Appearance.DisabledImage"), System.Drawing.Image)
        Me.LabelControl11.Appearance.GradientMode = CType(resources.GetObject("LabelControl11.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LabelControl11.Appearance.HoverImage = CType(resources.GetObject("LabelControl11.Appearance.HoverImage"), System.Drawing.Image)
        Me.LabelControl11.Appearance.Image = CType(resources.GetObject("LabelControl11.Appearance.Image"), System.Drawing.Image)
        Me.LabelControl11.Appearance.PressedImage = CType(resources.GetObject("LabelControl11.Appearance.PressedImage"), System.Drawing.Image)
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.Name = "LabelControl11"
        '
        'txtGoogleRefreshToken
        '
        resources.ApplyResources(Me.txtGoogleRefreshToken, "txtGoogleRefreshToken")
        Me.txtGoogleRefreshToken.Name = "txtGoogleRefreshToken"
        Me.txtGoogleRefreshToken.Properties.AccessibleDescription = resources.GetString("txtGoogleRefreshToken.Properties.AccessibleDescription")
        Me.txtGoogleRefreshToken.Properties.AccessibleName = resources.GetString("txtGoogleRefreshToken.Properties.AccessibleName")
        Me.txtGoogleRefreshToken.Properties.AutoHeight = CType(resources.GetObject("txtGoogleRefreshToken.Properties.AutoHeight"), Boolean)
        Me.txtGoogleRefreshToken.Properties.Mask.AutoComplete = CType(resources.GetObject("txtGoogleRefreshToken.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtGoogleRefreshToken.Properties.Mask.BeepOnError = CType(resources.GetObject("txtGoogleRefreshToken.Properties.Mask.BeepOnError"), Boolean)
        Me.txtGoogleRefreshToken.Properties.Mask.EditMask = resources.GetString("txtGoogleRefreshToken.Properties.Mask.EditMask")
        Me.txtGoogleRefreshToken.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtGoogleRefreshToken.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtGoogleRefreshToken.Properties.Mask.MaskType = CType(resources.GetObject("txtGoogleRefreshToken.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtGoogleRefreshToken.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtGoogleRefreshToken.Properties.Mask.PlaceHolder"), Char)
        Me.txtGoogleRefreshToken.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtGoogleRefreshToken.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtGoogleRefreshToken.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtGoogleRefreshToken.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtGoogleRefreshToken.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtGoogleRefreshToken.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtGoogleRefreshToken.Properties.MaxLength = 400
        Me.txtGoogleRefreshToken.Properties.NullValuePrompt = resources.GetString("txtGoogleRefreshToken.Properties.NullValuePrompt")
        Me.txtGoogleRefreshToken.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtGoogleRefreshToken.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.txtGoogleRefreshToken.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSave.LookAndFeel.UseWindowsXPTheme = True
        Me.btnSave.Name = "btnSave"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnClose.LookAndFeel.UseWindowsXPTheme = True
        Me.btnClose.Name = "btnClose"
        '
        'btnTerminate
        '
        resources.ApplyResources(Me.btnTerminate, "btnTerminate")
        Me.btnTerminate.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTerminate.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnTerminate.LookAndFeel.UseWindowsXPTheme = True
        Me.btnTerminate.Name = "btnTerminate"
        '
        'frmEpiloges
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.btnTerminate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.KeyPreview = True
        Me.Name = "frmEpiloges"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageEpiloges.ResumeLayout(False)
        Me.XtraTabPageEpiloges.PerformLayout()
        CType(Me.chLoadInvoiceList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLoadPatients.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLoadAppointments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioDiepafi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioStoixeiaAstheni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKartelaAstheni.ResumeLayout(False)
        Me.TabKartelaAstheni.PerformLayout()
        CType(Me.NumPaymentRecallDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumRecallDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chPlanoShowTreatments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioEpilogiFragmou.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chPlanoShowPerio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPlanoTherapeias.ResumeLayout(False)
        Me.TabPlanoTherapeias.PerformLayout()
        CType(Me.RadioProvoliOdontPraksewn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioScrollbarsPlanoy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInvoices.ResumeLayout(False)
        Me.TabDatabase.ResumeLayout(False)
        Me.TabDatabase.PerformLayout()
        CType(Me.chAutoBackup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemoteDBPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGefyrwsi.ResumeLayout(False)
        Me.TabGefyrwsi.PerformLayout()
        CType(Me.txtBridgeTimeout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBridgeProcessName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstBridges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBridgeParameters.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBridgeApplicationPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBridgeButtonTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSync.ResumeLayout(False)
        Me.TabSync.PerformLayout()
        CType(Me.spinSyncGoogleCalDaysAfter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinSyncGoogleCalDaysBefore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGoogle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGoogleCalendar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chSyncGoogleCalendar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGoogleRefreshToken.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
