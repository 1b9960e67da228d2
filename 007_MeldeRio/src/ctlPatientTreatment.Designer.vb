<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPatientTreatment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPatientTreatment))
        Me.GridCtlTreat = New DevExpress.XtraGrid.GridControl()
        Me.PatientTreatmentDataTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsPatientTreatment1 = New MainWrk.dsPatientTreatment()
        Me.GridViewTreat = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDateAdded = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colToothNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTreatmentCategory = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNotes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditAutoHeight = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colALT_TREATMENT_DESCRIPTION = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCustomTreatCatAndAltTreatDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lblLoadingData = New DevExpress.XtraEditors.LabelControl()
        Me.BarManagerMain = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItemAllagiSeYparxousa = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemTransferAltTreatToRecomTreat = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemProepiskopisiSxediouTherapeias = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenuTreatment = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.GridCtlTreat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PatientTreatmentDataTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPatientTreatment1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTreat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditAutoHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManagerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuTreatment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridCtlTreat
        '
        Me.GridCtlTreat.DataSource = Me.PatientTreatmentDataTableBindingSource
        resources.ApplyResources(Me.GridCtlTreat, "GridCtlTreat")
        Me.GridCtlTreat.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridCtlTreat.MainView = Me.GridViewTreat
        Me.GridCtlTreat.Name = "GridCtlTreat"
        Me.GridCtlTreat.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditAutoHeight})
        Me.GridCtlTreat.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTreat})
        '
        'PatientTreatmentDataTableBindingSource
        '
        Me.PatientTreatmentDataTableBindingSource.DataMember = "PatientTreatment"
        Me.PatientTreatmentDataTableBindingSource.DataSource = Me.DsPatientTreatment1
        '
        'DsPatientTreatment1
        '
        Me.DsPatientTreatment1.DataSetName = "dsPatientTreatment"
        Me.DsPatientTreatment1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridViewTreat
        '
        Me.GridViewTreat.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDateAdded, Me.colToothNumber, Me.colDescription, Me.colTreatmentCategory, Me.colNotes, Me.colID, Me.colALT_TREATMENT_DESCRIPTION, Me.colCustomTreatCatAndAltTreatDesc})
        Me.GridViewTreat.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewTreat.GridControl = Me.GridCtlTreat
        Me.GridViewTreat.GroupCount = 1
        resources.ApplyResources(Me.GridViewTreat, "GridViewTreat")
        Me.GridViewTreat.Name = "GridViewTreat"
        Me.GridViewTreat.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewTreat.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewTreat.OptionsBehavior.Editable = False
        Me.GridViewTreat.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewTreat.OptionsCustomization.AllowGroup = False
        Me.GridViewTreat.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridViewTreat.OptionsFind.AllowFindPanel = False
        Me.GridViewTreat.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewTreat.OptionsView.RowAutoHeight = True
        Me.GridViewTreat.OptionsView.ShowGroupPanel = False
        Me.GridViewTreat.OptionsView.ShowIndicator = False
        Me.GridViewTreat.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colCustomTreatCatAndAltTreatDesc, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colDateAdded, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colDateAdded
        '
        Me.colDateAdded.AppearanceCell.Options.UseTextOptions = True
        Me.colDateAdded.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        resources.ApplyResources(Me.colDateAdded, "colDateAdded")
        Me.colDateAdded.FieldName = "DateAdded"
        Me.colDateAdded.MaxWidth = 90
        Me.colDateAdded.MinWidth = 75
        Me.colDateAdded.Name = "colDateAdded"
        '
        'colToothNumber
        '
        Me.colToothNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colToothNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colToothNumber.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        resources.ApplyResources(Me.colToothNumber, "colToothNumber")
        Me.colToothNumber.FieldName = "ToothNumber"
        Me.colToothNumber.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.colToothNumber.MaxWidth = 50
        Me.colToothNumber.MinWidth = 45
        Me.colToothNumber.Name = "colToothNumber"
        '
        'colDescription
        '
        Me.colDescription.AppearanceCell.Options.UseTextOptions = True
        Me.colDescription.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        resources.ApplyResources(Me.colDescription, "colDescription")
        Me.colDescription.FieldName = "Description"
        Me.colDescription.MinWidth = 50
        Me.colDescription.Name = "colDescription"
        '
        'colTreatmentCategory
        '
        Me.colTreatmentCategory.AppearanceCell.Options.UseTextOptions = True
        Me.colTreatmentCategory.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.colTreatmentCategory.FieldName = "TreatmentCategory"
        Me.colTreatmentCategory.Name = "colTreatmentCategory"
        '
        'colNotes
        '
        Me.colNotes.AppearanceCell.Options.UseTextOptions = True
        Me.colNotes.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.colNotes.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        resources.ApplyResources(Me.colNotes, "colNotes")
        Me.colNotes.ColumnEdit = Me.RepositoryItemMemoEditAutoHeight
        Me.colNotes.FieldName = "Notes"
        Me.colNotes.MinWidth = 50
        Me.colNotes.Name = "colNotes"
        '
        'RepositoryItemMemoEditAutoHeight
        '
        Me.RepositoryItemMemoEditAutoHeight.AcceptsReturn = False
        Me.RepositoryItemMemoEditAutoHeight.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoEditAutoHeight.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemMemoEditAutoHeight.Name = "RepositoryItemMemoEditAutoHeight"
        '
        'colID
        '
        Me.colID.AppearanceCell.Options.UseTextOptions = True
        Me.colID.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colALT_TREATMENT_DESCRIPTION
        '
        Me.colALT_TREATMENT_DESCRIPTION.FieldName = "ALT_TREATMENT_DESCRIPTION"
        Me.colALT_TREATMENT_DESCRIPTION.Name = "colALT_TREATMENT_DESCRIPTION"
        '
        'colCustomTreatCatAndAltTreatDesc
        '
        Me.colCustomTreatCatAndAltTreatDesc.FieldName = "CustomTreatCatAndAltTreatDesc"
        Me.colCustomTreatCatAndAltTreatDesc.Name = "colCustomTreatCatAndAltTreatDesc"
        resources.ApplyResources(Me.colCustomTreatCatAndAltTreatDesc, "colCustomTreatCatAndAltTreatDesc")
        '
        'lblLoadingData
        '
        Me.lblLoadingData.Appearance.BackColor = CType(resources.GetObject("lblLoadingData.Appearance.BackColor"), System.Drawing.Color)
        resources.ApplyResources(Me.lblLoadingData, "lblLoadingData")
        Me.lblLoadingData.Name = "lblLoadingData"
        '
        'BarManagerMain
        '
        Me.BarManagerMain.DockControls.Add(Me.barDockControlTop)
        Me.BarManagerMain.DockControls.Add(Me.barDockControlBottom)
        Me.BarManagerMain.DockControls.Add(Me.barDockControlLeft)
        Me.BarManagerMain.DockControls.Add(Me.barDockControlRight)
        Me.BarManagerMain.Form = Me
        Me.BarManagerMain.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItemAllagiSeYparxousa, Me.BarButtonItemTransferAltTreatToRecomTreat, Me.BarButtonItemProepiskopisiSxediouTherapeias})
        Me.BarManagerMain.MaxItemId = 3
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
        'BarButtonItemAllagiSeYparxousa
        '
        resources.ApplyResources(Me.BarButtonItemAllagiSeYparxousa, "BarButtonItemAllagiSeYparxousa")
        Me.BarButtonItemAllagiSeYparxousa.Id = 0
        Me.BarButtonItemAllagiSeYparxousa.Name = "BarButtonItemAllagiSeYparxousa"
        '
        'BarButtonItemTransferAltTreatToRecomTreat
        '
        resources.ApplyResources(Me.BarButtonItemTransferAltTreatToRecomTreat, "BarButtonItemTransferAltTreatToRecomTreat")
        Me.BarButtonItemTransferAltTreatToRecomTreat.Id = 1
        Me.BarButtonItemTransferAltTreatToRecomTreat.Name = "BarButtonItemTransferAltTreatToRecomTreat"
        '
        'BarButtonItemProepiskopisiSxediouTherapeias
        '
        resources.ApplyResources(Me.BarButtonItemProepiskopisiSxediouTherapeias, "BarButtonItemProepiskopisiSxediouTherapeias")
        Me.BarButtonItemProepiskopisiSxediouTherapeias.Id = 2
        Me.BarButtonItemProepiskopisiSxediouTherapeias.Name = "BarButtonItemProepiskopisiSxediouTherapeias"
        '
        'PopupMenuTreatment
        '
        Me.PopupMenuTreatment.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemAllagiSeYparxousa), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemProepiskopisiSxediouTherapeias, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemTransferAltTreatToRecomTreat, True)})
        Me.PopupMenuTreatment.Manager = Me.BarManagerMain
        Me.PopupMenuTreatment.Name = "PopupMenuTreatment"
        '
        'ctlPatientTreatment
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblLoadingData)
        Me.Controls.Add(Me.GridCtlTreat)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "ctlPatientTreatment"
        CType(Me.GridCtlTreat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PatientTreatmentDataTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPatientTreatment1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTreat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditAutoHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManagerMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuTreatment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridCtlTreat As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTreat As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PatientTreatmentDataTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colDateAdded As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colToothNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTreatmentCategory As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNotes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblLoadingData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DsPatientTreatment1 As MainWrk.dsPatientTreatment
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEditAutoHeight As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents BarManagerMain As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PopupMenuTreatment As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarButtonItemAllagiSeYparxousa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colALT_TREATMENT_DESCRIPTION As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCustomTreatCatAndAltTreatDesc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItemTransferAltTreatToRecomTreat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemProepiskopisiSxediouTherapeias As DevExpress.XtraBars.BarButtonItem
End Class
