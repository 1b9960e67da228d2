Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtChanBaseMsg = New System.Windows.Forms.TextBox
        Me.RichBaseStatusMonitor = New System.Windows.Forms.RichTextBox
        Me.btnStatusDisconnect = New System.Windows.Forms.Button
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblMeldeRio = New System.Windows.Forms.Label
        Me.txtChanBaseMsgBULK = New System.Windows.Forms.TextBox
        Me.RichBaseStatusMonitorBULK = New System.Windows.Forms.RichTextBox
        Me.btnStatusDisconnectBULK = New System.Windows.Forms.Button
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtBaseChannelMsg = New System.Windows.Forms.TextBox
        Me.lstBaseChannelUsers = New System.Windows.Forms.ListBox
        Me.RichBaseChannelMonitor = New System.Windows.Forms.RichTextBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnPrivateClose = New System.Windows.Forms.Button
        Me.txtBasePrivateMsg = New System.Windows.Forms.TextBox
        Me.RichBasePrivateMonitor = New System.Windows.Forms.RichTextBox
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarTool1 = New DevExpress.XtraBars.Bar
        Me.BarPatients = New DevExpress.XtraBars.BarButtonItem
        Me.BarAppointments = New DevExpress.XtraBars.BarButtonItem
        Me.BarInvoices = New DevExpress.XtraBars.BarButtonItem
        Me.BarRecalls = New DevExpress.XtraBars.BarButtonItem
        Me.BarImagesAndScan = New DevExpress.XtraBars.BarButtonItem
        Me.BarEsodaEksoda = New DevExpress.XtraBars.BarButtonItem
        Me.BarEortologio = New DevExpress.XtraBars.BarButtonItem
        Me.BarMainMenu = New DevExpress.XtraBars.Bar
        Me.barArxeio = New DevExpress.XtraBars.BarSubItem
        Me.BarPlirofories_Iatriou = New DevExpress.XtraBars.BarButtonItem
        Me.BarUserPermissions = New DevExpress.XtraBars.BarButtonItem
        Me.BarExportData = New DevExpress.XtraBars.BarButtonItem
        Me.BarBackup = New DevExpress.XtraBars.BarButtonItem
        Me.BarRestore = New DevExpress.XtraBars.BarButtonItem
        Me.BarCompact = New DevExpress.XtraBars.BarButtonItem
        Me.BarExit = New DevExpress.XtraBars.BarButtonItem
        Me.BarEpeksergasia = New DevExpress.XtraBars.BarSubItem
        Me.BarContacts = New DevExpress.XtraBars.BarButtonItem
        Me.BarOdontotexnites = New DevExpress.XtraBars.BarButtonItem
        Me.BarPromitheftes = New DevExpress.XtraBars.BarButtonItem
        Me.BarExtras = New DevExpress.XtraBars.BarSubItem
        Me.BarOdontiatrikesErgasies = New DevExpress.XtraBars.BarButtonItem
        Me.BarTreatmentCategories = New DevExpress.XtraBars.BarButtonItem
        Me.BarFarmaka = New DevExpress.XtraBars.BarButtonItem
        Me.BarAsfalistikoiForeis = New DevExpress.XtraBars.BarButtonItem
        Me.BarAppointmentLabels = New DevExpress.XtraBars.BarButtonItem
        Me.BarEpiloges = New DevExpress.XtraBars.BarButtonItem
        Me.BarReports = New DevExpress.XtraBars.BarSubItem
        Me.BarAnaforaProteinomenoSxedioTHerapeias = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaProsarmosimi = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaPistopOdontolEksetasis = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaGnomatefsi = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaListaAsthenwn = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaListAstheneisXrewseisPlirwmes = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaListaAsthenwnLogariasmwn = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaListAstheneisRandevou = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaListAstheneisRandevouGroup = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaErgasiwnAnaIatro = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaOdontiatrikesErgasiesSynola = New DevExpress.XtraBars.BarButtonItem
        Me.BarAnaforaAsfalistikwnTameiwnSynolla = New DevExpress.XtraBars.BarButtonItem
        Me.BarMailMerge = New DevExpress.XtraBars.BarButtonItem
        Me.BarStatistics = New DevExpress.XtraBars.BarSubItem
        Me.BarStatistika_Logariasmwn_Asthenwn = New DevExpress.XtraBars.BarButtonItem
        Me.BarStatistika_Randevou_Asthenwn = New DevExpress.XtraBars.BarButtonItem
        Me.BarTools = New DevExpress.XtraBars.BarSubItem
        Me.BarCheckNewVersion = New DevExpress.XtraBars.BarButtonItem
        Me.BarSubscriptionActivate = New DevExpress.XtraBars.BarButtonItem
        Me.BarRithmiseisSyzitisewn = New DevExpress.XtraBars.BarButtonItem
        Me.BarSyndesiSyzitiseis = New DevExpress.XtraBars.BarButtonItem
        Me.BarWindow = New DevExpress.XtraBars.BarSubItem
        Me.BarOrizontiaParathesi = New DevExpress.XtraBars.BarButtonItem
        Me.BarKatakorifiParathesi = New DevExpress.XtraBars.BarButtonItem
        Me.BarEpikalipsi = New DevExpress.XtraBars.BarButtonItem
        Me.BarMinimizeAll = New DevExpress.XtraBars.BarButtonItem
        Me.BarNormalAll = New DevExpress.XtraBars.BarButtonItem
        Me.BarCloseAll = New DevExpress.XtraBars.BarButtonItem
        Me.BarMdiChildrenListItem1 = New DevExpress.XtraBars.BarMdiChildrenListItem
        Me.BarHelp = New DevExpress.XtraBars.BarSubItem
        Me.BarPeriexomenaEvretirio = New DevExpress.XtraBars.BarButtonItem
        Me.BarMeldeRioStoWeb = New DevExpress.XtraBars.BarButtonItem
        Me.BarBuyNow = New DevExpress.XtraBars.BarButtonItem
        Me.BarRenewSubscription = New DevExpress.XtraBars.BarButtonItem
        Me.BarAbout = New DevExpress.XtraBars.BarButtonItem
        Me.BarTool2 = New DevExpress.XtraBars.Bar
        Me.BarTool3 = New DevExpress.XtraBars.Bar
        Me.BarSelectedPatient = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryBarSelectedPatient = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.hideContainerBottom = New DevExpress.XtraBars.Docking.AutoHideContainer
        Me.DockSyzitiseis = New DevExpress.XtraBars.Docking.DockPanel
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer
        Me.UltraTabIRC = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ImageList16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarDentalWiki = New DevExpress.XtraBars.BarButtonItem
        Me.BarProviders = New DevExpress.XtraBars.BarButtonItem
        Me.BarLinkContainerItem1 = New DevExpress.XtraBars.BarLinkContainerItem
        Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem
        Me.BarListItem1 = New DevExpress.XtraBars.BarListItem
        Me.UltraTabIRCBULK = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.IRCTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tmrChatBlinker = New System.Windows.Forms.Timer(Me.components)
        Me.CheckRandevouTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DefaultLookAndFeelGlobal = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.tmrCheckForUpdates = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryBarSelectedPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hideContainerBottom.SuspendLayout()
        Me.DockSyzitiseis.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.UltraTabIRC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabIRC.SuspendLayout()
        CType(Me.UltraTabIRCBULK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabIRCBULK.SuspendLayout()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl6
        '
        resources.ApplyResources(Me.UltraTabPageControl6, "UltraTabPageControl6")
        Me.UltraTabPageControl6.Controls.Add(Me.Label1)
        Me.UltraTabPageControl6.Controls.Add(Me.txtChanBaseMsg)
        Me.UltraTabPageControl6.Controls.Add(Me.RichBaseStatusMonitor)
        Me.UltraTabPageControl6.Controls.Add(Me.btnStatusDisconnect)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Name = "Label1"
        '
        'txtChanBaseMsg
        '
        resources.ApplyResources(Me.txtChanBaseMsg, "txtChanBaseMsg")
        Me.txtChanBaseMsg.Name = "txtChanBaseMsg"
        '
        'RichBaseStatusMonitor
        '
        resources.ApplyResources(Me.RichBaseStatusMonitor, "RichBaseStatusMonitor")
        Me.RichBaseStatusMonitor.Name = "RichBaseStatusMonitor"
        Me.RichBaseStatusMonitor.ReadOnly = True
        '
        'btnStatusDisconnect
        '
        resources.ApplyResources(Me.btnStatusDisconnect, "btnStatusDisconnect")
        Me.btnStatusDisconnect.Name = "btnStatusDisconnect"
        '
        'UltraTabPageControl4
        '
        resources.ApplyResources(Me.UltraTabPageControl4, "UltraTabPageControl4")
        Me.UltraTabPageControl4.Controls.Add(Me.TextBox1)
        Me.UltraTabPageControl4.Controls.Add(Me.ListBox1)
        Me.UltraTabPageControl4.Controls.Add(Me.RichTextBox1)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Sorted = True
        '
        'RichTextBox1
        '
        resources.ApplyResources(Me.RichTextBox1, "RichTextBox1")
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        '
        'UltraTabPageControl5
        '
        resources.ApplyResources(Me.UltraTabPageControl5, "UltraTabPageControl5")
        Me.UltraTabPageControl5.Controls.Add(Me.Button1)
        Me.UltraTabPageControl5.Controls.Add(Me.TextBox2)
        Me.UltraTabPageControl5.Controls.Add(Me.RichTextBox2)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'RichTextBox2
        '
        resources.ApplyResources(Me.RichTextBox2, "RichTextBox2")
        Me.RichTextBox2.Name = "RichTextBox2"
        '
        'UltraTabPageControl3
        '
        resources.ApplyResources(Me.UltraTabPageControl3, "UltraTabPageControl3")
        Me.UltraTabPageControl3.Controls.Add(Me.lblMeldeRio)
        Me.UltraTabPageControl3.Controls.Add(Me.txtChanBaseMsgBULK)
        Me.UltraTabPageControl3.Controls.Add(Me.RichBaseStatusMonitorBULK)
        Me.UltraTabPageControl3.Controls.Add(Me.btnStatusDisconnectBULK)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        '
        'lblMeldeRio
        '
        resources.ApplyResources(Me.lblMeldeRio, "lblMeldeRio")
        Me.lblMeldeRio.BackColor = System.Drawing.Color.Transparent
        Me.lblMeldeRio.ForeColor = System.Drawing.Color.DimGray
        Me.lblMeldeRio.Name = "lblMeldeRio"
        '
        'txtChanBaseMsgBULK
        '
        resources.ApplyResources(Me.txtChanBaseMsgBULK, "txtChanBaseMsgBULK")
        Me.txtChanBaseMsgBULK.Name = "txtChanBaseMsgBULK"
        '
        'RichBaseStatusMonitorBULK
        '
        resources.ApplyResources(Me.RichBaseStatusMonitorBULK, "RichBaseStatusMonitorBULK")
        Me.RichBaseStatusMonitorBULK.Name = "RichBaseStatusMonitorBULK"
        Me.RichBaseStatusMonitorBULK.ReadOnly = True
        '
        'btnStatusDisconnectBULK
        '
        resources.ApplyResources(Me.btnStatusDisconnectBULK, "btnStatusDisconnectBULK")
        Me.btnStatusDisconnectBULK.Name = "btnStatusDisconnectBULK"
        '
        'UltraTabPageControl1
        '
        resources.ApplyResources(Me.UltraTabPageControl1, "UltraTabPageControl1")
        Me.UltraTabPageControl1.Controls.Add(Me.txtBaseChannelMsg)
        Me.UltraTabPageControl1.Controls.Add(Me.lstBaseChannelUsers)
        Me.UltraTabPageControl1.Controls.Add(Me.RichBaseChannelMonitor)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        '
        'txtBaseChannelMsg
        '
        resources.ApplyResources(Me.txtBaseChannelMsg, "txtBaseChannelMsg")
        Me.txtBaseChannelMsg.Name = "txtBaseChannelMsg"
        '
        'lstBaseChannelUsers
        '
        resources.ApplyResources(Me.lstBaseChannelUsers, "lstBaseChannelUsers")
        Me.lstBaseChannelUsers.Name = "lstBaseChannelUsers"
        Me.lstBaseChannelUsers.Sorted = True
        '
        'RichBaseChannelMonitor
        '
        resources.ApplyResources(Me.RichBaseChannelMonitor, "RichBaseChannelMonitor")
        Me.RichBaseChannelMonitor.Name = "RichBaseChannelMonitor"
        Me.RichBaseChannelMonitor.ReadOnly = True
        '
        'UltraTabPageControl2
        '
        resources.ApplyResources(Me.UltraTabPageControl2, "UltraTabPageControl2")
        Me.UltraTabPageControl2.Controls.Add(Me.btnPrivateClose)
        Me.UltraTabPageControl2.Controls.Add(Me.txtBasePrivateMsg)
        Me.UltraTabPageControl2.Controls.Add(Me.RichBasePrivateMonitor)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        '
        'btnPrivateClose
        '
        resources.ApplyResources(Me.btnPrivateClose, "btnPrivateClose")
        Me.btnPrivateClose.Name = "btnPrivateClose"
        '
        'txtBasePrivateMsg
        '
        resources.ApplyResources(Me.txtBasePrivateMsg, "txtBasePrivateMsg")
        Me.txtBasePrivateMsg.Name = "txtBasePrivateMsg"
        '
        'RichBasePrivateMonitor
        '
        resources.ApplyResources(Me.RichBasePrivateMonitor, "RichBasePrivateMonitor")
        Me.RichBasePrivateMonitor.Name = "RichBasePrivateMonitor"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.BarTool1, Me.BarMainMenu, Me.BarTool2, Me.BarTool3})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockManager = Me.DockManager1
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageList16x16
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barArxeio, Me.BarPlirofories_Iatriou, Me.BarBackup, Me.BarRestore, Me.BarCompact, Me.BarExit, Me.BarEpeksergasia, Me.BarPatients, Me.BarAppointments, Me.BarRecalls, Me.BarOdontotexnites, Me.BarPromitheftes, Me.BarExtras, Me.BarFarmaka, Me.BarAsfalistikoiForeis, Me.BarOdontiatrikesErgasies, Me.BarEortologio, Me.BarReports, Me.BarAnaforaProsarmosimi, Me.BarAnaforaPistopOdontolEksetasis, Me.BarAnaforaGnomatefsi, Me.BarAnaforaListaAsthenwn, Me.BarAnaforaListaAsthenwnLogariasmwn, Me.BarAnaforaListAstheneisXrewseisPlirwmes, Me.BarButtonItem1, Me.BarAnaforaListAstheneisRandevou, Me.BarAnaforaListAstheneisRandevouGroup, Me.BarStatistics, Me.BarStatistika_Logariasmwn_Asthenwn, Me.BarStatistika_Randevou_Asthenwn, Me.BarTools, Me.BarCheckNewVersion, Me.BarRithmiseisSyzitisewn, Me.BarSyndesiSyzitiseis, Me.BarWindow, Me.BarOrizontiaParathesi, Me.BarKatakorifiParathesi, Me.BarEpikalipsi, Me.BarMinimizeAll, Me.BarNormalAll, Me.BarCloseAll, Me.BarMdiChildrenListItem1, Me.BarHelp, Me.BarPeriexomenaEvretirio, Me.BarMeldeRioStoWeb, Me.BarAbout, Me.BarDentalWiki, Me.BarEpiloges, Me.BarExportData, Me.BarProviders, Me.BarLinkContainerItem1, Me.BarToolbarsListItem1, Me.BarListItem1, Me.BarImagesAndScan, Me.BarSelectedPatient, Me.BarSubscriptionActivate, Me.BarBuyNow, Me.BarAnaforaOdontiatrikesErgasiesSynola, Me.BarAnaforaAsfalistikwnTameiwnSynolla, Me.BarRenewSubscription, Me.BarMailMerge, Me.BarAnaforaProteinomenoSxedioTHerapeias, Me.BarAppointmentLabels, Me.BarTreatmentCategories, Me.BarContacts, Me.BarEsodaEksoda, Me.BarUserPermissions, Me.BarAnaforaErgasiwnAnaIatro, Me.BarInvoices})
        Me.BarManager1.LayoutVersion = "21.3"
        Me.BarManager1.MainMenu = Me.BarMainMenu
        Me.BarManager1.MaxItemId = 75
        Me.BarManager1.MdiMenuMergeStyle = DevExpress.XtraBars.BarMdiMenuMergeStyle.Never
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryBarSelectedPatient})
        Me.BarManager1.ShowFullMenus = True
        '
        'BarTool1
        '
        Me.BarTool1.BarItemHorzIndent = 5
        Me.BarTool1.BarItemVertIndent = 2
        Me.BarTool1.BarName = "Shortcuts 1"
        Me.BarTool1.DockCol = 0
        Me.BarTool1.DockRow = 1
        Me.BarTool1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.BarTool1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarPatients), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAppointments), New DevExpress.XtraBars.LinkPersistInfo(Me.BarInvoices), New DevExpress.XtraBars.LinkPersistInfo(Me.BarRecalls), New DevExpress.XtraBars.LinkPersistInfo(Me.BarImagesAndScan), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEsodaEksoda), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEortologio)})
        resources.ApplyResources(Me.BarTool1, "BarTool1")
        '
        'BarPatients
        '
        resources.ApplyResources(Me.BarPatients, "BarPatients")
        Me.BarPatients.Id = 10
        Me.BarPatients.Name = "BarPatients"
        '
        'BarAppointments
        '
        resources.ApplyResources(Me.BarAppointments, "BarAppointments")
        Me.BarAppointments.Id = 11
        Me.BarAppointments.Name = "BarAppointments"
        '
        'BarInvoices
        '
        resources.ApplyResources(Me.BarInvoices, "BarInvoices")
        Me.BarInvoices.Id = 74
        Me.BarInvoices.Name = "BarInvoices"
        '
        'BarRecalls
        '
        resources.ApplyResources(Me.BarRecalls, "BarRecalls")
        Me.BarRecalls.Id = 12
        Me.BarRecalls.Name = "BarRecalls"
        '
        'BarImagesAndScan
        '
        resources.ApplyResources(Me.BarImagesAndScan, "BarImagesAndScan")
        Me.BarImagesAndScan.Id = 58
        Me.BarImagesAndScan.Name = "BarImagesAndScan"
        '
        'BarEsodaEksoda
        '
        resources.ApplyResources(Me.BarEsodaEksoda, "BarEsodaEksoda")
        Me.BarEsodaEksoda.Id = 71
        Me.BarEsodaEksoda.Name = "BarEsodaEksoda"
        '
        'BarEortologio
        '
        resources.ApplyResources(Me.BarEortologio, "BarEortologio")
        Me.BarEortologio.Id = 19
        Me.BarEortologio.Name = "BarEortologio"
        '
        'BarMainMenu
        '
        Me.BarMainMenu.BarItemVertIndent = 4
        Me.BarMainMenu.BarName = "Main Menu"
        Me.BarMainMenu.DockCol = 0
        Me.BarMainMenu.DockRow = 0
        Me.BarMainMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.BarMainMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barArxeio), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEpeksergasia), New DevExpress.XtraBars.LinkPersistInfo(Me.BarExtras), New DevExpress.XtraBars.LinkPersistInfo(Me.BarReports), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStatistics), New DevExpress.XtraBars.LinkPersistInfo(Me.BarTools), New DevExpress.XtraBars.LinkPersistInfo(Me.BarWindow), New DevExpress.XtraBars.LinkPersistInfo(Me.BarHelp)})
        Me.BarMainMenu.OptionsBar.AllowQuickCustomization = False
        Me.BarMainMenu.OptionsBar.MultiLine = True
        Me.BarMainMenu.OptionsBar.UseWholeRow = True
        resources.ApplyResources(Me.BarMainMenu, "BarMainMenu")
        '
        'barArxeio
        '
        resources.ApplyResources(Me.barArxeio, "barArxeio")
        Me.barArxeio.Id = 2
        Me.barArxeio.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarPlirofories_Iatriou), New DevExpress.XtraBars.LinkPersistInfo(Me.BarUserPermissions), New DevExpress.XtraBars.LinkPersistInfo(Me.BarExportData, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarBackup, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarRestore), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCompact), New DevExpress.XtraBars.LinkPersistInfo(Me.BarExit, True)})
        Me.barArxeio.Name = "barArxeio"
        '
        'BarPlirofories_Iatriou
        '
        resources.ApplyResources(Me.BarPlirofories_Iatriou, "BarPlirofories_Iatriou")
        Me.BarPlirofories_Iatriou.Id = 3
        Me.BarPlirofories_Iatriou.Name = "BarPlirofories_Iatriou"
        '
        'BarUserPermissions
        '
        resources.ApplyResources(Me.BarUserPermissions, "BarUserPermissions")
        Me.BarUserPermissions.Id = 72
        Me.BarUserPermissions.Name = "BarUserPermissions"
        '
        'BarExportData
        '
        resources.ApplyResources(Me.BarExportData, "BarExportData")
        Me.BarExportData.Id = 53
        Me.BarExportData.Name = "BarExportData"
        '
        'BarBackup
        '
        resources.ApplyResources(Me.BarBackup, "BarBackup")
        Me.BarBackup.Id = 5
        Me.BarBackup.ImageIndex = 0
        Me.BarBackup.Name = "BarBackup"
        Me.BarBackup.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarRestore
        '
        resources.ApplyResources(Me.BarRestore, "BarRestore")
        Me.BarRestore.Id = 6
        Me.BarRestore.Name = "BarRestore"
        '
        'BarCompact
        '
        resources.ApplyResources(Me.BarCompact, "BarCompact")
        Me.BarCompact.Id = 7
        Me.BarCompact.Name = "BarCompact"
        '
        'BarExit
        '
        resources.ApplyResources(Me.BarExit, "BarExit")
        Me.BarExit.Id = 8
        Me.BarExit.ImageIndex = 1
        Me.BarExit.Name = "BarExit"
        '
        'BarEpeksergasia
        '
        resources.ApplyResources(Me.BarEpeksergasia, "BarEpeksergasia")
        Me.BarEpeksergasia.Id = 9
        Me.BarEpeksergasia.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarPatients, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAppointments), New DevExpress.XtraBars.LinkPersistInfo(Me.BarRecalls), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEsodaEksoda), New DevExpress.XtraBars.LinkPersistInfo(Me.BarContacts), New DevExpress.XtraBars.LinkPersistInfo(Me.BarInvoices, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarImagesAndScan, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarOdontotexnites, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarPromitheftes)})
        Me.BarEpeksergasia.Name = "BarEpeksergasia"
        '
        'BarContacts
        '
        resources.ApplyResources(Me.BarContacts, "BarContacts")
        Me.BarContacts.Id = 69
        Me.BarContacts.Name = "BarContacts"
        '
        'BarOdontotexnites
        '
        resources.ApplyResources(Me.BarOdontotexnites, "BarOdontotexnites")
        Me.BarOdontotexnites.Id = 13
        Me.BarOdontotexnites.Name = "BarOdontotexnites"
        '
        'BarPromitheftes
        '
        resources.ApplyResources(Me.BarPromitheftes, "BarPromitheftes")
        Me.BarPromitheftes.Id = 14
        Me.BarPromitheftes.Name = "BarPromitheftes"
        '
        'BarExtras
        '
        resources.ApplyResources(Me.BarExtras, "BarExtras")
        Me.BarExtras.Id = 15
        Me.BarExtras.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarOdontiatrikesErgasies, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarTreatmentCategories), New DevExpress.XtraBars.LinkPersistInfo(Me.BarFarmaka, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAsfalistikoiForeis), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAppointmentLabels), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEortologio), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEpiloges, True)})
        Me.BarExtras.Name = "BarExtras"
        '
        'BarOdontiatrikesErgasies
        '
        resources.ApplyResources(Me.BarOdontiatrikesErgasies, "BarOdontiatrikesErgasies")
        Me.BarOdontiatrikesErgasies.Id = 18
        Me.BarOdontiatrikesErgasies.Name = "BarOdontiatrikesErgasies"
        '
        'BarTreatmentCategories
        '
        resources.ApplyResources(Me.BarTreatmentCategories, "BarTreatmentCategories")
        Me.BarTreatmentCategories.Id = 68
        Me.BarTreatmentCategories.Name = "BarTreatmentCategories"
        '
        'BarFarmaka
        '
        resources.ApplyResources(Me.BarFarmaka, "BarFarmaka")
        Me.BarFarmaka.Id = 16
        Me.BarFarmaka.Name = "BarFarmaka"
        '
        'BarAsfalistikoiForeis
        '
        resources.ApplyResources(Me.BarAsfalistikoiForeis, "BarAsfalistikoiForeis")
        Me.BarAsfalistikoiForeis.Id = 17
        Me.BarAsfalistikoiForeis.Name = "BarAsfalistikoiForeis"
        '
        'BarAppointmentLabels
        '
        resources.ApplyResources(Me.BarAppointmentLabels, "BarAppointmentLabels")
        Me.BarAppointmentLabels.Id = 67
        Me.BarAppointmentLabels.Name = "BarAppointmentLabels"
        '
        'BarEpiloges
        '
        resources.ApplyResources(Me.BarEpiloges, "BarEpiloges")
        Me.BarEpiloges.Id = 51
        Me.BarEpiloges.Name = "BarEpiloges"
        '
        'BarReports
        '
        resources.ApplyResources(Me.BarReports, "BarReports")
        Me.BarReports.Id = 20
        Me.BarReports.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaProteinomenoSxedioTHerapeias), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaProsarmosimi), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaPistopOdontolEksetasis), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaGnomatefsi), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaListaAsthenwn, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaListAstheneisXrewseisPlirwmes), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaListaAsthenwnLogariasmwn), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaListAstheneisRandevou), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaListAstheneisRandevouGroup), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaErgasiwnAnaIatro), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaOdontiatrikesErgasiesSynola), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAnaforaAsfalistikwnTameiwnSynolla), New DevExpress.XtraBars.LinkPersistInfo(Me.BarMailMerge, True)})
        Me.BarReports.Name = "BarReports"
        '
        'BarAnaforaProteinomenoSxedioTHerapeias
        '
        resources.ApplyResources(Me.BarAnaforaProteinomenoSxedioTHerapeias, "BarAnaforaProteinomenoSxedioTHerapeias")
        Me.BarAnaforaProteinomenoSxedioTHerapeias.Id = 66
        Me.BarAnaforaProteinomenoSxedioTHerapeias.Name = "BarAnaforaProteinomenoSxedioTHerapeias"
        '
        'BarAnaforaProsarmosimi
        '
        resources.ApplyResources(Me.BarAnaforaProsarmosimi, "BarAnaforaProsarmosimi")
        Me.BarAnaforaProsarmosimi.Id = 21
        Me.BarAnaforaProsarmosimi.Name = "BarAnaforaProsarmosimi"
        '
        'BarAnaforaPistopOdontolEksetasis
        '
        resources.ApplyResources(Me.BarAnaforaPistopOdontolEksetasis, "BarAnaforaPistopOdontolEksetasis")
        Me.BarAnaforaPistopOdontolEksetasis.Id = 22
        Me.BarAnaforaPistopOdontolEksetasis.Name = "BarAnaforaPistopOdontolEksetasis"
        '
        'BarAnaforaGnomatefsi
        '
        resources.ApplyResources(Me.BarAnaforaGnomatefsi, "BarAnaforaGnomatefsi")
        Me.BarAnaforaGnomatefsi.Id = 23
        Me.BarAnaforaGnomatefsi.Name = "BarAnaforaGnomatefsi"
        '
        'BarAnaforaListaAsthenwn
        '
        resources.ApplyResources(Me.BarAnaforaListaAsthenwn, "BarAnaforaListaAsthenwn")
        Me.BarAnaforaListaAsthenwn.Id = 24
        Me.BarAnaforaListaAsthenwn.Name = "BarAnaforaListaAsthenwn"
        '
        'BarAnaforaListAstheneisXrewseisPlirwmes
        '
        resources.ApplyResources(Me.BarAnaforaListAstheneisXrewseisPlirwmes, "BarAnaforaListAstheneisXrewseisPlirwmes")
        Me.BarAnaforaListAstheneisXrewseisPlirwmes.Id = 26
        Me.BarAnaforaListAstheneisXrewseisPlirwmes.Name = "BarAnaforaListAstheneisXrewseisPlirwmes"
        '
        'BarAnaforaListaAsthenwnLogariasmwn
        '
        resources.ApplyResources(Me.BarAnaforaListaAsthenwnLogariasmwn, "BarAnaforaListaAsthenwnLogariasmwn")
        Me.BarAnaforaListaAsthenwnLogariasmwn.Id = 25
        Me.BarAnaforaListaAsthenwnLogariasmwn.Name = "BarAnaforaListaAsthenwnLogariasmwn"
        '
        'BarAnaforaListAstheneisRandevou
        '
        resources.ApplyResources(Me.BarAnaforaListAstheneisRandevou, "BarAnaforaListAstheneisRandevou")
        Me.BarAnaforaListAstheneisRandevou.Id = 28
        Me.BarAnaforaListAstheneisRandevou.Name = "BarAnaforaListAstheneisRandevou"
        '
        'BarAnaforaListAstheneisRandevouGroup
        '
        resources.ApplyResources(Me.BarAnaforaListAstheneisRandevouGroup, "BarAnaforaListAstheneisRandevouGroup")
        Me.BarAnaforaListAstheneisRandevouGroup.Id = 29
        Me.BarAnaforaListAstheneisRandevouGroup.Name = "BarAnaforaListAstheneisRandevouGroup"
        '
        'BarAnaforaErgasiwnAnaIatro
        '
        resources.ApplyResources(Me.BarAnaforaErgasiwnAnaIatro, "BarAnaforaErgasiwnAnaIatro")
        Me.BarAnaforaErgasiwnAnaIatro.Id = 73
        Me.BarAnaforaErgasiwnAnaIatro.Name = "BarAnaforaErgasiwnAnaIatro"
        '
        'BarAnaforaOdontiatrikesErgasiesSynola
        '
        resources.ApplyResources(Me.BarAnaforaOdontiatrikesErgasiesSynola, "BarAnaforaOdontiatrikesErgasiesSynola")
        Me.BarAnaforaOdontiatrikesErgasiesSynola.Id = 62
        Me.BarAnaforaOdontiatrikesErgasiesSynola.Name = "BarAnaforaOdontiatrikesErgasiesSynola"
        '
        'BarAnaforaAsfalistikwnTameiwnSynolla
        '
        resources.ApplyResources(Me.BarAnaforaAsfalistikwnTameiwnSynolla, "BarAnaforaAsfalistikwnTameiwnSynolla")
        Me.BarAnaforaAsfalistikwnTameiwnSynolla.Id = 63
        Me.BarAnaforaAsfalistikwnTameiwnSynolla.Name = "BarAnaforaAsfalistikwnTameiwnSynolla"
        '
        'BarMailMerge
        '
        resources.ApplyResources(Me.BarMailMerge, "BarMailMerge")
        Me.BarMailMerge.Id = 65
        Me.BarMailMerge.Name = "BarMailMerge"
        '
        'BarStatistics
        '
        resources.ApplyResources(Me.BarStatistics, "BarStatistics")
        Me.BarStatistics.Id = 31
        Me.BarStatistics.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarEsodaEksoda), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStatistika_Logariasmwn_Asthenwn), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStatistika_Randevou_Asthenwn)})
        Me.BarStatistics.Name = "BarStatistics"
        '
        'BarStatistika_Logariasmwn_Asthenwn
        '
        resources.ApplyResources(Me.BarStatistika_Logariasmwn_Asthenwn, "BarStatistika_Logariasmwn_Asthenwn")
        Me.BarStatistika_Logariasmwn_Asthenwn.Id = 32
        Me.BarStatistika_Logariasmwn_Asthenwn.Name = "BarStatistika_Logariasmwn_Asthenwn"
        '
        'BarStatistika_Randevou_Asthenwn
        '
        resources.ApplyResources(Me.BarStatistika_Randevou_Asthenwn, "BarStatistika_Randevou_Asthenwn")
        Me.BarStatistika_Randevou_Asthenwn.Id = 33
        Me.BarStatistika_Randevou_Asthenwn.Name = "BarStatistika_Randevou_Asthenwn"
        '
        'BarTools
        '
        resources.ApplyResources(Me.BarTools, "BarTools")
        Me.BarTools.Id = 34
        Me.BarTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckNewVersion), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubscriptionActivate), New DevExpress.XtraBars.LinkPersistInfo(Me.BarRithmiseisSyzitisewn, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSyndesiSyzitiseis)})
        Me.BarTools.Name = "BarTools"
        '
        'BarCheckNewVersion
        '
        resources.ApplyResources(Me.BarCheckNewVersion, "BarCheckNewVersion")
        Me.BarCheckNewVersion.Id = 35
        Me.BarCheckNewVersion.ImageIndex = 7
        Me.BarCheckNewVersion.Name = "BarCheckNewVersion"
        '
        'BarSubscriptionActivate
        '
        resources.ApplyResources(Me.BarSubscriptionActivate, "BarSubscriptionActivate")
        Me.BarSubscriptionActivate.Id = 60
        Me.BarSubscriptionActivate.Name = "BarSubscriptionActivate"
        '
        'BarRithmiseisSyzitisewn
        '
        resources.ApplyResources(Me.BarRithmiseisSyzitisewn, "BarRithmiseisSyzitisewn")
        Me.BarRithmiseisSyzitisewn.Id = 36
        Me.BarRithmiseisSyzitisewn.Name = "BarRithmiseisSyzitisewn"
        '
        'BarSyndesiSyzitiseis
        '
        resources.ApplyResources(Me.BarSyndesiSyzitiseis, "BarSyndesiSyzitiseis")
        Me.BarSyndesiSyzitiseis.Id = 37
        Me.BarSyndesiSyzitiseis.Name = "BarSyndesiSyzitiseis"
        '
        'BarWindow
        '
        resources.ApplyResources(Me.BarWindow, "BarWindow")
        Me.BarWindow.Id = 38
        Me.BarWindow.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarOrizontiaParathesi), New DevExpress.XtraBars.LinkPersistInfo(Me.BarKatakorifiParathesi), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEpikalipsi), New DevExpress.XtraBars.LinkPersistInfo(Me.BarMinimizeAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarNormalAll), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCloseAll), New DevExpress.XtraBars.LinkPersistInfo(Me.BarMdiChildrenListItem1, True)})
        Me.BarWindow.Name = "BarWindow"
        '
        'BarOrizontiaParathesi
        '
        resources.ApplyResources(Me.BarOrizontiaParathesi, "BarOrizontiaParathesi")
        Me.BarOrizontiaParathesi.Id = 39
        Me.BarOrizontiaParathesi.Name = "BarOrizontiaParathesi"
        '
        'BarKatakorifiParathesi
        '
        resources.ApplyResources(Me.BarKatakorifiParathesi, "BarKatakorifiParathesi")
        Me.BarKatakorifiParathesi.Id = 40
        Me.BarKatakorifiParathesi.Name = "BarKatakorifiParathesi"
        '
        'BarEpikalipsi
        '
        resources.ApplyResources(Me.BarEpikalipsi, "BarEpikalipsi")
        Me.BarEpikalipsi.Id = 41
        Me.BarEpikalipsi.Name = "BarEpikalipsi"
        '
        'BarMinimizeAll
        '
        resources.ApplyResources(Me.BarMinimizeAll, "BarMinimizeAll")
        Me.BarMinimizeAll.Id = 42
        Me.BarMinimizeAll.Name = "BarMinimizeAll"
        '
        'BarNormalAll
        '
        resources.ApplyResources(Me.BarNormalAll, "BarNormalAll")
        Me.BarNormalAll.Id = 43
        Me.BarNormalAll.Name = "BarNormalAll"
        '
        'BarCloseAll
        '
        resources.ApplyResources(Me.BarCloseAll, "BarCloseAll")
        Me.BarCloseAll.Id = 44
        Me.BarCloseAll.Name = "BarCloseAll"
        '
        'BarMdiChildrenListItem1
        '
        resources.ApplyResources(Me.BarMdiChildrenListItem1, "BarMdiChildrenListItem1")
        Me.BarMdiChildrenListItem1.Id = 45
        Me.BarMdiChildrenListItem1.Name = "BarMdiChildrenListItem1"
        '
        'BarHelp
        '
        resources.ApplyResources(Me.BarHelp, "BarHelp")
        Me.BarHelp.Id = 46
        Me.BarHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarPeriexomenaEvretirio), New DevExpress.XtraBars.LinkPersistInfo(Me.BarMeldeRioStoWeb), New DevExpress.XtraBars.LinkPersistInfo(Me.BarBuyNow), New DevExpress.XtraBars.LinkPersistInfo(Me.BarRenewSubscription), New DevExpress.XtraBars.LinkPersistInfo(Me.BarAbout, True)})
        Me.BarHelp.Name = "BarHelp"
        '
        'BarPeriexomenaEvretirio
        '
        resources.ApplyResources(Me.BarPeriexomenaEvretirio, "BarPeriexomenaEvretirio")
        Me.BarPeriexomenaEvretirio.Id = 47
        Me.BarPeriexomenaEvretirio.ImageIndex = 2
        Me.BarPeriexomenaEvretirio.Name = "BarPeriexomenaEvretirio"
        '
        'BarMeldeRioStoWeb
        '
        resources.ApplyResources(Me.BarMeldeRioStoWeb, "BarMeldeRioStoWeb")
        Me.BarMeldeRioStoWeb.Id = 48
        Me.BarMeldeRioStoWeb.Name = "BarMeldeRioStoWeb"
        '
        'BarBuyNow
        '
        resources.ApplyResources(Me.BarBuyNow, "BarBuyNow")
        Me.BarBuyNow.Id = 61
        Me.BarBuyNow.Name = "BarBuyNow"
        Me.BarBuyNow.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarRenewSubscription
        '
        resources.ApplyResources(Me.BarRenewSubscription, "BarRenewSubscription")
        Me.BarRenewSubscription.Id = 64
        Me.BarRenewSubscription.Name = "BarRenewSubscription"
        '
        'BarAbout
        '
        resources.ApplyResources(Me.BarAbout, "BarAbout")
        Me.BarAbout.Id = 49
        Me.BarAbout.Name = "BarAbout"
        '
        'BarTool2
        '
        Me.BarTool2.BarItemHorzIndent = 5
        Me.BarTool2.BarItemVertIndent = 2
        Me.BarTool2.BarName = "Shortcuts 2"
        Me.BarTool2.DockCol = 1
        Me.BarTool2.DockRow = 1
        Me.BarTool2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.BarTool2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarBackup), New DevExpress.XtraBars.LinkPersistInfo(Me.BarRestore), New DevExpress.XtraBars.LinkPersistInfo(Me.BarBuyNow)})
        Me.BarTool2.Offset = 262
        Me.BarTool2.OptionsBar.DisableCustomization = True
        resources.ApplyResources(Me.BarTool2, "BarTool2")
        '
        'BarTool3
        '
        Me.BarTool3.BarItemHorzIndent = 5
        Me.BarTool3.BarItemVertIndent = 2
        Me.BarTool3.BarName = "Bridging"
        Me.BarTool3.DockCol = 2
        Me.BarTool3.DockRow = 1
        Me.BarTool3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.BarTool3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarSelectedPatient, "", True, True, True, 181)})
        resources.ApplyResources(Me.BarTool3, "BarTool3")
        Me.BarTool3.Visible = False
        '
        'BarSelectedPatient
        '
        resources.ApplyResources(Me.BarSelectedPatient, "BarSelectedPatient")
        Me.BarSelectedPatient.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarSelectedPatient.Edit = Me.RepositoryBarSelectedPatient
        Me.BarSelectedPatient.Id = 59
        Me.BarSelectedPatient.Name = "BarSelectedPatient"
        '
        'RepositoryBarSelectedPatient
        '
        resources.ApplyResources(Me.RepositoryBarSelectedPatient, "RepositoryBarSelectedPatient")
        Me.RepositoryBarSelectedPatient.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryBarSelectedPatient.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines)), New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryBarSelectedPatient.Mask.AutoComplete = CType(resources.GetObject("RepositoryBarSelectedPatient.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.RepositoryBarSelectedPatient.Mask.BeepOnError = CType(resources.GetObject("RepositoryBarSelectedPatient.Mask.BeepOnError"), Boolean)
        Me.RepositoryBarSelectedPatient.Mask.EditMask = resources.GetString("RepositoryBarSelectedPatient.Mask.EditMask")
        Me.RepositoryBarSelectedPatient.Mask.IgnoreMaskBlank = CType(resources.GetObject("RepositoryBarSelectedPatient.Mask.IgnoreMaskBlank"), Boolean)
        Me.RepositoryBarSelectedPatient.Mask.MaskType = CType(resources.GetObject("RepositoryBarSelectedPatient.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryBarSelectedPatient.Mask.PlaceHolder = CType(resources.GetObject("RepositoryBarSelectedPatient.Mask.PlaceHolder"), Char)
        Me.RepositoryBarSelectedPatient.Mask.SaveLiteral = CType(resources.GetObject("RepositoryBarSelectedPatient.Mask.SaveLiteral"), Boolean)
        Me.RepositoryBarSelectedPatient.Mask.ShowPlaceHolders = CType(resources.GetObject("RepositoryBarSelectedPatient.Mask.ShowPlaceHolders"), Boolean)
        Me.RepositoryBarSelectedPatient.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("RepositoryBarSelectedPatient.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.RepositoryBarSelectedPatient.Name = "RepositoryBarSelectedPatient"
        Me.RepositoryBarSelectedPatient.ReadOnly = True
        Me.RepositoryBarSelectedPatient.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.BarAndDockingController1.PaintStyleName = "Skin"
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'barDockControlTop
        '
        resources.ApplyResources(Me.barDockControlTop, "barDockControlTop")
        Me.barDockControlTop.Appearance.GradientMode = CType(resources.GetObject("barDockControlTop.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlTop.Appearance.Image = CType(resources.GetObject("barDockControlTop.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlTop.CausesValidation = False
        '
        'barDockControlBottom
        '
        resources.ApplyResources(Me.barDockControlBottom, "barDockControlBottom")
        Me.barDockControlBottom.Appearance.GradientMode = CType(resources.GetObject("barDockControlBottom.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlBottom.Appearance.Image = CType(resources.GetObject("barDockControlBottom.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlBottom.CausesValidation = False
        '
        'barDockControlLeft
        '
        resources.ApplyResources(Me.barDockControlLeft, "barDockControlLeft")
        Me.barDockControlLeft.Appearance.GradientMode = CType(resources.GetObject("barDockControlLeft.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlLeft.Appearance.Image = CType(resources.GetObject("barDockControlLeft.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlLeft.CausesValidation = False
        '
        'barDockControlRight
        '
        resources.ApplyResources(Me.barDockControlRight, "barDockControlRight")
        Me.barDockControlRight.Appearance.GradientMode = CType(resources.GetObject("barDockControlRight.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlRight.Appearance.Image = CType(resources.GetObject("barDockControlRight.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlRight.CausesValidation = False
        '
        'DockManager1
        '
        Me.DockManager1.AutoHideContainers.AddRange(New DevExpress.XtraBars.Docking.AutoHideContainer() {Me.hideContainerBottom})
        Me.DockManager1.AutoHideSpeed = 2
        Me.DockManager1.Controller = Me.BarAndDockingController1
        Me.DockManager1.Form = Me
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'hideContainerBottom
        '
        resources.ApplyResources(Me.hideContainerBottom, "hideContainerBottom")
        Me.hideContainerBottom.BackColor = System.Drawing.SystemColors.Control
        Me.hideContainerBottom.Controls.Add(Me.DockSyzitiseis)
        Me.hideContainerBottom.Name = "hideContainerBottom"
        '
        'DockSyzitiseis
        '
        resources.ApplyResources(Me.DockSyzitiseis, "DockSyzitiseis")
        Me.DockSyzitiseis.Appearance.BackColor = CType(resources.GetObject("DockSyzitiseis.Appearance.BackColor"), System.Drawing.Color)
        Me.DockSyzitiseis.Appearance.GradientMode = CType(resources.GetObject("DockSyzitiseis.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.DockSyzitiseis.Appearance.Image = CType(resources.GetObject("DockSyzitiseis.Appearance.Image"), System.Drawing.Image)
        Me.DockSyzitiseis.Appearance.Options.UseBackColor = True
        Me.DockSyzitiseis.Controls.Add(Me.DockPanel1_Container)
        Me.DockSyzitiseis.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.DockSyzitiseis.ID = New System.Guid("44613809-84cd-4d9e-aaf3-c68653ed8a68")
        Me.DockSyzitiseis.Name = "DockSyzitiseis"
        Me.DockSyzitiseis.Options.ShowCloseButton = False
        Me.DockSyzitiseis.OriginalSize = New System.Drawing.Size(200, 200)
        Me.DockSyzitiseis.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.DockSyzitiseis.SavedIndex = 0
        Me.DockSyzitiseis.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        '
        'DockPanel1_Container
        '
        resources.ApplyResources(Me.DockPanel1_Container, "DockPanel1_Container")
        Me.DockPanel1_Container.Controls.Add(Me.UltraTabIRC)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        '
        'UltraTabIRC
        '
        resources.ApplyResources(Me.UltraTabIRC, "UltraTabIRC")
        Me.UltraTabIRC.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabIRC.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabIRC.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabIRC.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabIRC.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabIRC.Name = "UltraTabIRC"
        Me.UltraTabIRC.SharedControlsPage = Me.UltraTabSharedControlsPage3
        UltraTab1.Key = "status"
        UltraTab1.TabPage = Me.UltraTabPageControl6
        UltraTab2.Key = "BASEChannel"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Visible = False
        UltraTab3.Key = "BASEPrivate"
        UltraTab3.TabPage = Me.UltraTabPageControl5
        UltraTab3.Visible = False
        Me.UltraTabIRC.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        '
        'UltraTabSharedControlsPage3
        '
        resources.ApplyResources(Me.UltraTabSharedControlsPage3, "UltraTabSharedControlsPage3")
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        '
        'UltraTabSharedControlsPage4
        '
        resources.ApplyResources(Me.UltraTabSharedControlsPage4, "UltraTabSharedControlsPage4")
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        '
        'ImageList16x16
        '
        Me.ImageList16x16.ImageStream = CType(resources.GetObject("ImageList16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList16x16.Images.SetKeyName(0, "backup.ico")
        Me.ImageList16x16.Images.SetKeyName(1, "exit.ico")
        Me.ImageList16x16.Images.SetKeyName(2, "help.ico")
        Me.ImageList16x16.Images.SetKeyName(3, "key2.ico")
        Me.ImageList16x16.Images.SetKeyName(4, "Enhmerwseis.ico")
        Me.ImageList16x16.Images.SetKeyName(5, "helpctr.exe_200.ico")
        Me.ImageList16x16.Images.SetKeyName(6, "inetcpl.cpl_5423.ico")
        Me.ImageList16x16.Images.SetKeyName(7, "mobsync.dll_3129.ico")
        Me.ImageList16x16.Images.SetKeyName(8, "notiflag.exe_131.ico")
        Me.ImageList16x16.Images.SetKeyName(9, "shell32.dll_24.ico")
        '
        'BarButtonItem1
        '
        resources.ApplyResources(Me.BarButtonItem1, "BarButtonItem1")
        Me.BarButtonItem1.Id = 27
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarDentalWiki
        '
        resources.ApplyResources(Me.BarDentalWiki, "BarDentalWiki")
        Me.BarDentalWiki.Id = 50
        Me.BarDentalWiki.Name = "BarDentalWiki"
        Me.BarDentalWiki.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarProviders
        '
        resources.ApplyResources(Me.BarProviders, "BarProviders")
        Me.BarProviders.Id = 54
        Me.BarProviders.Name = "BarProviders"
        Me.BarProviders.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarLinkContainerItem1
        '
        resources.ApplyResources(Me.BarLinkContainerItem1, "BarLinkContainerItem1")
        Me.BarLinkContainerItem1.Id = 55
        Me.BarLinkContainerItem1.Name = "BarLinkContainerItem1"
        '
        'BarToolbarsListItem1
        '
        resources.ApplyResources(Me.BarToolbarsListItem1, "BarToolbarsListItem1")
        Me.BarToolbarsListItem1.Id = 56
        Me.BarToolbarsListItem1.Name = "BarToolbarsListItem1"
        '
        'BarListItem1
        '
        resources.ApplyResources(Me.BarListItem1, "BarListItem1")
        Me.BarListItem1.Id = 57
        Me.BarListItem1.Name = "BarListItem1"
        '
        'UltraTabIRCBULK
        '
        resources.ApplyResources(Me.UltraTabIRCBULK, "UltraTabIRCBULK")
        Me.UltraTabIRCBULK.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabIRCBULK.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabIRCBULK.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabIRCBULK.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabIRCBULK.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabIRCBULK.Name = "UltraTabIRCBULK"
        Me.UltraTabIRCBULK.SharedControlsPage = Me.UltraTabSharedControlsPage1
        UltraTab4.Key = "status"
        UltraTab4.TabPage = Me.UltraTabPageControl3
        UltraTab5.Key = "BASEChannel"
        UltraTab5.TabPage = Me.UltraTabPageControl1
        UltraTab5.Visible = False
        UltraTab6.Key = "BASEPrivate"
        UltraTab6.TabPage = Me.UltraTabPageControl2
        UltraTab6.Visible = False
        Me.UltraTabIRCBULK.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab4, UltraTab5, UltraTab6})
        '
        'UltraTabSharedControlsPage1
        '
        resources.ApplyResources(Me.UltraTabSharedControlsPage1, "UltraTabSharedControlsPage1")
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        '
        'UltraTabSharedControlsPage2
        '
        resources.ApplyResources(Me.UltraTabSharedControlsPage2, "UltraTabSharedControlsPage2")
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        '
        'IRCTimer
        '
        Me.IRCTimer.Interval = 5000
        '
        'tmrChatBlinker
        '
        Me.tmrChatBlinker.Interval = 300
        '
        'CheckRandevouTimer
        '
        Me.CheckRandevouTimer.Enabled = True
        Me.CheckRandevouTimer.Interval = 30000
        '
        'DefaultLookAndFeelGlobal
        '
        Me.DefaultLookAndFeelGlobal.LookAndFeel.SkinName = "Office 2007 Blue"
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.Appearance.BackColor = CType(resources.GetObject("XtraTabbedMdiManager1.Appearance.BackColor"), System.Drawing.Color)
        Me.XtraTabbedMdiManager1.Appearance.GradientMode = CType(resources.GetObject("XtraTabbedMdiManager1.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.XtraTabbedMdiManager1.Appearance.Image = CType(resources.GetObject("XtraTabbedMdiManager1.Appearance.Image"), System.Drawing.Image)
        Me.XtraTabbedMdiManager1.Appearance.Options.UseBackColor = True
        Me.XtraTabbedMdiManager1.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InAllTabPagesAndTabControlHeader
        Me.XtraTabbedMdiManager1.Controller = Me.BarAndDockingController1
        Me.XtraTabbedMdiManager1.MdiParent = Me
        '
        'tmrCheckForUpdates
        '
        Me.tmrCheckForUpdates.Enabled = True
        Me.tmrCheckForUpdates.Interval = 60000
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.hideContainerBottom)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryBarSelectedPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hideContainerBottom.ResumeLayout(False)
        Me.DockSyzitiseis.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        CType(Me.UltraTabIRC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabIRC.ResumeLayout(False)
        CType(Me.UltraTabIRCBULK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabIRCBULK.ResumeLayout(False)
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
