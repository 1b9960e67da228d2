<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlEsodaEksodaCategoriesList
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlEsodaEksodaCategoriesList))
        Me.lblDeleteted = New DevExpress.XtraEditors.LabelControl
        Me.lblLoadingData = New DevExpress.XtraEditors.LabelControl
        Me.GridEsodaEksodaCategories = New DevExpress.XtraGrid.GridControl
        Me.ESODAEKSODACATEGORIESFirebirdTableAdapterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsEsodaEksoda = New MainWrk.dsEsodaEksoda
        Me.GridViewEsodaEksodaCategories = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCATEGORY = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEditCategory = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.colTYPE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemRadioGroupEsodaEksodaType = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter = New MainWrk.dsEsodaEksodaTableAdapters.ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter
        Me.lblSaved = New DevExpress.XtraEditors.LabelControl
        Me.tmrSaved = New System.Windows.Forms.Timer(Me.components)
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        CType(Me.GridEsodaEksodaCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ESODAEKSODACATEGORIESFirebirdTableAdapterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsEsodaEksoda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewEsodaEksodaCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroupEsodaEksodaType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDeleteted
        '
        Me.lblDeleteted.Appearance.BackColor = CType(resources.GetObject("lblDeleteted.Appearance.BackColor"), System.Drawing.Color)
        Me.lblDeleteted.Appearance.Font = CType(resources.GetObject("lblDeleteted.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblDeleteted, "lblDeleteted")
        Me.lblDeleteted.Name = "lblDeleteted"
        '
        'lblLoadingData
        '
        Me.lblLoadingData.Appearance.BackColor = CType(resources.GetObject("lblLoadingData.Appearance.BackColor"), System.Drawing.Color)
        resources.ApplyResources(Me.lblLoadingData, "lblLoadingData")
        Me.lblLoadingData.Name = "lblLoadingData"
        '
        'GridEsodaEksodaCategories
        '
        Me.GridEsodaEksodaCategories.DataSource = Me.ESODAEKSODACATEGORIESFirebirdTableAdapterBindingSource
        resources.ApplyResources(Me.GridEsodaEksodaCategories, "GridEsodaEksodaCategories")
        Me.GridEsodaEksodaCategories.EmbeddedNavigator.TextStringFormat = resources.GetString("GridEsodaEksodaCategories.EmbeddedNavigator.TextStringFormat")
        Me.GridEsodaEksodaCategories.MainView = Me.GridViewEsodaEksodaCategories
        Me.GridEsodaEksodaCategories.Name = "GridEsodaEksodaCategories"
        Me.GridEsodaEksodaCategories.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroupEsodaEksodaType, Me.RepositoryItemTextEditCategory})
        Me.GridEsodaEksodaCategories.UseEmbeddedNavigator = True
        Me.GridEsodaEksodaCategories.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewEsodaEksodaCategories})
        '
        'ESODAEKSODACATEGORIESFirebirdTableAdapterBindingSource
        '
        Me.ESODAEKSODACATEGORIESFirebirdTableAdapterBindingSource.DataMember = "ESODA_EKSODA_CATEGORIES"
        Me.ESODAEKSODACATEGORIESFirebirdTableAdapterBindingSource.DataSource = Me.DsEsodaEksoda
        '
        'DsEsodaEksoda
        '
        Me.DsEsodaEksoda.DataSetName = "dsEsodaEksoda"
        Me.DsEsodaEksoda.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridViewEsodaEksodaCategories
        '
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.BackColor = CType(resources.GetObject("GridViewEsodaEksodaCategories.Appearance.TopNewRow.BackColor"), System.Drawing.Color)
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.BackColor2 = CType(resources.GetObject("GridViewEsodaEksodaCategories.Appearance.TopNewRow.BackColor2"), System.Drawing.Color)
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.Font = CType(resources.GetObject("GridViewEsodaEksodaCategories.Appearance.TopNewRow.Font"), System.Drawing.Font)
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.ForeColor = CType(resources.GetObject("GridViewEsodaEksodaCategories.Appearance.TopNewRow.ForeColor"), System.Drawing.Color)
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.GradientMode = CType(resources.GetObject("GridViewEsodaEksodaCategories.Appearance.TopNewRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.Options.UseBackColor = True
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.Options.UseFont = True
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.Options.UseForeColor = True
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.Options.UseTextOptions = True
        Me.GridViewEsodaEksodaCategories.Appearance.TopNewRow.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridViewEsodaEksodaCategories.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colCATEGORY, Me.colTYPE})
        Me.GridViewEsodaEksodaCategories.GridControl = Me.GridEsodaEksodaCategories
        Me.GridViewEsodaEksodaCategories.Name = "GridViewEsodaEksodaCategories"
        resources.ApplyResources(Me.GridViewEsodaEksodaCategories, "GridViewEsodaEksodaCategories")
        Me.GridViewEsodaEksodaCategories.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewEsodaEksodaCategories.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewEsodaEksodaCategories.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseUp
        Me.GridViewEsodaEksodaCategories.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewEsodaEksodaCategories.OptionsCustomization.AllowGroup = False
        Me.GridViewEsodaEksodaCategories.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridViewEsodaEksodaCategories.OptionsFind.AlwaysVisible = True
        Me.GridViewEsodaEksodaCategories.OptionsFind.FindDelay = 100
        Me.GridViewEsodaEksodaCategories.OptionsFind.ShowCloseButton = False
        Me.GridViewEsodaEksodaCategories.OptionsLayout.LayoutVersion = "1.0"
        Me.GridViewEsodaEksodaCategories.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewEsodaEksodaCategories.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.GridViewEsodaEksodaCategories.OptionsView.RowAutoHeight = True
        Me.GridViewEsodaEksodaCategories.OptionsView.ShowDetailButtons = False
        Me.GridViewEsodaEksodaCategories.OptionsView.ShowGroupPanel = False
        Me.GridViewEsodaEksodaCategories.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colCATEGORY, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCATEGORY
        '
        resources.ApplyResources(Me.colCATEGORY, "colCATEGORY")
        Me.colCATEGORY.ColumnEdit = Me.RepositoryItemTextEditCategory
        Me.colCATEGORY.FieldName = "CATEGORY"
        Me.colCATEGORY.Name = "colCATEGORY"
        Me.colCATEGORY.OptionsColumn.AllowShowHide = False
        '
        'RepositoryItemTextEditCategory
        '
        resources.ApplyResources(Me.RepositoryItemTextEditCategory, "RepositoryItemTextEditCategory")
        Me.RepositoryItemTextEditCategory.MaxLength = 50
        Me.RepositoryItemTextEditCategory.Name = "RepositoryItemTextEditCategory"
        '
        'colTYPE
        '
        Me.colTYPE.AppearanceHeader.Options.UseTextOptions = True
        Me.colTYPE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.colTYPE, "colTYPE")
        Me.colTYPE.ColumnEdit = Me.RepositoryItemRadioGroupEsodaEksodaType
        Me.colTYPE.FieldName = "TYPE"
        Me.colTYPE.MaxWidth = 150
        Me.colTYPE.Name = "colTYPE"
        Me.colTYPE.OptionsColumn.AllowShowHide = False
        '
        'RepositoryItemRadioGroupEsodaEksodaType
        '
        Me.RepositoryItemRadioGroupEsodaEksodaType.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RepositoryItemRadioGroupEsodaEksodaType.Items"), resources.GetString("RepositoryItemRadioGroupEsodaEksodaType.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RepositoryItemRadioGroupEsodaEksodaType.Items2"), resources.GetString("RepositoryItemRadioGroupEsodaEksodaType.Items3"))})
        Me.RepositoryItemRadioGroupEsodaEksodaType.Name = "RepositoryItemRadioGroupEsodaEksodaType"
        '
        'ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter
        '
        Me.ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter.ClearBeforeFill = True
        '
        'lblSaved
        '
        Me.lblSaved.Appearance.BackColor = CType(resources.GetObject("lblSaved.Appearance.BackColor"), System.Drawing.Color)
        Me.lblSaved.Appearance.Font = CType(resources.GetObject("lblSaved.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblSaved, "lblSaved")
        Me.lblSaved.Name = "lblSaved"
        '
        'tmrSaved
        '
        Me.tmrSaved.Interval = 3000
        '
        'PanelTop
        '
        resources.ApplyResources(Me.PanelTop, "PanelTop")
        Me.PanelTop.Appearance.BackColor = CType(resources.GetObject("PanelTop.Appearance.BackColor"), System.Drawing.Color)
        Me.PanelTop.Appearance.Options.UseBackColor = True
        Me.PanelTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop.Controls.Add(Me.btnRefresh)
        Me.PanelTop.Name = "PanelTop"
        '
        'btnRefresh
        '
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Image = My.Resources.Resources.Refresh_16x16
        Me.btnRefresh.ImageLocation = CType(2, DevExpress.XtraEditors.ImageLocation)
        Me.btnRefresh.Name = "btnRefresh"
        '
        'ctlEsodaEksodaCategoriesList
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDeleteted)
        Me.Controls.Add(Me.lblSaved)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.lblLoadingData)
        Me.Controls.Add(Me.GridEsodaEksodaCategories)
        Me.Name = "ctlEsodaEksodaCategoriesList"
        CType(Me.GridEsodaEksodaCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ESODAEKSODACATEGORIESFirebirdTableAdapterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsEsodaEksoda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewEsodaEksodaCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroupEsodaEksodaType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDeleteted As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLoadingData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridEsodaEksodaCategories As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewEsodaEksodaCategories As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCATEGORY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTYPE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblSaved As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tmrSaved As System.Windows.Forms.Timer
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemRadioGroupEsodaEksodaType As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents ESODAEKSODACATEGORIESFirebirdTableAdapterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsEsodaEksoda As MainWrk.dsEsodaEksoda
    Friend WithEvents ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter As MainWrk.dsEsodaEksodaTableAdapters.ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter
    Friend WithEvents RepositoryItemTextEditCategory As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
