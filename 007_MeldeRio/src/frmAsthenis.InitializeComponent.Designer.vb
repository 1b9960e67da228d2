Partial Public Class frmAsthenis
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAsthenis))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.txtTil1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtChargesPaymentsSum = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GridRecallsV2 = New DevExpress.XtraGrid.GridControl
        Me.RecallsDataSet21 = New RecallsDataSet2
        Me.GridRecallsViewV2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colRecallsHost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRecallsHostID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRecallsID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRecallsRecallDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRecallsRecalled = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRecallsRecallNotes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarCheckItemNeogilosFragmos = New DevExpress.XtraBars.BarCheckItem
        Me.BarCheckItemMeiktosFragmos = New DevExpress.XtraBars.BarCheckItem
        Me.BarCheckItemMonimosFragmos = New DevExpress.XtraBars.BarCheckItem
        Me.BarButtonItemDontiAllagiSe = New DevExpress.XtraBars.BarButtonItem
        Me.BarCheckItemFreezeTreatment = New DevExpress.XtraBars.BarCheckItem
        Me.BarButtonItemApoptosiAnatoli = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonProteinomenoSxedioThrerapeias = New DevExpress.XtraBars.BarButtonItem
        Me.chPaymentRecall = New System.Windows.Forms.CheckBox
        Me.NumPaymentRecallDays = New DevExpress.XtraEditors.SpinEdit
        Me.lblPaymentRecall2 = New System.Windows.Forms.Label
        Me.lblPaymentRecall1 = New System.Windows.Forms.Label
        Me.NumRecallDays = New DevExpress.XtraEditors.SpinEdit
        Me.lblRecall2 = New System.Windows.Forms.Label
        Me.btnDeleteRecall = New System.Windows.Forms.Button
        Me.btnNewRecall = New System.Windows.Forms.Button
        Me.ChRecall = New System.Windows.Forms.CheckBox
        Me.lblRecall1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnPrintRandevou = New System.Windows.Forms.Button
        Me.lblFirstRandevou = New System.Windows.Forms.Label
        Me.lblLastRandevou = New System.Windows.Forms.Label
        Me.lblNextRandevou = New System.Windows.Forms.Label
        Me.btnNewRandevou = New System.Windows.Forms.Button
        Me.btnDeleteRandevou = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GridRandevouV2 = New DevExpress.XtraGrid.GridControl
        Me.Randevou1 = New Randevou
        Me.GridRandevouViewV2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAptEnarksi = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAptLiksi = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAptSimioseis = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIDAstheni = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAptKatastasi = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAptArVivlAsthenwn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.txtChargesSum = New System.Windows.Forms.TextBox
        Me.txtPaymentsSum = New System.Windows.Forms.TextBox
        Me.txtSimioseis = New System.Windows.Forms.TextBox
        Me.txtGenisi = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GridCharges = New DevExpress.XtraGrid.GridControl
        Me.ChargesDataSet1 = New ChargesDataSet
        Me.GridChargesView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colChragesID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colChragesTransactionDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colChragesTheValue = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colChragesRelatedTreatmentID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colChragesNotes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colChragesHost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colChragesHostID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnDiscount = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.btnDeleteCharge = New System.Windows.Forms.Button
        Me.btnNewCharge = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnNewInvoice = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnDeletePayment = New System.Windows.Forms.Button
        Me.btnNewPayment = New System.Windows.Forms.Button
        Me.GridPayments = New DevExpress.XtraGrid.GridControl
        Me.PaymentsDataset1 = New PaymentsDataset
        Me.GridPaymentsView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colPaymentsID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPaymentsTransactionDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPaymentsTheValue = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPaymentsNotes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHostID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colARITHMOS_APODIKSIS = New DevExpress.XtraGrid.Columns.GridColumn
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lblPeriemfyIstoriko = New System.Windows.Forms.Label
        Me.lblPeriodontIstoriko = New System.Windows.Forms.Label
        Me.txtAMKA = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboTheraponIatros = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblTheraponIatros = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.LookUpMitronimo = New DevExpress.XtraEditors.LookUpEdit
        Me.LookUpSistisas = New DevExpress.XtraEditors.LookUpEdit
        Me.LookUpEpagelma = New DevExpress.XtraEditors.LookUpEdit
        Me.LookUpTK = New DevExpress.XtraEditors.LookUpEdit
        Me.LookUpPoli = New DevExpress.XtraEditors.LookUpEdit
        Me.LookUpNomosPerioxi = New DevExpress.XtraEditors.LookUpEdit
        Me.LookUpDieftinsi = New DevExpress.XtraEditors.LookUpEdit
        Me.LookUpPatronimo = New DevExpress.XtraEditors.LookUpEdit
        Me.LookUpOnoma = New DevExpress.XtraEditors.LookUpEdit
        Me.LookUpEponimo = New DevExpress.XtraEditors.LookUpEdit
        Me.CtlPicPatient = New ctlPicEdit
        Me.txtAFM = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblOdontIstoriko = New System.Windows.Forms.Label
        Me.lblIatrikoIstoriko = New System.Windows.Forms.Label
        Me.txtHlikiaAstheni = New System.Windows.Forms.TextBox
        Me.cboAsfalistikoTameio = New System.Windows.Forms.ComboBox
        Me.cboFylo = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtTaftotita = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtTil4 = New System.Windows.Forms.TextBox
        Me.txtTil3 = New System.Windows.Forms.TextBox
        Me.txtTil2 = New System.Windows.Forms.TextBox
        Me.txtIstoselida = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblPerTil3 = New TelephonesCtl.TelephonesCtl
        Me.lblPerTil1 = New TelephonesCtl.TelephonesCtl
        Me.lblPerTil4 = New TelephonesCtl.TelephonesCtl
        Me._TelephonesCtl_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._TelephonesCtl_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._TelephonesCtl_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._TelephonesCtl_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.lblPerTil2 = New TelephonesCtl.TelephonesCtl
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPageIstorikoAdv = New System.Windows.Forms.TabPage
        Me.CtlIstorikoAstheni1 = New ctlIstorikoAstheni
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.TabPageEikonesSimeioseis = New System.Windows.Forms.TabPage
        Me.CtlImageScanAndBrowse1 = New ctlImageScanAndBrowse
        Me.TabPagePerio = New System.Windows.Forms.TabPage
        Me.CtlPerio1 = New ctlPerio
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabControlTreatAndPerio = New System.Windows.Forms.TabControl
        Me.tabLeptomeriesTherapeias = New System.Windows.Forms.TabPage
        Me.CtlPatientTreatment1 = New ctlPatientTreatment
        Me.chShowTreatmentWorks = New System.Windows.Forms.CheckBox
        Me.tabPeriodontogramma = New System.Windows.Forms.TabPage
        Me.cboPerioExams = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.chShowPerio = New System.Windows.Forms.CheckBox
        Me.picPanel = New System.Windows.Forms.Panel
        Me.PicCanvas = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cboTreatmentWork = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboTreatmentCategory = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblToothInfo = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.frmAsthenis_Fill_Panel = New System.Windows.Forms.Panel
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RecallsDataset = New RecallsDataset
        Me.PopupMenuTreatment = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridRecallsV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecallsDataSet21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRecallsViewV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumPaymentRecallDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumRecallDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridRandevouV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Randevou1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRandevouViewV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GridCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChargesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridChargesView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GridPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaymentsDataset1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridPaymentsView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.cboTheraponIatros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpMitronimo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpSistisas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpEpagelma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpTK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpPoli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpNomosPerioxi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpDieftinsi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpPatronimo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpOnoma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpEponimo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lblPerTil4.SuspendLayout()
        Me.TabPageIstorikoAdv.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPageEikonesSimeioseis.SuspendLayout()
        Me.TabPagePerio.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabControlTreatAndPerio.SuspendLayout()
        Me.tabLeptomeriesTherapeias.SuspendLayout()
        Me.tabPeriodontogramma.SuspendLayout()
        CType(Me.cboPerioExams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picPanel.SuspendLayout()
        CType(Me.PicCanvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.cboTreatmentWork.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTreatmentCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAsthenis_Fill_Panel.SuspendLayout()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecallsDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuTreatment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTil1
        '
        resources.ApplyResources(Me.txtTil1, "txtTil1")
        Me.txtTil1.Name = "txtTil1"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtChargesPaymentsSum
        '
        resources.ApplyResources(Me.txtChargesPaymentsSum, "txtChargesPaymentsSum")
        Me.txtChargesPaymentsSum.Name = "txtChargesPaymentsSum"
        Me.txtChargesPaymentsSum.ReadOnly = True
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.GridRecallsV2)
        Me.GroupBox2.Controls.Add(Me.chPaymentRecall)
        Me.GroupBox2.Controls.Add(Me.NumPaymentRecallDays)
        Me.GroupBox2.Controls.Add(Me.lblPaymentRecall2)
        Me.GroupBox2.Controls.Add(Me.lblPaymentRecall1)
        Me.GroupBox2.Controls.Add(Me.NumRecallDays)
        Me.GroupBox2.Controls.Add(Me.lblRecall2)
        Me.GroupBox2.Controls.Add(Me.btnDeleteRecall)
        Me.GroupBox2.Controls.Add(Me.btnNewRecall)
        Me.GroupBox2.Controls.Add(Me.ChRecall)
        Me.GroupBox2.Controls.Add(Me.lblRecall1)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'GridRecallsV2
        '
        resources.ApplyResources(Me.GridRecallsV2, "GridRecallsV2")
        Me.GridRecallsV2.DataSource = Me.RecallsDataSet21
        '
        'GridRecallsV2.EmbeddedNavigator
        '
        Me.GridRecallsV2.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("GridRecallsV2.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.GridRecallsV2.EmbeddedNavigator.Anchor = CType(resources.GetObject("GridRecallsV2.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GridRecallsV2.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("GridRecallsV2.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.GridRecallsV2.EmbeddedNavigator.ImeMode = CType(resources.GetObject("GridRecallsV2.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GridRecallsV2.EmbeddedNavigator.TextLocation = CType(resources.GetObject("GridRecallsV2.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.GridRecallsV2.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("GridRecallsV2.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.GridRecallsV2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridRecallsV2.LookAndFeel.UseWindowsXPTheme = True
        Me.GridRecallsV2.MainView = Me.GridRecallsViewV2
        Me.GridRecallsV2.MenuManager = Me.BarManager
        Me.GridRecallsV2.Name = "GridRecallsV2"
        Me.GridRecallsV2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridRecallsViewV2})
        '
        'RecallsDataSet21
        '
        Me.RecallsDataSet21.DataSetName = "RecallsDataSet2"
        Me.RecallsDataSet21.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.RecallsDataSet21.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridRecallsViewV2
        '
        Me.GridRecallsViewV2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRecallsHost, Me.colRecallsHostID, Me.colRecallsID, Me.colRecallsRecallDate, Me.colRecallsRecalled, Me.colRecallsRecallNotes})
        Me.GridRecallsViewV2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridRecallsViewV2.GridControl = Me.GridRecallsV2
        Me.GridRecallsViewV2.Name = "GridRecallsViewV2"
        Me.GridRecallsViewV2.OptionsBehavior.Editable = False
        Me.GridRecallsViewV2.OptionsBehavior.ReadOnly = True
        Me.GridRecallsViewV2.OptionsCustomization.AllowColumnMoving = False
        Me.GridRecallsViewV2.OptionsCustomization.AllowFilter = False
        Me.GridRecallsViewV2.OptionsCustomization.AllowGroup = False
        Me.GridRecallsViewV2.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridRecallsViewV2.OptionsMenu.EnableColumnMenu = False
        Me.GridRecallsViewV2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridRecallsViewV2.OptionsView.ShowGroupPanel = False
        Me.GridRecallsViewV2.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colRecallsRecallDate, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colRecallsHost
        '
        Me.colRecallsHost.FieldName = "Host"
        Me.colRecallsHost.Name = "colRecallsHost"
        Me.colRecallsHost.OptionsColumn.ShowInCustomizationForm = False
        '
        'colRecallsHostID
        '
        Me.colRecallsHostID.FieldName = "HostID"
        Me.colRecallsHostID.Name = "colRecallsHostID"
        Me.colRecallsHostID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colRecallsID
        '
        Me.colRecallsID.FieldName = "ID"
        Me.colRecallsID.Name = "colRecallsID"
        Me.colRecallsID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colRecallsRecallDate
        '
        resources.ApplyResources(Me.colRecallsRecallDate, "colRecallsRecallDate")
        Me.colRecallsRecallDate.FieldName = "RecallDate"
        Me.colRecallsRecallDate.MaxWidth = 137
        Me.colRecallsRecallDate.MinWidth = 137
        Me.colRecallsRecallDate.Name = "colRecallsRecallDate"
        '
        'colRecallsRecalled
        '
        Me.colRecallsRecalled.AppearanceHeader.Options.UseTextOptions = True
        Me.colRecallsRecalled.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.colRecallsRecalled, "colRecallsRecalled")
        Me.colRecallsRecalled.FieldName = "Recalled"
        Me.colRecallsRecalled.MaxWidth = 78
        Me.colRecallsRecalled.MinWidth = 78
        Me.colRecallsRecalled.Name = "colRecallsRecalled"
        '
        'colRecallsRecallNotes
        '
        Me.colRecallsRecallNotes.AppearanceCell.Font = CType(resources.GetObject("colRecallsRecallNotes.AppearanceCell.Font"), System.Drawing.Font)
        Me.colRecallsRecallNotes.AppearanceCell.Options.UseFont = True
        resources.ApplyResources(Me.colRecallsRecallNotes, "colRecallsRecallNotes")
        Me.colRecallsRecallNotes.FieldName = "RecallNotes"
        Me.colRecallsRecallNotes.Name = "colRecallsRecallNotes"
        '
        'BarManager
        '
        Me.BarManager.DockControls.Add(Me.barDockControlTop)
        Me.BarManager.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager.DockControls.Add(Me.barDockControlRight)
        Me.BarManager.Form = Me
        Me.BarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarCheckItemNeogilosFragmos, Me.BarCheckItemMeiktosFragmos, Me.BarCheckItemMonimosFragmos, Me.BarButtonItemDontiAllagiSe, Me.BarCheckItemFreezeTreatment, Me.BarButtonItemApoptosiAnatoli, Me.BarButtonProteinomenoSxedioThrerapeias})
        Me.BarManager.MaxItemId = 12
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        resources.ApplyResources(Me.barDockControlTop, "barDockControlTop")
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        resources.ApplyResources(Me.barDockControlBottom, "barDockControlBottom")
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        resources.ApplyResources(Me.barDockControlLeft, "barDockControlLeft")
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        resources.ApplyResources(Me.barDockControlRight, "barDockControlRight")
        '
        'BarCheckItemNeogilosFragmos
        '
        resources.ApplyResources(Me.BarCheckItemNeogilosFragmos, "BarCheckItemNeogilosFragmos")
        Me.BarCheckItemNeogilosFragmos.GroupIndex = 1
        Me.BarCheckItemNeogilosFragmos.Id = 1
        Me.BarCheckItemNeogilosFragmos.Name = "BarCheckItemNeogilosFragmos"
        '
        'BarCheckItemMeiktosFragmos
        '
        resources.ApplyResources(Me.BarCheckItemMeiktosFragmos, "BarCheckItemMeiktosFragmos")
        Me.BarCheckItemMeiktosFragmos.GroupIndex = 1
        Me.BarCheckItemMeiktosFragmos.Id = 3
        Me.BarCheckItemMeiktosFragmos.Name = "BarCheckItemMeiktosFragmos"
        '
        'BarCheckItemMonimosFragmos
        '
        resources.ApplyResources(Me.BarCheckItemMonimosFragmos, "BarCheckItemMonimosFragmos")
        Me.BarCheckItemMonimosFragmos.GroupIndex = 1
        Me.BarCheckItemMonimosFragmos.Id = 4
        Me.BarCheckItemMonimosFragmos.Name = "BarCheckItemMonimosFragmos"
        '
        'BarButtonItemDontiAllagiSe
        '
        resources.ApplyResources(Me.BarButtonItemDontiAllagiSe, "BarButtonItemDontiAllagiSe")
        Me.BarButtonItemDontiAllagiSe.Id = 5
        Me.BarButtonItemDontiAllagiSe.Name = "BarButtonItemDontiAllagiSe"
        '
        'BarCheckItemFreezeTreatment
        '
        resources.ApplyResources(Me.BarCheckItemFreezeTreatment, "BarCheckItemFreezeTreatment")
        Me.BarCheckItemFreezeTreatment.Id = 6
        Me.BarCheckItemFreezeTreatment.Name = "BarCheckItemFreezeTreatment"
        '
        'BarButtonItemApoptosiAnatoli
        '
        resources.ApplyResources(Me.BarButtonItemApoptosiAnatoli, "BarButtonItemApoptosiAnatoli")
        Me.BarButtonItemApoptosiAnatoli.Id = 10
        Me.BarButtonItemApoptosiAnatoli.Name = "BarButtonItemApoptosiAnatoli"
        '
        'BarButtonProteinomenoSxedioThrerapeias
        '
        resources.ApplyResources(Me.BarButtonProteinomenoSxedioThrerapeias, "BarButtonProteinomenoSxedioThrerapeias")
        Me.BarButtonProteinomenoSxedioThrerapeias.Id = 11
        Me.BarButtonProteinomenoSxedioThrerapeias.Name = "BarButtonProteinomenoSxedioThrerapeias"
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
        Me.NumPaymentRecallDays.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.NumPaymentRecallDays.Properties.AutoHeight = CType(resources.GetObject("NumPaymentRecallDays.Properties.AutoHeight"), Boolean)
        Me.NumPaymentRecallDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumPaymentRecallDays.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NumPaymentRecallDays.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.NumPaymentRecallDays.Properties.Mask.EditMask = resources.GetString("NumPaymentRecallDays.Properties.Mask.EditMask")
        Me.NumPaymentRecallDays.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NumPaymentRecallDays.Properties.Mask.MaskType = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumPaymentRecallDays.Properties.Mask.SaveLiteral = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.SaveLiteral"), Boolean)
        Me.NumPaymentRecallDays.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NumPaymentRecallDays.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.NumPaymentRecallDays.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumPaymentRecallDays.Properties.NullText = resources.GetString("NumPaymentRecallDays.Properties.NullText")
        Me.NumPaymentRecallDays.Properties.NullValuePrompt = resources.GetString("NumPaymentRecallDays.Properties.NullValuePrompt")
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
        Me.NumRecallDays.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.NumRecallDays.Properties.AutoHeight = CType(resources.GetObject("NumRecallDays.Properties.AutoHeight"), Boolean)
        Me.NumRecallDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NumRecallDays.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NumRecallDays.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.NumRecallDays.Properties.Mask.EditMask = resources.GetString("NumRecallDays.Properties.Mask.EditMask")
        Me.NumRecallDays.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NumRecallDays.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NumRecallDays.Properties.Mask.MaskType = CType(resources.GetObject("NumRecallDays.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumRecallDays.Properties.Mask.SaveLiteral = CType(resources.GetObject("NumRecallDays.Properties.Mask.SaveLiteral"), Boolean)
        Me.NumRecallDays.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NumRecallDays.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.NumRecallDays.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumRecallDays.Properties.NullText = resources.GetString("NumRecallDays.Properties.NullText")
        Me.NumRecallDays.Properties.NullValuePrompt = resources.GetString("NumRecallDays.Properties.NullValuePrompt")
        '
        'lblRecall2
        '
        resources.ApplyResources(Me.lblRecall2, "lblRecall2")
        Me.lblRecall2.Name = "lblRecall2"
        '
        'btnDeleteRecall
        '
        resources.ApplyResources(Me.btnDeleteRecall, "btnDeleteRecall")
        Me.btnDeleteRecall.Name = "btnDeleteRecall"
        '
        'btnNewRecall
        '
        resources.ApplyResources(Me.btnNewRecall, "btnNewRecall")
        Me.btnNewRecall.Name = "btnNewRecall"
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
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox1.Controls.Add(Me.btnPrintRandevou)
        Me.GroupBox1.Controls.Add(Me.lblFirstRandevou)
        Me.GroupBox1.Controls.Add(Me.lblLastRandevou)
        Me.GroupBox1.Controls.Add(Me.lblNextRandevou)
        Me.GroupBox1.Controls.Add(Me.btnNewRandevou)
        Me.GroupBox1.Controls.Add(Me.btnDeleteRandevou)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.GridRandevouV2)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnPrintRandevou
        '
        resources.ApplyResources(Me.btnPrintRandevou, "btnPrintRandevou")
        Me.btnPrintRandevou.Name = "btnPrintRandevou"
        '
        'lblFirstRandevou
        '
        resources.ApplyResources(Me.lblFirstRandevou, "lblFirstRandevou")
        Me.lblFirstRandevou.ForeColor = System.Drawing.Color.Gray
        Me.lblFirstRandevou.Name = "lblFirstRandevou"
        '
        'lblLastRandevou
        '
        resources.ApplyResources(Me.lblLastRandevou, "lblLastRandevou")
        Me.lblLastRandevou.ForeColor = System.Drawing.Color.Gray
        Me.lblLastRandevou.Name = "lblLastRandevou"
        '
        'lblNextRandevou
        '
        resources.ApplyResources(Me.lblNextRandevou, "lblNextRandevou")
        Me.lblNextRandevou.ForeColor = System.Drawing.Color.Gray
        Me.lblNextRandevou.Name = "lblNextRandevou"
        '
        'btnNewRandevou
        '
        resources.ApplyResources(Me.btnNewRandevou, "btnNewRandevou")
        Me.btnNewRandevou.Name = "btnNewRandevou"
        '
        'btnDeleteRandevou
        '
        resources.ApplyResources(Me.btnDeleteRandevou, "btnDeleteRandevou")
        Me.btnDeleteRandevou.Name = "btnDeleteRandevou"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'GridRandevouV2
        '
        resources.ApplyResources(Me.GridRandevouV2, "GridRandevouV2")
        Me.GridRandevouV2.DataSource = Me.Randevou1
        '
        'GridRandevouV2.EmbeddedNavigator
        '
        Me.GridRandevouV2.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("GridRandevouV2.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.GridRandevouV2.EmbeddedNavigator.Anchor = CType(resources.GetObject("GridRandevouV2.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GridRandevouV2.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("GridRandevouV2.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.GridRandevouV2.EmbeddedNavigator.ImeMode = CType(resources.GetObject("GridRandevouV2.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GridRandevouV2.EmbeddedNavigator.TextLocation = CType(resources.GetObject("GridRandevouV2.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.GridRandevouV2.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("GridRandevouV2.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.GridRandevouV2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridRandevouV2.LookAndFeel.UseWindowsXPTheme = True
        Me.GridRandevouV2.MainView = Me.GridRandevouViewV2
        Me.GridRandevouV2.MenuManager = Me.BarManager
        Me.GridRandevouV2.Name = "GridRandevouV2"
        Me.GridRandevouV2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridRandevouViewV2})
        '
        'Randevou1
        '
        Me.Randevou1.DataSetName = "Randevou"
        Me.Randevou1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.Randevou1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridRandevouViewV2
        '
        Me.GridRandevouViewV2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colAptEnarksi, Me.colAptLiksi, Me.colAptSimioseis, Me.colIDAstheni, Me.colAptKatastasi, Me.colAptArVivlAsthenwn})
        Me.GridRandevouViewV2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridRandevouViewV2.GridControl = Me.GridRandevouV2
        Me.GridRandevouViewV2.Name = "GridRandevouViewV2"
        Me.GridRandevouViewV2.OptionsBehavior.Editable = False
        Me.GridRandevouViewV2.OptionsBehavior.ReadOnly = True
        Me.GridRandevouViewV2.OptionsCustomization.AllowColumnMoving = False
        Me.GridRandevouViewV2.OptionsCustomization.AllowFilter = False
        Me.GridRandevouViewV2.OptionsCustomization.AllowGroup = False
        Me.GridRandevouViewV2.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridRandevouViewV2.OptionsMenu.EnableColumnMenu = False
        Me.GridRandevouViewV2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridRandevouViewV2.OptionsView.ShowGroupPanel = False
        Me.GridRandevouViewV2.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colAptEnarksi, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colAptEnarksi
        '
        resources.ApplyResources(Me.colAptEnarksi, "colAptEnarksi")
        Me.colAptEnarksi.FieldName = "Enarksi"
        Me.colAptEnarksi.MaxWidth = 137
        Me.colAptEnarksi.MinWidth = 137
        Me.colAptEnarksi.Name = "colAptEnarksi"
        '
        'colAptLiksi
        '
        resources.ApplyResources(Me.colAptLiksi, "colAptLiksi")
        Me.colAptLiksi.FieldName = "Liksi"
        Me.colAptLiksi.MaxWidth = 137
        Me.colAptLiksi.MinWidth = 137
        Me.colAptLiksi.Name = "colAptLiksi"
        '
        'colAptSimioseis
        '
        Me.colAptSimioseis.AppearanceCell.Font = CType(resources.GetObject("colAptSimioseis.AppearanceCell.Font"), System.Drawing.Font)
        Me.colAptSimioseis.AppearanceCell.Options.UseFont = True
        resources.ApplyResources(Me.colAptSimioseis, "colAptSimioseis")
        Me.colAptSimioseis.FieldName = "Simioseis"
        Me.colAptSimioseis.Name = "colAptSimioseis"
        '
        'colIDAstheni
        '
        Me.colIDAstheni.FieldName = "IDAstheni"
        Me.colIDAstheni.Name = "colIDAstheni"
        Me.colIDAstheni.OptionsColumn.ShowInCustomizationForm = False
        '
        'colAptKatastasi
        '
        Me.colAptKatastasi.AppearanceCell.Options.UseTextOptions = True
        Me.colAptKatastasi.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        resources.ApplyResources(Me.colAptKatastasi, "colAptKatastasi")
        Me.colAptKatastasi.FieldName = "Katastasi"
        Me.colAptKatastasi.MaxWidth = 109
        Me.colAptKatastasi.MinWidth = 109
        Me.colAptKatastasi.Name = "colAptKatastasi"
        '
        'colAptArVivlAsthenwn
        '
        resources.ApplyResources(Me.colAptArVivlAsthenwn, "colAptArVivlAsthenwn")
        Me.colAptArVivlAsthenwn.FieldName = "AR_VIVLIOU_ASTHENWN"
        Me.colAptArVivlAsthenwn.MaxWidth = 95
        Me.colAptArVivlAsthenwn.MinWidth = 95
        Me.colAptArVivlAsthenwn.Name = "colAptArVivlAsthenwn"
        '
        'txtChargesSum
        '
        resources.ApplyResources(Me.txtChargesSum, "txtChargesSum")
        Me.txtChargesSum.Name = "txtChargesSum"
        Me.txtChargesSum.ReadOnly = True
        '
        'txtPaymentsSum
        '
        resources.ApplyResources(Me.txtPaymentsSum, "txtPaymentsSum")
        Me.txtPaymentsSum.Name = "txtPaymentsSum"
        Me.txtPaymentsSum.ReadOnly = True
        '
        'txtSimioseis
        '
        Me.txtSimioseis.AcceptsReturn = True
        resources.ApplyResources(Me.txtSimioseis, "txtSimioseis")
        Me.txtSimioseis.Name = "txtSimioseis"
        '
        'txtGenisi
        '
        resources.ApplyResources(Me.txtGenisi, "txtGenisi")
        Me.txtGenisi.Name = "txtGenisi"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.GridCharges)
        Me.GroupBox3.Controls.Add(Me.btnDiscount)
        Me.GroupBox3.Controls.Add(Me.txtChargesSum)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.btnDeleteCharge)
        Me.GroupBox3.Controls.Add(Me.btnNewCharge)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'GridCharges
        '
        resources.ApplyResources(Me.GridCharges, "GridCharges")
        Me.GridCharges.DataSource = Me.ChargesDataSet1
        '
        'GridCharges.EmbeddedNavigator
        '
        Me.GridCharges.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("GridCharges.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.GridCharges.EmbeddedNavigator.Anchor = CType(resources.GetObject("GridCharges.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GridCharges.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("GridCharges.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.GridCharges.EmbeddedNavigator.ImeMode = CType(resources.GetObject("GridCharges.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GridCharges.EmbeddedNavigator.TextLocation = CType(resources.GetObject("GridCharges.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.GridCharges.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("GridCharges.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.GridCharges.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridCharges.LookAndFeel.UseWindowsXPTheme = True
        Me.GridCharges.MainView = Me.GridChargesView
        Me.GridCharges.MenuManager = Me.BarManager
        Me.GridCharges.Name = "GridCharges"
        Me.GridCharges.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridChargesView})
        '
        'ChargesDataSet1
        '
        Me.ChargesDataSet1.DataSetName = "ChargesDataSet"
        Me.ChargesDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ChargesDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridChargesView
        '
        Me.GridChargesView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChragesID, Me.colChragesTransactionDate, Me.colChragesTheValue, Me.colChragesRelatedTreatmentID, Me.colChragesNotes, Me.colChragesHost, Me.colChragesHostID})
        Me.GridChargesView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridChargesView.GridControl = Me.GridCharges
        Me.GridChargesView.Name = "GridChargesView"
        Me.GridChargesView.OptionsBehavior.Editable = False
        Me.GridChargesView.OptionsBehavior.ReadOnly = True
        Me.GridChargesView.OptionsCustomization.AllowColumnMoving = False
        Me.GridChargesView.OptionsCustomization.AllowFilter = False
        Me.GridChargesView.OptionsCustomization.AllowGroup = False
        Me.GridChargesView.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridChargesView.OptionsLayout.LayoutVersion = "21.3"
        Me.GridChargesView.OptionsMenu.EnableColumnMenu = False
        Me.GridChargesView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridChargesView.OptionsView.ShowGroupPanel = False
        Me.GridChargesView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colChragesTransactionDate, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colChragesID
        '
        Me.colChragesID.FieldName = "ID"
        Me.colChragesID.Name = "colChragesID"
        '
        'colChragesTransactionDate
        '
        Me.colChragesTransactionDate.AppearanceCell.Options.UseTextOptions = True
        Me.colChragesTransactionDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colChragesTransactionDate.AppearanceHeader.Options.UseTextOptions = True
        Me.colChragesTransactionDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.colChragesTransactionDate, "colChragesTransactionDate")
        Me.colChragesTransactionDate.FieldName = "TransactionDate"
        Me.colChragesTransactionDate.MaxWidth = 98
        Me.colChragesTransactionDate.MinWidth = 98
        Me.colChragesTransactionDate.Name = "colChragesTransactionDate"
        '
        'colChragesTheValue
        '
        Me.colChragesTheValue.AppearanceHeader.Options.UseTextOptions = True
        Me.colChragesTheValue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.colChragesTheValue, "colChragesTheValue")
        Me.colChragesTheValue.FieldName = "TheValue"
        Me.colChragesTheValue.MaxWidth = 100
        Me.colChragesTheValue.MinWidth = 100
        Me.colChragesTheValue.Name = "colChragesTheValue"
        '
        'colChragesRelatedTreatmentID
        '
        Me.colChragesRelatedTreatmentID.AppearanceCell.Options.UseTextOptions = True
        Me.colChragesRelatedTreatmentID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        resources.ApplyResources(Me.colChragesRelatedTreatmentID, "colChragesRelatedTreatmentID")
        Me.colChragesRelatedTreatmentID.FieldName = "RelatedTreatmentID"
        Me.colChragesRelatedTreatmentID.Name = "colChragesRelatedTreatmentID"
        '
        'colChragesNotes
        '
        Me.colChragesNotes.AppearanceCell.Font = CType(resources.GetObject("colChragesNotes.AppearanceCell.Font"), System.Drawing.Font)
        Me.colChragesNotes.AppearanceCell.Options.UseFont = True
        resources.ApplyResources(Me.colChragesNotes, "colChragesNotes")
        Me.colChragesNotes.FieldName = "Notes"
        Me.colChragesNotes.Name = "colChragesNotes"
        '
        'colChragesHost
        '
        Me.colChragesHost.FieldName = "Host"
        Me.colChragesHost.Name = "colChragesHost"
        '
        'colChragesHostID
        '
        Me.colChragesHostID.FieldName = "HostID"
        Me.colChragesHostID.Name = "colChragesHostID"
        '
        'btnDiscount
        '
        resources.ApplyResources(Me.btnDiscount, "btnDiscount")
        Me.btnDiscount.Name = "btnDiscount"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'btnDeleteCharge
        '
        resources.ApplyResources(Me.btnDeleteCharge, "btnDeleteCharge")
        Me.btnDeleteCharge.Name = "btnDeleteCharge"
        '
        'btnNewCharge
        '
        resources.ApplyResources(Me.btnNewCharge, "btnNewCharge")
        Me.btnNewCharge.Name = "btnNewCharge"
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.btnNewInvoice)
        Me.GroupBox4.Controls.Add(Me.txtPaymentsSum)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.btnDeletePayment)
        Me.GroupBox4.Controls.Add(Me.btnNewPayment)
        Me.GroupBox4.Controls.Add(Me.GridPayments)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'btnNewInvoice
        '
        resources.ApplyResources(Me.btnNewInvoice, "btnNewInvoice")
        Me.btnNewInvoice.Name = "btnNewInvoice"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'btnDeletePayment
        '
        resources.ApplyResources(Me.btnDeletePayment, "btnDeletePayment")
        Me.btnDeletePayment.Name = "btnDeletePayment"
        '
        'btnNewPayment
        '
        resources.ApplyResources(Me.btnNewPayment, "btnNewPayment")
        Me.btnNewPayment.Name = "btnNewPayment"
        '
        'GridPayments
        '
        resources.ApplyResources(Me.GridPayments, "GridPayments")
        Me.GridPayments.DataSource = Me.PaymentsDataset1
        '
        'GridPayments.EmbeddedNavigator
        '
        Me.GridPayments.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("GridPayments.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.GridPayments.EmbeddedNavigator.Anchor = CType(resources.GetObject("GridPayments.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GridPayments.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("GridPayments.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.GridPayments.EmbeddedNavigator.ImeMode = CType(resources.GetObject("GridPayments.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GridPayments.EmbeddedNavigator.TextLocation = CType(resources.GetObject("GridPayments.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.GridPayments.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("GridPayments.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.GridPayments.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridPayments.LookAndFeel.UseWindowsXPTheme = True
        Me.GridPayments.MainView = Me.GridPaymentsView
        Me.GridPayments.MenuManager = Me.BarManager
        Me.GridPayments.Name = "GridPayments"
        Me.GridPayments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridPaymentsView})
        '
        'PaymentsDataset1
        '
        Me.PaymentsDataset1.DataSetName = "PaymentsDataset"
        Me.PaymentsDataset1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.PaymentsDataset1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridPaymentsView
        '
        Me.GridPaymentsView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPaymentsID, Me.colPaymentsTransactionDate, Me.colPaymentsTheValue, Me.colPaymentsNotes, Me.colHost, Me.colHostID, Me.colARITHMOS_APODIKSIS})
        Me.GridPaymentsView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridPaymentsView.GridControl = Me.GridPayments
        Me.GridPaymentsView.Name = "GridPaymentsView"
        Me.GridPaymentsView.OptionsBehavior.Editable = False
        Me.GridPaymentsView.OptionsBehavior.ReadOnly = True
        Me.GridPaymentsView.OptionsCustomization.AllowColumnMoving = False
        Me.GridPaymentsView.OptionsCustomization.AllowFilter = False
        Me.GridPaymentsView.OptionsCustomization.AllowGroup = False
        Me.GridPaymentsView.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridPaymentsView.OptionsMenu.EnableColumnMenu = False
        Me.GridPaymentsView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridPaymentsView.OptionsView.ShowGroupPanel = False
        Me.GridPaymentsView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colPaymentsTransactionDate, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colPaymentsID
        '
        Me.colPaymentsID.FieldName = "ID"
        Me.colPaymentsID.Name = "colPaymentsID"
        Me.colPaymentsID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colPaymentsTransactionDate
        '
        resources.ApplyResources(Me.colPaymentsTransactionDate, "colPaymentsTransactionDate")
        Me.colPaymentsTransactionDate.FieldName = "TransactionDate"
        Me.colPaymentsTransactionDate.MaxWidth = 98
        Me.colPaymentsTransactionDate.MinWidth = 98
        Me.colPaymentsTransactionDate.Name = "colPaymentsTransactionDate"
        '
        'colPaymentsTheValue
        '
        Me.colPaymentsTheValue.AppearanceHeader.Options.UseTextOptions = True
        Me.colPaymentsTheValue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.colPaymentsTheValue, "colPaymentsTheValue")
        Me.colPaymentsTheValue.FieldName = "TheValue"
        Me.colPaymentsTheValue.MaxWidth = 100
        Me.colPaymentsTheValue.MinWidth = 100
        Me.colPaymentsTheValue.Name = "colPaymentsTheValue"
        '
        'colPaymentsNotes
        '
        resources.ApplyResources(Me.colPaymentsNotes, "colPaymentsNotes")
        Me.colPaymentsNotes.FieldName = "Notes"
        Me.colPaymentsNotes.Name = "colPaymentsNotes"
        '
        'colHost
        '
        Me.colHost.FieldName = "Host"
        Me.colHost.Name = "colHost"
        Me.colHost.OptionsColumn.ShowInCustomizationForm = False
        '
        'colHostID
        '
        Me.colHostID.FieldName = "HostID"
        Me.colHostID.Name = "colHostID"
        Me.colHostID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colARITHMOS_APODIKSIS
        '
        Me.colARITHMOS_APODIKSIS.AppearanceCell.Options.UseTextOptions = True
        Me.colARITHMOS_APODIKSIS.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colARITHMOS_APODIKSIS.AppearanceHeader.Options.UseTextOptions = True
        Me.colARITHMOS_APODIKSIS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.colARITHMOS_APODIKSIS, "colARITHMOS_APODIKSIS")
        Me.colARITHMOS_APODIKSIS.FieldName = "ARITHMOS_APODIKSIS"
        Me.colARITHMOS_APODIKSIS.MaxWidth = 85
        Me.colARITHMOS_APODIKSIS.MinWidth = 85
        Me.colARITHMOS_APODIKSIS.Name = "colARITHMOS_APODIKSIS"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPageIstorikoAdv)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPageEikonesSimeioseis)
        Me.TabControl1.Controls.Add(Me.TabPagePerio)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.lblPeriemfyIstoriko)
        Me.TabPage1.Controls.Add(Me.lblPeriodontIstoriko)
        Me.TabPage1.Controls.Add(Me.txtAMKA)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.cboTheraponIatros)
        Me.TabPage1.Controls.Add(Me.lblTheraponIatros)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.LookUpMitronimo)
        Me.TabPage1.Controls.Add(Me.LookUpSistisas)
        Me.TabPage1.Controls.Add(Me.LookUpEpagelma)
        Me.TabPage1.Controls.Add(Me.LookUpTK)
        Me.TabPage1.Controls.Add(Me.LookUpPoli)
        Me.TabPage1.Controls.Add(Me.LookUpNomosPerioxi)
        Me.TabPage1.Controls.Add(Me.LookUpDieftinsi)
        Me.TabPage1.Controls.Add(Me.LookUpPatronimo)
        Me.TabPage1.Controls.Add(Me.LookUpOnoma)
        Me.TabPage1.Controls.Add(Me.LookUpEponimo)
        Me.TabPage1.Controls.Add(Me.CtlPicPatient)
        Me.TabPage1.Controls.Add(Me.txtAFM)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.lblOdontIstoriko)
        Me.TabPage1.Controls.Add(Me.lblIatrikoIstoriko)
        Me.TabPage1.Controls.Add(Me.txtHlikiaAstheni)
        Me.TabPage1.Controls.Add(Me.cboAsfalistikoTameio)
        Me.TabPage1.Controls.Add(Me.cboFylo)
        Me.TabPage1.Controls.Add(Me.txtSimioseis)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.txtGenisi)
        Me.TabPage1.Controls.Add(Me.txtTaftotita)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.txtTil4)
        Me.TabPage1.Controls.Add(Me.txtTil3)
        Me.TabPage1.Controls.Add(Me.txtTil2)
        Me.TabPage1.Controls.Add(Me.txtTil1)
        Me.TabPage1.Controls.Add(Me.txtIstoselida)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.lblPerTil3)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.lblPerTil1)
        Me.TabPage1.Controls.Add(Me.lblPerTil4)
        Me.TabPage1.Controls.Add(Me.lblPerTil2)
        Me.TabPage1.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'lblPeriemfyIstoriko
        '
        resources.ApplyResources(Me.lblPeriemfyIstoriko, "lblPeriemfyIstoriko")
        Me.lblPeriemfyIstoriko.AutoEllipsis = True
        Me.lblPeriemfyIstoriko.BackColor = System.Drawing.Color.Orange
        Me.lblPeriemfyIstoriko.ForeColor = System.Drawing.Color.White
        Me.lblPeriemfyIstoriko.Name = "lblPeriemfyIstoriko"
        '
        'lblPeriodontIstoriko
        '
        resources.ApplyResources(Me.lblPeriodontIstoriko, "lblPeriodontIstoriko")
        Me.lblPeriodontIstoriko.AutoEllipsis = True
        Me.lblPeriodontIstoriko.BackColor = System.Drawing.Color.Orange
        Me.lblPeriodontIstoriko.ForeColor = System.Drawing.Color.White
        Me.lblPeriodontIstoriko.Name = "lblPeriodontIstoriko"
        '
        'txtAMKA
        '
        resources.ApplyResources(Me.txtAMKA, "txtAMKA")
        Me.txtAMKA.Name = "txtAMKA"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'cboTheraponIatros
        '
        resources.ApplyResources(Me.cboTheraponIatros, "cboTheraponIatros")
        Me.cboTheraponIatros.MenuManager = Me.BarManager
        Me.cboTheraponIatros.Name = "cboTheraponIatros"
        Me.cboTheraponIatros.Properties.ActionButtonIndex = 1
        Me.cboTheraponIatros.Properties.AutoHeight = CType(resources.GetObject("cboTheraponIatros.Properties.AutoHeight"), Boolean)
        Me.cboTheraponIatros.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboTheraponIatros.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines), resources.GetString("cboTheraponIatros.Properties.Buttons1"), CType(resources.GetObject("cboTheraponIatros.Properties.Buttons2"), Integer), CType(resources.GetObject("cboTheraponIatros.Properties.Buttons3"), Boolean), CType(resources.GetObject("cboTheraponIatros.Properties.Buttons4"), Boolean), CType(resources.GetObject("cboTheraponIatros.Properties.Buttons5"), Boolean), CType(resources.GetObject("cboTheraponIatros.Properties.Buttons6"), DevExpress.XtraEditors.ImageLocation), CType(resources.GetObject("cboTheraponIatros.Properties.Buttons7"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, resources.GetString("cboTheraponIatros.Properties.Buttons8"), resources.GetObject("cboTheraponIatros.Properties.Buttons9"), CType(resources.GetObject("cboTheraponIatros.Properties.Buttons10"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("cboTheraponIatros.Properties.Buttons11"), Boolean)), New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboTheraponIatros.Properties.Buttons12"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboTheraponIatros.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cboTheraponIatros.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.cboTheraponIatros.Properties.NullValuePrompt = resources.GetString("cboTheraponIatros.Properties.NullValuePrompt")
        Me.cboTheraponIatros.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'lblTheraponIatros
        '
        resources.ApplyResources(Me.lblTheraponIatros, "lblTheraponIatros")
        Me.lblTheraponIatros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTheraponIatros.Name = "lblTheraponIatros"
        Me.ToolTip.SetToolTip(Me.lblTheraponIatros, resources.GetString("lblTheraponIatros.ToolTip"))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'LookUpMitronimo
        '
        resources.ApplyResources(Me.LookUpMitronimo, "LookUpMitronimo")
        Me.LookUpMitronimo.MenuManager = Me.BarManager
        Me.LookUpMitronimo.Name = "LookUpMitronimo"
        Me.LookUpMitronimo.Properties.AutoHeight = CType(resources.GetObject("LookUpMitronimo.Properties.AutoHeight"), Boolean)
        Me.LookUpMitronimo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpMitronimo.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpMitronimo.Properties.CaseSensitiveSearch = True
        Me.LookUpMitronimo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpMitronimo.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpMitronimo.Properties.MaxLength = 50
        Me.LookUpMitronimo.Properties.NullText = resources.GetString("LookUpMitronimo.Properties.NullText")
        Me.LookUpMitronimo.Properties.NullValuePrompt = resources.GetString("LookUpMitronimo.Properties.NullValuePrompt")
        Me.LookUpMitronimo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'LookUpSistisas
        '
        resources.ApplyResources(Me.LookUpSistisas, "LookUpSistisas")
        Me.LookUpSistisas.MenuManager = Me.BarManager
        Me.LookUpSistisas.Name = "LookUpSistisas"
        Me.LookUpSistisas.Properties.AutoHeight = CType(resources.GetObject("LookUpSistisas.Properties.AutoHeight"), Boolean)
        Me.LookUpSistisas.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpSistisas.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpSistisas.Properties.CaseSensitiveSearch = True
        Me.LookUpSistisas.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpSistisas.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpSistisas.Properties.MaxLength = 45
        Me.LookUpSistisas.Properties.NullText = resources.GetString("LookUpSistisas.Properties.NullText")
        Me.LookUpSistisas.Properties.NullValuePrompt = resources.GetString("LookUpSistisas.Properties.NullValuePrompt")
        Me.LookUpSistisas.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'LookUpEpagelma
        '
        resources.ApplyResources(Me.LookUpEpagelma, "LookUpEpagelma")
        Me.LookUpEpagelma.MenuManager = Me.BarManager
        Me.LookUpEpagelma.Name = "LookUpEpagelma"
        Me.LookUpEpagelma.Properties.AutoHeight = CType(resources.GetObject("LookUpEpagelma.Properties.AutoHeight"), Boolean)
        Me.LookUpEpagelma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpEpagelma.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpEpagelma.Properties.CaseSensitiveSearch = True
        Me.LookUpEpagelma.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpEpagelma.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpEpagelma.Properties.MaxLength = 50
        Me.LookUpEpagelma.Properties.NullText = resources.GetString("LookUpEpagelma.Properties.NullText")
        Me.LookUpEpagelma.Properties.NullValuePrompt = resources.GetString("LookUpEpagelma.Properties.NullValuePrompt")
        Me.LookUpEpagelma.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'LookUpTK
        '
        resources.ApplyResources(Me.LookUpTK, "LookUpTK")
        Me.LookUpTK.MenuManager = Me.BarManager
        Me.LookUpTK.Name = "LookUpTK"
        Me.LookUpTK.Properties.AutoHeight = CType(resources.GetObject("LookUpTK.Properties.AutoHeight"), Boolean)
        Me.LookUpTK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpTK.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpTK.Properties.CaseSensitiveSearch = True
        Me.LookUpTK.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpTK.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpTK.Properties.MaxLength = 6
        Me.LookUpTK.Properties.NullText = resources.GetString("LookUpTK.Properties.NullText")
        Me.LookUpTK.Properties.NullValuePrompt = resources.GetString("LookUpTK.Properties.NullValuePrompt")
        Me.LookUpTK.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'LookUpPoli
        '
        resources.ApplyResources(Me.LookUpPoli, "LookUpPoli")
        Me.LookUpPoli.MenuManager = Me.BarManager
        Me.LookUpPoli.Name = "LookUpPoli"
        Me.LookUpPoli.Properties.AutoHeight = CType(resources.GetObject("LookUpPoli.Properties.AutoHeight"), Boolean)
        Me.LookUpPoli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpPoli.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpPoli.Properties.CaseSensitiveSearch = True
        Me.LookUpPoli.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpPoli.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpPoli.Properties.MaxLength = 30
        Me.LookUpPoli.Properties.NullText = resources.GetString("LookUpPoli.Properties.NullText")
        Me.LookUpPoli.Properties.NullValuePrompt = resources.GetString("LookUpPoli.Properties.NullValuePrompt")
        Me.LookUpPoli.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'LookUpNomosPerioxi
        '
        resources.ApplyResources(Me.LookUpNomosPerioxi, "LookUpNomosPerioxi")
        Me.LookUpNomosPerioxi.MenuManager = Me.BarManager
        Me.LookUpNomosPerioxi.Name = "LookUpNomosPerioxi"
        Me.LookUpNomosPerioxi.Properties.AutoHeight = CType(resources.GetObject("LookUpNomosPerioxi.Properties.AutoHeight"), Boolean)
        Me.LookUpNomosPerioxi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpNomosPerioxi.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpNomosPerioxi.Properties.CaseSensitiveSearch = True
        Me.LookUpNomosPerioxi.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpNomosPerioxi.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpNomosPerioxi.Properties.MaxLength = 20
        Me.LookUpNomosPerioxi.Properties.NullText = resources.GetString("LookUpNomosPerioxi.Properties.NullText")
        Me.LookUpNomosPerioxi.Properties.NullValuePrompt = resources.GetString("LookUpNomosPerioxi.Properties.NullValuePrompt")
        Me.LookUpNomosPerioxi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'LookUpDieftinsi
        '
        resources.ApplyResources(Me.LookUpDieftinsi, "LookUpDieftinsi")
        Me.LookUpDieftinsi.MenuManager = Me.BarManager
        Me.LookUpDieftinsi.Name = "LookUpDieftinsi"
        Me.LookUpDieftinsi.Properties.AutoHeight = CType(resources.GetObject("LookUpDieftinsi.Properties.AutoHeight"), Boolean)
        Me.LookUpDieftinsi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpDieftinsi.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpDieftinsi.Properties.CaseSensitiveSearch = True
        Me.LookUpDieftinsi.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpDieftinsi.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpDieftinsi.Properties.MaxLength = 120
        Me.LookUpDieftinsi.Properties.NullText = resources.GetString("LookUpDieftinsi.Properties.NullText")
        Me.LookUpDieftinsi.Properties.NullValuePrompt = resources.GetString("LookUpDieftinsi.Properties.NullValuePrompt")
        Me.LookUpDieftinsi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'LookUpPatronimo
        '
        resources.ApplyResources(Me.LookUpPatronimo, "LookUpPatronimo")
        Me.LookUpPatronimo.MenuManager = Me.BarManager
        Me.LookUpPatronimo.Name = "LookUpPatronimo"
        Me.LookUpPatronimo.Properties.AutoHeight = CType(resources.GetObject("LookUpPatronimo.Properties.AutoHeight"), Boolean)
        Me.LookUpPatronimo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpPatronimo.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpPatronimo.Properties.CaseSensitiveSearch = True
        Me.LookUpPatronimo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpPatronimo.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpPatronimo.Properties.MaxLength = 15
        Me.LookUpPatronimo.Properties.NullText = resources.GetString("LookUpPatronimo.Properties.NullText")
        Me.LookUpPatronimo.Properties.NullValuePrompt = resources.GetString("LookUpPatronimo.Properties.NullValuePrompt")
        Me.LookUpPatronimo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'LookUpOnoma
        '
        resources.ApplyResources(Me.LookUpOnoma, "LookUpOnoma")
        Me.LookUpOnoma.MenuManager = Me.BarManager
        Me.LookUpOnoma.Name = "LookUpOnoma"
        Me.LookUpOnoma.Properties.AutoHeight = CType(resources.GetObject("LookUpOnoma.Properties.AutoHeight"), Boolean)
        Me.LookUpOnoma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpOnoma.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpOnoma.Properties.CaseSensitiveSearch = True
        Me.LookUpOnoma.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpOnoma.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpOnoma.Properties.MaxLength = 40
        Me.LookUpOnoma.Properties.NullText = resources.GetString("LookUpOnoma.Properties.NullText")
        Me.LookUpOnoma.Properties.NullValuePrompt = resources.GetString("LookUpOnoma.Properties.NullValuePrompt")
        Me.LookUpOnoma.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'LookUpEponimo
        '
        resources.ApplyResources(Me.LookUpEponimo, "LookUpEponimo")
        Me.LookUpEponimo.MenuManager = Me.BarManager
        Me.LookUpEponimo.Name = "LookUpEponimo"
        Me.LookUpEponimo.Properties.AutoHeight = CType(resources.GetObject("LookUpEponimo.Properties.AutoHeight"), Boolean)
        Me.LookUpEponimo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LookUpEponimo.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LookUpEponimo.Properties.CaseSensitiveSearch = True
        Me.LookUpEponimo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookUpEponimo.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.LookUpEponimo.Properties.MaxLength = 30
        Me.LookUpEponimo.Properties.NullText = resources.GetString("LookUpEponimo.Properties.NullText")
        Me.LookUpEponimo.Properties.NullValuePrompt = resources.GetString("LookUpEponimo.Properties.NullValuePrompt")
        Me.LookUpEponimo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'CtlPicPatient
        '
        Me.CtlPicPatient.AcceptOnlyImages = False
        resources.ApplyResources(Me.CtlPicPatient, "CtlPicPatient")
        Me.CtlPicPatient.isImage = True
        Me.CtlPicPatient.Name = "CtlPicPatient"
        Me.CtlPicPatient.SelectedFile = Nothing
        '
        'txtAFM
        '
        resources.ApplyResources(Me.txtAFM, "txtAFM")
        Me.txtAFM.Name = "txtAFM"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'lblOdontIstoriko
        '
        resources.ApplyResources(Me.lblOdontIstoriko, "lblOdontIstoriko")
        Me.lblOdontIstoriko.BackColor = System.Drawing.Color.Orange
        Me.lblOdontIstoriko.ForeColor = System.Drawing.Color.White
        Me.lblOdontIstoriko.Name = "lblOdontIstoriko"
        '
        'lblIatrikoIstoriko
        '
        resources.ApplyResources(Me.lblIatrikoIstoriko, "lblIatrikoIstoriko")
        Me.lblIatrikoIstoriko.BackColor = System.Drawing.Color.Red
        Me.lblIatrikoIstoriko.ForeColor = System.Drawing.Color.White
        Me.lblIatrikoIstoriko.Name = "lblIatrikoIstoriko"
        '
        'txtHlikiaAstheni
        '
        resources.ApplyResources(Me.txtHlikiaAstheni, "txtHlikiaAstheni")
        Me.txtHlikiaAstheni.Name = "txtHlikiaAstheni"
        Me.txtHlikiaAstheni.ReadOnly = True
        '
        'cboAsfalistikoTameio
        '
        resources.ApplyResources(Me.cboAsfalistikoTameio, "cboAsfalistikoTameio")
        Me.cboAsfalistikoTameio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAsfalistikoTameio.Name = "cboAsfalistikoTameio"
        '
        'cboFylo
        '
        resources.ApplyResources(Me.cboFylo, "cboFylo")
        Me.cboFylo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFylo.Name = "cboFylo"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.ControlLightLight
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'txtTaftotita
        '
        resources.ApplyResources(Me.txtTaftotita, "txtTaftotita")
        Me.txtTaftotita.Name = "txtTaftotita"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'txtTil4
        '
        resources.ApplyResources(Me.txtTil4, "txtTil4")
        Me.txtTil4.Name = "txtTil4"
        '
        'txtTil3
        '
        resources.ApplyResources(Me.txtTil3, "txtTil3")
        Me.txtTil3.Name = "txtTil3"
        '
        'txtTil2
        '
        resources.ApplyResources(Me.txtTil2, "txtTil2")
        Me.txtTil2.Name = "txtTil2"
        '
        'txtIstoselida
        '
        resources.ApplyResources(Me.txtIstoselida, "txtIstoselida")
        Me.txtIstoselida.Name = "txtIstoselida"
        '
        'txtEmail
        '
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.Name = "txtEmail"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'lblPerTil3
        '
        resources.ApplyResources(Me.lblPerTil3, "lblPerTil3")
        Me.lblPerTil3.Name = "lblPerTil3"
        '
        'lblPerTil1
        '
        resources.ApplyResources(Me.lblPerTil1, "lblPerTil1")
        Me.lblPerTil1.Name = "lblPerTil1"
        '
        'lblPerTil4
        '
        resources.ApplyResources(Me.lblPerTil4, "lblPerTil4")
        Me.lblPerTil4.Controls.Add(Me._TelephonesCtl_Toolbars_Dock_Area_Left)
        Me.lblPerTil4.Controls.Add(Me._TelephonesCtl_Toolbars_Dock_Area_Right)
        Me.lblPerTil4.Controls.Add(Me._TelephonesCtl_Toolbars_Dock_Area_Top)
        Me.lblPerTil4.Controls.Add(Me._TelephonesCtl_Toolbars_Dock_Area_Bottom)
        Me.lblPerTil4.Name = "lblPerTil4"
        '
        '_TelephonesCtl_Toolbars_Dock_Area_Left
        '
        Me._TelephonesCtl_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._TelephonesCtl_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._TelephonesCtl_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me._TelephonesCtl_Toolbars_Dock_Area_Left, "_TelephonesCtl_Toolbars_Dock_Area_Left")
        Me._TelephonesCtl_Toolbars_Dock_Area_Left.Name = "_TelephonesCtl_Toolbars_Dock_Area_Left"
        '
        '_TelephonesCtl_Toolbars_Dock_Area_Right
        '
        Me._TelephonesCtl_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._TelephonesCtl_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._TelephonesCtl_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me._TelephonesCtl_Toolbars_Dock_Area_Right, "_TelephonesCtl_Toolbars_Dock_Area_Right")
        Me._TelephonesCtl_Toolbars_Dock_Area_Right.Name = "_TelephonesCtl_Toolbars_Dock_Area_Right"
        '
        '_TelephonesCtl_Toolbars_Dock_Area_Top
        '
        Me._TelephonesCtl_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._TelephonesCtl_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._TelephonesCtl_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me._TelephonesCtl_Toolbars_Dock_Area_Top, "_TelephonesCtl_Toolbars_Dock_Area_Top")
        Me._TelephonesCtl_Toolbars_Dock_Area_Top.Name = "_TelephonesCtl_Toolbars_Dock_Area_Top"
        '
        '_TelephonesCtl_Toolbars_Dock_Area_Bottom
        '
        Me._TelephonesCtl_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._TelephonesCtl_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._TelephonesCtl_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me._TelephonesCtl_Toolbars_Dock_Area_Bottom, "_TelephonesCtl_Toolbars_Dock_Area_Bottom")
        Me._TelephonesCtl_Toolbars_Dock_Area_Bottom.Name = "_TelephonesCtl_Toolbars_Dock_Area_Bottom"
        '
        'lblPerTil2
        '
        resources.ApplyResources(Me.lblPerTil2, "lblPerTil2")
        Me.lblPerTil2.Name = "lblPerTil2"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'TabPageIstorikoAdv
        '
        Me.TabPageIstorikoAdv.Controls.Add(Me.CtlIstorikoAstheni1)
        resources.ApplyResources(Me.TabPageIstorikoAdv, "TabPageIstorikoAdv")
        Me.TabPageIstorikoAdv.Name = "TabPageIstorikoAdv"
        Me.TabPageIstorikoAdv.UseVisualStyleBackColor = True
        '
        'CtlIstorikoAstheni1
        '
        Me.CtlIstorikoAstheni1.Asthenis = Nothing
        resources.ApplyResources(Me.CtlIstorikoAstheni1, "CtlIstorikoAstheni1")
        Me.CtlIstorikoAstheni1.Name = "CtlIstorikoAstheni1"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.txtChargesPaymentsSum)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'TabPageEikonesSimeioseis
        '
        Me.TabPageEikonesSimeioseis.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabPageEikonesSimeioseis.Controls.Add(Me.CtlImageScanAndBrowse1)
        resources.ApplyResources(Me.TabPageEikonesSimeioseis, "TabPageEikonesSimeioseis")
        Me.TabPageEikonesSimeioseis.Name = "TabPageEikonesSimeioseis"
        '
        'CtlImageScanAndBrowse1
        '
        resources.ApplyResources(Me.CtlImageScanAndBrowse1, "CtlImageScanAndBrowse1")
        Me.CtlImageScanAndBrowse1.Name = "CtlImageScanAndBrowse1"
        '
        'TabPagePerio
        '
        Me.TabPagePerio.BackColor = System.Drawing.Color.White
        Me.TabPagePerio.Controls.Add(Me.CtlPerio1)
        resources.ApplyResources(Me.TabPagePerio, "TabPagePerio")
        Me.TabPagePerio.Name = "TabPagePerio"
        '
        'CtlPerio1
        '
        resources.ApplyResources(Me.CtlPerio1, "CtlPerio1")
        Me.CtlPerio1.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.CtlPerio1.Name = "CtlPerio1"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.Controls.Add(Me.TabControlTreatAndPerio)
        Me.TabPage6.Controls.Add(Me.picPanel)
        Me.TabPage6.Controls.Add(Me.GroupBox5)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        '
        'TabControlTreatAndPerio
        '
        resources.ApplyResources(Me.TabControlTreatAndPerio, "TabControlTreatAndPerio")
        Me.TabControlTreatAndPerio.Controls.Add(Me.tabLeptomeriesTherapeias)
        Me.TabControlTreatAndPerio.Controls.Add(Me.tabPeriodontogramma)
        Me.TabControlTreatAndPerio.Name = "TabControlTreatAndPerio"
        Me.TabControlTreatAndPerio.SelectedIndex = 0
        '
        'tabLeptomeriesTherapeias
        '
        Me.tabLeptomeriesTherapeias.BackColor = System.Drawing.Color.White
        Me.tabLeptomeriesTherapeias.Controls.Add(Me.CtlPatientTreatment1)
        Me.tabLeptomeriesTherapeias.Controls.Add(Me.chShowTreatmentWorks)
        resources.ApplyResources(Me.tabLeptomeriesTherapeias, "tabLeptomeriesTherapeias")
        Me.tabLeptomeriesTherapeias.Name = "tabLeptomeriesTherapeias"
        '
        'CtlPatientTreatment1
        '
        resources.ApplyResources(Me.CtlPatientTreatment1, "CtlPatientTreatment1")
        Me.CtlPatientTreatment1.CtlReady = False
        Me.CtlPatientTreatment1.DefaultTreatmentCategory = CType(0, MainWrk.modEnums.TreatmentCategory)
        Me.CtlPatientTreatment1.FirstRun = True
        Me.CtlPatientTreatment1.LoadingData = False
        Me.CtlPatientTreatment1.Name = "CtlPatientTreatment1"
        Me.CtlPatientTreatment1.PatientID = Nothing
        Me.CtlPatientTreatment1.SelectedAltTreatDescription = Nothing
        '
        'chShowTreatmentWorks
        '
        resources.ApplyResources(Me.chShowTreatmentWorks, "chShowTreatmentWorks")
        Me.chShowTreatmentWorks.AutoEllipsis = True
        Me.chShowTreatmentWorks.Name = "chShowTreatmentWorks"
        Me.chShowTreatmentWorks.UseVisualStyleBackColor = True
        '
        'tabPeriodontogramma
        '
        Me.tabPeriodontogramma.BackColor = System.Drawing.Color.White
        Me.tabPeriodontogramma.Controls.Add(Me.cboPerioExams)
        Me.tabPeriodontogramma.Controls.Add(Me.Label20)
        Me.tabPeriodontogramma.Controls.Add(Me.chShowPerio)
        resources.ApplyResources(Me.tabPeriodontogramma, "tabPeriodontogramma")
        Me.tabPeriodontogramma.Name = "tabPeriodontogramma"
        '
        'cboPerioExams
        '
        resources.ApplyResources(Me.cboPerioExams, "cboPerioExams")
        Me.cboPerioExams.Name = "cboPerioExams"
        Me.cboPerioExams.Properties.AutoHeight = CType(resources.GetObject("cboPerioExams.Properties.AutoHeight"), Boolean)
        Me.cboPerioExams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboPerioExams.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboPerioExams.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cboPerioExams.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.cboPerioExams.Properties.NullValuePrompt = resources.GetString("cboPerioExams.Properties.NullValuePrompt")
        Me.cboPerioExams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'chShowPerio
        '
        resources.ApplyResources(Me.chShowPerio, "chShowPerio")
        Me.chShowPerio.AutoEllipsis = True
        Me.chShowPerio.Name = "chShowPerio"
        Me.chShowPerio.UseVisualStyleBackColor = True
        '
        'picPanel
        '
        resources.ApplyResources(Me.picPanel, "picPanel")
        Me.picPanel.Controls.Add(Me.PicCanvas)
        Me.picPanel.Name = "picPanel"
        '
        'PicCanvas
        '
        resources.ApplyResources(Me.PicCanvas, "PicCanvas")
        Me.PicCanvas.Name = "PicCanvas"
        Me.PicCanvas.TabStop = False
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.cboTreatmentWork)
        Me.GroupBox5.Controls.Add(Me.cboTreatmentCategory)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.lblToothInfo)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'cboTreatmentWork
        '
        resources.ApplyResources(Me.cboTreatmentWork, "cboTreatmentWork")
        Me.cboTreatmentWork.MenuManager = Me.BarManager
        Me.cboTreatmentWork.Name = "cboTreatmentWork"
        Me.cboTreatmentWork.Properties.ActionButtonIndex = 1
        Me.cboTreatmentWork.Properties.AutoHeight = CType(resources.GetObject("cboTreatmentWork.Properties.AutoHeight"), Boolean)
        Me.cboTreatmentWork.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton, New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboTreatmentWork.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboTreatmentWork.Properties.DropDownRows = 20
        Me.cboTreatmentWork.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cboTreatmentWork.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.cboTreatmentWork.Properties.NullValuePrompt = resources.GetString("cboTreatmentWork.Properties.NullValuePrompt")
        Me.cboTreatmentWork.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'cboTreatmentCategory
        '
        resources.ApplyResources(Me.cboTreatmentCategory, "cboTreatmentCategory")
        Me.cboTreatmentCategory.MenuManager = Me.BarManager
        Me.cboTreatmentCategory.Name = "cboTreatmentCategory"
        Me.cboTreatmentCategory.Properties.ActionButtonIndex = 1
        Me.cboTreatmentCategory.Properties.AutoHeight = CType(resources.GetObject("cboTreatmentCategory.Properties.AutoHeight"), Boolean)
        Me.cboTreatmentCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton, New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboTreatmentCategory.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboTreatmentCategory.Properties.DropDownRows = 10
        Me.cboTreatmentCategory.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cboTreatmentCategory.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.cboTreatmentCategory.Properties.NullValuePrompt = resources.GetString("cboTreatmentCategory.Properties.NullValuePrompt")
        Me.cboTreatmentCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'lblToothInfo
        '
        resources.ApplyResources(Me.lblToothInfo, "lblToothInfo")
        Me.lblToothInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblToothInfo.Name = "lblToothInfo"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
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
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'RandevouOleDbDataAdapter
        '
        '
        'OleDbDeleteCommand1
        '
        '
        'OleDbConnection1
        '
        '
        'OleDbInsertCommand1
        '
        '
        'OleDbSelectCommand1
        '
        '
        'OleDbUpdateCommand1
        '
        '
        'frmAsthenis_Fill_Panel
        '
        Me.frmAsthenis_Fill_Panel.Controls.Add(Me.btnClose)
        Me.frmAsthenis_Fill_Panel.Controls.Add(Me.btnDelete)
        Me.frmAsthenis_Fill_Panel.Controls.Add(Me.btnSave)
        Me.frmAsthenis_Fill_Panel.Controls.Add(Me.TabControl1)
        Me.frmAsthenis_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.frmAsthenis_Fill_Panel, "frmAsthenis_Fill_Panel")
        Me.frmAsthenis_Fill_Panel.Name = "frmAsthenis_Fill_Panel"
        '
        'ChargesOleDbDataAdapter
        '
        '
        'OleDbSelectCommand2
        '
        '
        'PaymentsOleDbDataAdapter
        '
        '
        'OleDbSelectCommand3
        '
        '
        'RecallsOleDbDataAdapter
        '
        '
        'OleDbSelectCommand4
        '
        '
        'RecallsOleDBDataAdapter2
        '
        '
        'OleDbSelectCommand5
        '
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'RecallsDataset
        '
        Me.RecallsDataset.DataSetName = "RecallsDataset"
        Me.RecallsDataset.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.RecallsDataset.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PopupMenuTreatment
        '
        Me.PopupMenuTreatment.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemApoptosiAnatoli), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemDontiAllagiSe), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItemNeogilosFragmos, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItemMeiktosFragmos), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItemMonimosFragmos), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonProteinomenoSxedioThrerapeias, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItemFreezeTreatment, True)})
        Me.PopupMenuTreatment.Manager = Me.BarManager
        Me.PopupMenuTreatment.Name = "PopupMenuTreatment"
        '
        'frmAsthenis
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.frmAsthenis_Fill_Panel)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.HelpButton = True
        Me.Name = "frmAsthenis"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GridRecallsV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecallsDataSet21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRecallsViewV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumPaymentRecallDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumRecallDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GridRandevouV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Randevou1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRandevouViewV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.GridCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChargesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridChargesView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.GridPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaymentsDataset1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridPaymentsView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.cboTheraponIatros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpMitronimo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpSistisas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpEpagelma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpTK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpPoli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpNomosPerioxi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpDieftinsi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpPatronimo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpOnoma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpEponimo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lblPerTil4.ResumeLayout(False)
        Me.TabPageIstorikoAdv.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPageEikonesSimeioseis.ResumeLayout(False)
        Me.TabPagePerio.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabControlTreatAndPerio.ResumeLayout(False)
        Me.tabLeptomeriesTherapeias.ResumeLayout(False)
        Me.tabPeriodontogramma.ResumeLayout(False)
        Me.tabPeriodontogramma.PerformLayout()
        CType(Me.cboPerioExams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picPanel.ResumeLayout(False)
        CType(Me.PicCanvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.cboTreatmentWork.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTreatmentCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAsthenis_Fill_Panel.ResumeLayout(False)
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecallsDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuTreatment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
