<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListTreatmentWorks
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents SearchTreatmentWorksDataSet11 As MeldeRio.SearchTreatmentWorksDataSet1
    Friend WithEvents ListTreatmentWorksDataSet11 As MeldeRio.ListTreatmentWorksDataSet1
    Public WithEvents DGSearchTreatmentWorks As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents PanelBottomAddEditDelete As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelBottomSelect As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEpilogi As DevExpress.XtraEditors.SimpleButton
    Public WithEvents DGListTreatmentWorks As Infragistics.Win.UltraWinGrid.UltraGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TreatmentWorks", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListTreatmentWorks))
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Price")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WorkCategory")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TreatmentWorks", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Price")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WorkCategory")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.DGSearchTreatmentWorks = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.SearchTreatmentWorksDataSet11 = New MeldeRio.SearchTreatmentWorksDataSet1
        Me.DGListTreatmentWorks = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ListTreatmentWorksDataSet11 = New MeldeRio.ListTreatmentWorksDataSet1
        Me.btnShow = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.PanelBottomAddEditDelete = New DevExpress.XtraEditors.PanelControl
        Me.PanelBottomSelect = New DevExpress.XtraEditors.PanelControl
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.btnEpilogi = New DevExpress.XtraEditors.SimpleButton
        CType(Me.DGSearchTreatmentWorks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchTreatmentWorksDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGListTreatmentWorks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListTreatmentWorksDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelBottomAddEditDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBottomAddEditDelete.SuspendLayout()
        CType(Me.PanelBottomSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBottomSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGSearchTreatmentWorks
        '
        Me.DGSearchTreatmentWorks.DataSource = Me.SearchTreatmentWorksDataSet11
        Appearance1.BorderColor = System.Drawing.Color.DarkGray
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGSearchTreatmentWorks.DisplayLayout.Appearance = Appearance1
        UltraGridColumn1.Hidden = True
        UltraGridColumn10.Header.Caption = resources.GetString("resource.Caption")
        UltraGridColumn11.Header.Caption = resources.GetString("resource.Caption1")
        UltraGridColumn12.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12})
        Me.DGSearchTreatmentWorks.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.ActiveCellAppearance = Appearance2
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BorderColor = System.Drawing.Color.White
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.CellAppearance = Appearance3
        Appearance4.BorderColor = System.Drawing.Color.White
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance4.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.HeaderAppearance = Appearance4
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance5.BorderColor = System.Drawing.Color.White
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.RowAppearance = Appearance5
        Appearance6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.RowSelectorAppearance = Appearance6
        Me.DGSearchTreatmentWorks.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGSearchTreatmentWorks.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        resources.ApplyResources(Me.DGSearchTreatmentWorks, "DGSearchTreatmentWorks")
        Me.DGSearchTreatmentWorks.FlatMode = True
        Me.DGSearchTreatmentWorks.Name = "DGSearchTreatmentWorks"
        '
        'SearchTreatmentWorksDataSet11
        '
        Me.SearchTreatmentWorksDataSet11.DataSetName = "SearchTreatmentWorksDataSet1"
        Me.SearchTreatmentWorksDataSet11.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.SearchTreatmentWorksDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DGListTreatmentWorks
        '
        Me.DGListTreatmentWorks.DataSource = Me.ListTreatmentWorksDataSet11.TreatmentWorks
        Appearance14.BackColor = System.Drawing.Color.DarkGray
        Appearance14.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance14.BorderColor = System.Drawing.Color.DarkGray
        Appearance14.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGListTreatmentWorks.DisplayLayout.Appearance = Appearance14
        UltraGridColumn2.Hidden = True
        UltraGridColumn5.Hidden = True
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        UltraGridBand2.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand2.Override.RowSelectorWidth = 20
        Me.DGListTreatmentWorks.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.DGListTreatmentWorks.DisplayLayout.Override.ActiveRowAppearance = Appearance15
        Me.DGListTreatmentWorks.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGListTreatmentWorks.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListTreatmentWorks.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListTreatmentWorks.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.DGListTreatmentWorks.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListTreatmentWorks.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGListTreatmentWorks.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DGListTreatmentWorks.DisplayLayout.Override.EditCellAppearance = Appearance24
        Appearance10.AlphaLevel = CType(255, Short)
        Appearance10.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGListTreatmentWorks.DisplayLayout.Override.HeaderAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance11.BorderColor = System.Drawing.Color.White
        Me.DGListTreatmentWorks.DisplayLayout.Override.RowAlternateAppearance = Appearance11
        Appearance12.BorderColor = System.Drawing.Color.White
        Me.DGListTreatmentWorks.DisplayLayout.Override.RowAppearance = Appearance12
        Appearance13.BorderColor = System.Drawing.Color.White
        Me.DGListTreatmentWorks.DisplayLayout.Override.RowSelectorAppearance = Appearance13
        Me.DGListTreatmentWorks.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.DGListTreatmentWorks.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGListTreatmentWorks.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.DGListTreatmentWorks.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.DGListTreatmentWorks.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGListTreatmentWorks.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
        resources.ApplyResources(Me.DGListTreatmentWorks, "DGListTreatmentWorks")
        Me.DGListTreatmentWorks.FlatMode = True
        Me.DGListTreatmentWorks.Name = "DGListTreatmentWorks"
        Me.DGListTreatmentWorks.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'ListTreatmentWorksDataSet11
        '
        Me.ListTreatmentWorksDataSet11.DataSetName = "ListTreatmentWorksDataSet1"
        Me.ListTreatmentWorksDataSet11.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ListTreatmentWorksDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnShow
        '
        resources.ApplyResources(Me.btnShow, "btnShow")
        Me.btnShow.Name = "btnShow"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        '
        'OleDbConnection1
        '
        '
        'OleDbDataAdapter1
        '
        '
        'OleDbSelectCommand1
        '
        '
        'PanelBottomAddEditDelete
        '
        Me.PanelBottomAddEditDelete.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelBottomAddEditDelete.Controls.Add(Me.btnShow)
        Me.PanelBottomAddEditDelete.Controls.Add(Me.btnDelete)
        Me.PanelBottomAddEditDelete.Controls.Add(Me.btnAdd)
        resources.ApplyResources(Me.PanelBottomAddEditDelete, "PanelBottomAddEditDelete")
        Me.PanelBottomAddEditDelete.Name = "PanelBottomAddEditDelete"
        '
        'PanelBottomSelect
        '
        Me.PanelBottomSelect.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelBottomSelect.Controls.Add(Me.btnClose)
        Me.PanelBottomSelect.Controls.Add(Me.btnEpilogi)
        resources.ApplyResources(Me.PanelBottomSelect, "PanelBottomSelect")
        Me.PanelBottomSelect.Name = "PanelBottomSelect"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnClose.LookAndFeel.UseWindowsXPTheme = True
        Me.btnClose.Name = "btnClose"
        '
        'btnEpilogi
        '
        resources.ApplyResources(Me.btnEpilogi, "btnEpilogi")
        Me.btnEpilogi.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnEpilogi.LookAndFeel.UseWindowsXPTheme = True
        Me.btnEpilogi.Name = "btnEpilogi"
        '
        'frmListTreatmentWorks
        '
        Me.AcceptButton = Me.btnShow
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGListTreatmentWorks)
        Me.Controls.Add(Me.PanelBottomSelect)
        Me.Controls.Add(Me.PanelBottomAddEditDelete)
        Me.Controls.Add(Me.DGSearchTreatmentWorks)
        Me.Name = "frmListTreatmentWorks"
        CType(Me.DGSearchTreatmentWorks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchTreatmentWorksDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGListTreatmentWorks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListTreatmentWorksDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelBottomAddEditDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBottomAddEditDelete.ResumeLayout(False)
        CType(Me.PanelBottomSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBottomSelect.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
