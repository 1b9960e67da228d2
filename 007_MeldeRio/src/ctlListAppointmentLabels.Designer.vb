<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlListAppointmentLabels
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlListAppointmentLabels))
        Me.GridCtlListAptLabels = New DevExpress.XtraGrid.GridControl()
        Me.APPOINTMENTLABELSBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsAppointmentLabels = New MainWrk.dsAppointmentLabels()
        Me.GridViewListAptLabels = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colNAME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEditName = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.colCOLOR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemColorEdit = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.lblLoadingData = New DevExpress.XtraEditors.LabelControl()
        Me.AppointmenT_LABELS_FIREBIRD_TableAdapter1 = New MainWrk.dsAppointmentLabelsTableAdapters.APPOINTMENT_LABELS_FIREBIRD_TableAdapter()
        Me.tmrSaved = New System.Windows.Forms.Timer(Me.components)
        Me.lblSaved = New DevExpress.XtraEditors.LabelControl()
        Me.lblDeleteted = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GridCtlListAptLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.APPOINTMENTLABELSBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAppointmentLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewListAptLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEditName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridCtlListAptLabels
        '
        Me.GridCtlListAptLabels.DataSource = Me.APPOINTMENTLABELSBindingSource
        resources.ApplyResources(Me.GridCtlListAptLabels, "GridCtlListAptLabels")
        Me.GridCtlListAptLabels.EmbeddedNavigator.TextStringFormat = resources.GetString("GridCtlListAptLabels.EmbeddedNavigator.TextStringFormat")
        Me.GridCtlListAptLabels.MainView = Me.GridViewListAptLabels
        Me.GridCtlListAptLabels.Name = "GridCtlListAptLabels"
        Me.GridCtlListAptLabels.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemColorEdit, Me.RepositoryItemTextEditName})
        Me.GridCtlListAptLabels.UseEmbeddedNavigator = True
        Me.GridCtlListAptLabels.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewListAptLabels})
        '
        'APPOINTMENTLABELSBindingSource
        '
        Me.APPOINTMENTLABELSBindingSource.DataMember = "APPOINTMENT_LABELS"
        Me.APPOINTMENTLABELSBindingSource.DataSource = Me.DsAppointmentLabels
        '
        'DsAppointmentLabels
        '
        Me.DsAppointmentLabels.DataSetName = "dsAppointmentLabels"
        Me.DsAppointmentLabels.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridViewListAptLabels
        '
        Me.GridViewListAptLabels.Appearance.TopNewRow.BackColor = CType(resources.GetObject("GridViewListAptLabels.Appearance.TopNewRow.BackColor"), System.Drawing.Color)
        Me.GridViewListAptLabels.Appearance.TopNewRow.BackColor2 = CType(resources.GetObject("GridViewListAptLabels.Appearance.TopNewRow.BackColor2"), System.Drawing.Color)
        Me.GridViewListAptLabels.Appearance.TopNewRow.Font = CType(resources.GetObject("GridViewListAptLabels.Appearance.TopNewRow.Font"), System.Drawing.Font)
        Me.GridViewListAptLabels.Appearance.TopNewRow.ForeColor = CType(resources.GetObject("GridViewListAptLabels.Appearance.TopNewRow.ForeColor"), System.Drawing.Color)
        Me.GridViewListAptLabels.Appearance.TopNewRow.GradientMode = CType(resources.GetObject("GridViewListAptLabels.Appearance.TopNewRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.GridViewListAptLabels.Appearance.TopNewRow.Options.UseBackColor = True
        Me.GridViewListAptLabels.Appearance.TopNewRow.Options.UseFont = True
        Me.GridViewListAptLabels.Appearance.TopNewRow.Options.UseForeColor = True
        Me.GridViewListAptLabels.Appearance.TopNewRow.Options.UseTextOptions = True
        Me.GridViewListAptLabels.Appearance.TopNewRow.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridViewListAptLabels.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colNAME, Me.colCOLOR})
        Me.GridViewListAptLabels.GridControl = Me.GridCtlListAptLabels
        Me.GridViewListAptLabels.Name = "GridViewListAptLabels"
        resources.ApplyResources(Me.GridViewListAptLabels, "GridViewListAptLabels")
        Me.GridViewListAptLabels.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewListAptLabels.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewListAptLabels.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseUp
        Me.GridViewListAptLabels.OptionsCustomization.AllowGroup = False
        Me.GridViewListAptLabels.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridViewListAptLabels.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewListAptLabels.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.GridViewListAptLabels.OptionsView.ShowGroupPanel = False
        Me.GridViewListAptLabels.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colNAME, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colNAME
        '
        resources.ApplyResources(Me.colNAME, "colNAME")
        Me.colNAME.ColumnEdit = Me.RepositoryItemTextEditName
        Me.colNAME.FieldName = "NAME"
        Me.colNAME.Name = "colNAME"
        Me.colNAME.OptionsColumn.AllowShowHide = False
        Me.colNAME.OptionsColumn.FixedWidth = True
        '
        'RepositoryItemTextEditName
        '
        resources.ApplyResources(Me.RepositoryItemTextEditName, "RepositoryItemTextEditName")
        Me.RepositoryItemTextEditName.MaxLength = 50
        Me.RepositoryItemTextEditName.Name = "RepositoryItemTextEditName"
        '
        'colCOLOR
        '
        resources.ApplyResources(Me.colCOLOR, "colCOLOR")
        Me.colCOLOR.ColumnEdit = Me.RepositoryItemColorEdit
        Me.colCOLOR.FieldName = "COLOR"
        Me.colCOLOR.Name = "colCOLOR"
        Me.colCOLOR.OptionsColumn.AllowShowHide = False
        '
        'RepositoryItemColorEdit
        '
        resources.ApplyResources(Me.RepositoryItemColorEdit, "RepositoryItemColorEdit")
        Me.RepositoryItemColorEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemColorEdit.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemColorEdit.Name = "RepositoryItemColorEdit"
        Me.RepositoryItemColorEdit.StoreColorAsInteger = True
        '
        'lblLoadingData
        '
        Me.lblLoadingData.Appearance.BackColor = CType(resources.GetObject("lblLoadingData.Appearance.BackColor"), System.Drawing.Color)
        resources.ApplyResources(Me.lblLoadingData, "lblLoadingData")
        Me.lblLoadingData.Name = "lblLoadingData"
        '
        'AppointmenT_LABELS_FIREBIRD_TableAdapter1
        '
        Me.AppointmenT_LABELS_FIREBIRD_TableAdapter1.ClearBeforeFill = True
        '
        'tmrSaved
        '
        Me.tmrSaved.Interval = 3000
        '
        'lblSaved
        '
        Me.lblSaved.Appearance.BackColor = CType(resources.GetObject("lblSaved.Appearance.BackColor"), System.Drawing.Color)
        Me.lblSaved.Appearance.Font = CType(resources.GetObject("lblSaved.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblSaved, "lblSaved")
        Me.lblSaved.Name = "lblSaved"
        '
        'lblDeleteted
        '
        Me.lblDeleteted.Appearance.BackColor = CType(resources.GetObject("lblDeleteted.Appearance.BackColor"), System.Drawing.Color)
        Me.lblDeleteted.Appearance.Font = CType(resources.GetObject("lblDeleteted.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblDeleteted, "lblDeleteted")
        Me.lblDeleteted.Name = "lblDeleteted"
        '
        'ctlListAppointmentLabels
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDeleteted)
        Me.Controls.Add(Me.lblSaved)
        Me.Controls.Add(Me.lblLoadingData)
        Me.Controls.Add(Me.GridCtlListAptLabels)
        Me.Name = "ctlListAppointmentLabels"
        CType(Me.GridCtlListAptLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.APPOINTMENTLABELSBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAppointmentLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewListAptLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEditName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridCtlListAptLabels As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewListAptLabels As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents APPOINTMENTLABELSBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colNAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCOLOR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemColorEdit As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents lblLoadingData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DsAppointmentLabels As MainWrk.dsAppointmentLabels
    Friend WithEvents AppointmenT_LABELS_FIREBIRD_TableAdapter1 As MainWrk.dsAppointmentLabelsTableAdapters.APPOINTMENT_LABELS_FIREBIRD_TableAdapter
    Friend WithEvents tmrSaved As System.Windows.Forms.Timer
    Friend WithEvents lblSaved As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDeleteted As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RepositoryItemTextEditName As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

End Class
