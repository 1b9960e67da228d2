Imports System.ComponentModel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlListSeries
    Inherits DevExpress.XtraEditors.XtraUserControl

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlListSeries))
        Me.lblDeleteted = New DevExpress.XtraEditors.LabelControl()
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSaved = New DevExpress.XtraEditors.LabelControl()
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.lblLoadingData = New DevExpress.XtraEditors.LabelControl()
        Me.GridCtlList = New DevExpress.XtraGrid.GridControl()
        Me.SERIESTableAdapterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSeries1 = New MainWrk.dsSeries()
        Me.GridViewListData = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNAME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colABBREVIATION = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSERIAL_NUMBER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSERIES_TYPE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDEFAULT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEditDefault = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colE_INVOICE_TYPE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemLookUpEditAADEInvoiceType = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.InvoiceTypesListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RepositoryItemTextEdit64 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.tmrSaved = New System.Windows.Forms.Timer(Me.components)
        Me.SeriesTableAdapter1 = New MainWrk.dsSeriesTableAdapters.SERIESTableAdapter()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.GridCtlList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SERIESTableAdapterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSeries1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewListData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEditDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEditAADEInvoiceType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceTypesListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDeleteted
        '
        Me.lblDeleteted.Appearance.BackColor = CType(resources.GetObject("lblDeleteted.Appearance.BackColor"), System.Drawing.Color)
        Me.lblDeleteted.Appearance.Font = CType(resources.GetObject("lblDeleteted.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblDeleteted, "lblDeleteted")
        Me.lblDeleteted.Name = "lblDeleteted"
        '
        'btnRefresh
        '
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Image = My.Resources.Resources.Refresh_16x16
        Me.btnRefresh.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnRefresh.Name = "btnRefresh"
        '
        'lblSaved
        '
        Me.lblSaved.Appearance.BackColor = CType(resources.GetObject("lblSaved.Appearance.BackColor"), System.Drawing.Color)
        Me.lblSaved.Appearance.Font = CType(resources.GetObject("lblSaved.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblSaved, "lblSaved")
        Me.lblSaved.Name = "lblSaved"
        '
        'btnExport
        '
        resources.ApplyResources(Me.btnExport, "btnExport")
        Me.btnExport.Image = My.Resources.Resources.Excel_2007_16x16
        Me.btnExport.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnExport.Name = "btnExport"
        '
        'PanelTop
        '
        resources.ApplyResources(Me.PanelTop, "PanelTop")
        Me.PanelTop.Appearance.BackColor = CType(resources.GetObject("PanelTop.Appearance.BackColor"), System.Drawing.Color)
        Me.PanelTop.Appearance.Options.UseBackColor = True
        Me.PanelTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop.Controls.Add(Me.btnRefresh)
        Me.PanelTop.Controls.Add(Me.btnExport)
        Me.PanelTop.Controls.Add(Me.btnPrint)
        Me.PanelTop.Name = "PanelTop"
        '
        'btnPrint
        '
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.Image = My.Resources.Resources.printer_16x16
        Me.btnPrint.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPrint.Name = "btnPrint"
        '
        'lblLoadingData
        '
        Me.lblLoadingData.Appearance.BackColor = CType(resources.GetObject("lblLoadingData.Appearance.BackColor"), System.Drawing.Color)
        resources.ApplyResources(Me.lblLoadingData, "lblLoadingData")
        Me.lblLoadingData.Name = "lblLoadingData"
        '
        'GridCtlList
        '
        Me.GridCtlList.DataSource = Me.SERIESTableAdapterBindingSource
        resources.ApplyResources(Me.GridCtlList, "GridCtlList")
        Me.GridCtlList.EmbeddedNavigator.TextStringFormat = resources.GetString("GridCtlList.EmbeddedNavigator.TextStringFormat")
        Me.GridCtlList.MainView = Me.GridViewListData
        Me.GridCtlList.Name = "GridCtlList"
        Me.GridCtlList.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit64, Me.RepositoryItemTextEdit5, Me.RepositoryItemCheckEditDefault, Me.RepositoryItemLookUpEditAADEInvoiceType})
        Me.GridCtlList.UseEmbeddedNavigator = True
        Me.GridCtlList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewListData})
        '
        'SERIESTableAdapterBindingSource
        '
        Me.SERIESTableAdapterBindingSource.DataMember = "SERIES"
        Me.SERIESTableAdapterBindingSource.DataSource = Me.DsSeries1
        '
        'DsSeries1
        '
        Me.DsSeries1.DataSetName = "dsSeries"
        Me.DsSeries1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridViewListData
        '
        Me.GridViewListData.Appearance.TopNewRow.BackColor = CType(resources.GetObject("GridViewListData.Appearance.TopNewRow.BackColor"), System.Drawing.Color)
        Me.GridViewListData.Appearance.TopNewRow.BackColor2 = CType(resources.GetObject("GridViewListData.Appearance.TopNewRow.BackColor2"), System.Drawing.Color)
        Me.GridViewListData.Appearance.TopNewRow.Font = CType(resources.GetObject("GridViewListData.Appearance.TopNewRow.Font"), System.Drawing.Font)
        Me.GridViewListData.Appearance.TopNewRow.ForeColor = CType(resources.GetObject("GridViewListData.Appearance.TopNewRow.ForeColor"), System.Drawing.Color)
        Me.GridViewListData.Appearance.TopNewRow.GradientMode = CType(resources.GetObject("GridViewListData.Appearance.TopNewRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.GridViewListData.Appearance.TopNewRow.Options.UseBackColor = True
        Me.GridViewListData.Appearance.TopNewRow.Options.UseFont = True
        Me.GridViewListData.Appearance.TopNewRow.Options.UseForeColor = True
        Me.GridViewListData.Appearance.TopNewRow.Options.UseTextOptions = True
        Me.GridViewListData.Appearance.TopNewRow.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridViewListData.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colNAME, Me.colABBREVIATION, Me.colSERIAL_NUMBER, Me.colSERIES_TYPE, Me.colDEFAULT, Me.colE_INVOICE_TYPE})
        Me.GridViewListData.GridControl = Me.GridCtlList
        Me.GridViewListData.Name = "GridViewListData"
        resources.ApplyResources(Me.GridViewListData, "GridViewListData")
        Me.GridViewListData.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewListData.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewListData.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseUp
        Me.GridViewListData.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridViewListData.OptionsFind.AlwaysVisible = True
        Me.GridViewListData.OptionsFind.FindDelay = 100
        Me.GridViewListData.OptionsFind.ShowCloseButton = False
        Me.GridViewListData.OptionsLayout.LayoutVersion = "1.0"
        Me.GridViewListData.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewListData.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.GridViewListData.OptionsView.RowAutoHeight = True
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'colNAME
        '
        resources.ApplyResources(Me.colNAME, "colNAME")
        Me.colNAME.ColumnEdit = Me.RepositoryItemTextEdit64
        Me.colNAME.FieldName = "NAME"
        Me.colNAME.MaxWidth = 250
        Me.colNAME.MinWidth = 180
        Me.colNAME.Name = "colNAME"
        '
        'colABBREVIATION
        '
        resources.ApplyResources(Me.colABBREVIATION, "colABBREVIATION")
        Me.colABBREVIATION.ColumnEdit = Me.RepositoryItemTextEdit5
        Me.colABBREVIATION.FieldName = "ABBREVIATION"
        Me.colABBREVIATION.MaxWidth = 100
        Me.colABBREVIATION.MinWidth = 60
        Me.colABBREVIATION.Name = "colABBREVIATION"
        '
        'colSERIAL_NUMBER
        '
        Me.colSERIAL_NUMBER.AppearanceCell.Options.UseTextOptions = True
        Me.colSERIAL_NUMBER.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSERIAL_NUMBER.AppearanceHeader.Options.UseTextOptions = True
        Me.colSERIAL_NUMBER.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.colSERIAL_NUMBER, "colSERIAL_NUMBER")
        Me.colSERIAL_NUMBER.FieldName = "SERIAL_NUMBER"
        Me.colSERIAL_NUMBER.MaxWidth = 80
        Me.colSERIAL_NUMBER.MinWidth = 50
        Me.colSERIAL_NUMBER.Name = "colSERIAL_NUMBER"
        '
        'colSERIES_TYPE
        '
        Me.colSERIES_TYPE.FieldName = "SERIES_TYPE"
        Me.colSERIES_TYPE.Name = "colSERIES_TYPE"
        '
        'colDEFAULT
        '
        Me.colDEFAULT.AppearanceCell.Options.UseTextOptions = True
        Me.colDEFAULT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDEFAULT.AppearanceHeader.Options.UseTextOptions = True
        Me.colDEFAULT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.colDEFAULT, "colDEFAULT")
        Me.colDEFAULT.ColumnEdit = Me.RepositoryItemCheckEditDefault
        Me.colDEFAULT.FieldName = "DEFAULT"
        Me.colDEFAULT.MaxWidth = 80
        Me.colDEFAULT.MinWidth = 80
        Me.colDEFAULT.Name = "colDEFAULT"
        '
        'RepositoryItemCheckEditDefault
        '
        resources.ApplyResources(Me.RepositoryItemCheckEditDefault, "RepositoryItemCheckEditDefault")
        Me.RepositoryItemCheckEditDefault.Name = "RepositoryItemCheckEditDefault"
        Me.RepositoryItemCheckEditDefault.ValueChecked = CShort(1)
        Me.RepositoryItemCheckEditDefault.ValueUnchecked = CShort(0)
        '
        'colE_INVOICE_TYPE
        '
        resources.ApplyResources(Me.colE_INVOICE_TYPE, "colE_INVOICE_TYPE")
        Me.colE_INVOICE_TYPE.ColumnEdit = Me.RepositoryItemLookUpEditAADEInvoiceType
        Me.colE_INVOICE_TYPE.FieldName = "E_INVOICE_TYPE"
        Me.colE_INVOICE_TYPE.MinWidth = 180
        Me.colE_INVOICE_TYPE.Name = "colE_INVOICE_TYPE"
        '
        'RepositoryItemLookUpEditAADEInvoiceType
        '
        resources.ApplyResources(Me.RepositoryItemLookUpEditAADEInvoiceType, "RepositoryItemLookUpEditAADEInvoiceType")
        Me.RepositoryItemLookUpEditAADEInvoiceType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemLookUpEditAADEInvoiceType.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemLookUpEditAADEInvoiceType.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("RepositoryItemLookUpEditAADEInvoiceType.Columns"), resources.GetString("RepositoryItemLookUpEditAADEInvoiceType.Columns1"), CType(resources.GetObject("RepositoryItemLookUpEditAADEInvoiceType.Columns2"), Integer), CType(resources.GetObject("RepositoryItemLookUpEditAADEInvoiceType.Columns3"), DevExpress.Utils.FormatType), resources.GetString("RepositoryItemLookUpEditAADEInvoiceType.Columns4"), CType(resources.GetObject("RepositoryItemLookUpEditAADEInvoiceType.Columns5"), Boolean), CType(resources.GetObject("RepositoryItemLookUpEditAADEInvoiceType.Columns6"), DevExpress.Utils.HorzAlignment)), New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("RepositoryItemLookUpEditAADEInvoiceType.Columns7"), resources.GetString("RepositoryItemLookUpEditAADEInvoiceType.Columns8"), CType(resources.GetObject("RepositoryItemLookUpEditAADEInvoiceType.Columns9"), Integer), CType(resources.GetObject("RepositoryItemLookUpEditAADEInvoiceType.Columns10"), DevExpress.Utils.FormatType), resources.GetString("RepositoryItemLookUpEditAADEInvoiceType.Columns11"), CType(resources.GetObject("RepositoryItemLookUpEditAADEInvoiceType.Columns12"), Boolean), CType(resources.GetObject("RepositoryItemLookUpEditAADEInvoiceType.Columns13"), DevExpress.Utils.HorzAlignment))})
        Me.RepositoryItemLookUpEditAADEInvoiceType.DataSource = Me.InvoiceTypesListBindingSource
        Me.RepositoryItemLookUpEditAADEInvoiceType.DisplayMember = "Description"
        Me.RepositoryItemLookUpEditAADEInvoiceType.Name = "RepositoryItemLookUpEditAADEInvoiceType"
        Me.RepositoryItemLookUpEditAADEInvoiceType.ValueMember = "Value"
        '
        'InvoiceTypesListBindingSource
        '
        Me.InvoiceTypesListBindingSource.DataSource = GetType(InvoiceTypesList)
        '
        'RepositoryItemTextEdit64
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit64, "RepositoryItemTextEdit64")
        Me.RepositoryItemTextEdit64.MaxLength = 64
        Me.RepositoryItemTextEdit64.Name = "RepositoryItemTextEdit64"
        '
        'RepositoryItemTextEdit5
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit5, "RepositoryItemTextEdit5")
        Me.RepositoryItemTextEdit5.MaxLength = 5
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.GridCtlList
        Me.PrintableComponentLink1.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink1.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink1.PrintingSystem = Me.PrintingSystem1
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'tmrSaved
        '
        Me.tmrSaved.Interval = 3000
        '
        'SeriesTableAdapter1
        '
        Me.SeriesTableAdapter1.ClearBeforeFill = True
        '
        'ctlListSeries
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDeleteted)
        Me.Controls.Add(Me.lblSaved)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.lblLoadingData)
        Me.Controls.Add(Me.GridCtlList)
        Me.Name = "ctlListSeries"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.GridCtlList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SERIESTableAdapterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSeries1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewListData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEditDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEditAADEInvoiceType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceTypesListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDeleteted As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSaved As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblLoadingData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridCtlList As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewListData As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit64 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents PrintableComponentLink1 As PrintableComponentLink
    Friend WithEvents PrintingSystem1 As PrintingSystem
    Friend WithEvents tmrSaved As System.Windows.Forms.Timer
    Friend WithEvents SERIESTableAdapterBindingSource As BindingSource
    Friend WithEvents DsSeries1 As MainWrk.dsSeries
    Friend WithEvents SeriesTableAdapter1 As MainWrk.dsSeriesTableAdapters.SERIESTableAdapter
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colABBREVIATION As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSERIAL_NUMBER As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSERIES_TYPE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colE_INVOICE_TYPE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDEFAULT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEditDefault As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemLookUpEditAADEInvoiceType As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents InvoiceTypesListBindingSource As BindingSource
End Class
