Partial Class frmListFarmaka
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListFarmaka))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Farmaka", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dosologia", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBColumnCheck", 0)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Farmaka", -1)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dosologia")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBColumnCheck", 0)
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.DGSearchFarmaka = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.SearchFarmakaDataSet1 = New MeldeRio.SearchFarmakaDataSet
        Me.DGListFarmaka = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ListFarmakaDataSet1 = New MeldeRio.ListFarmakaDataSet
        Me.btnShow = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnSyntagi = New System.Windows.Forms.Button
        CType(Me.DGSearchFarmaka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchFarmakaDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGListFarmaka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListFarmakaDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGSearchFarmaka
        '
        resources.ApplyResources(Me.DGSearchFarmaka, "DGSearchFarmaka")
        Me.DGSearchFarmaka.DataSource = Me.SearchFarmakaDataSet1.Farmaka
        Appearance7.BorderColor = System.Drawing.Color.DarkGray
        Appearance7.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGSearchFarmaka.DisplayLayout.Appearance = Appearance7
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.Header.Caption = resources.GetString("resource.Caption")
        UltraGridColumn2.Width = 152
        UltraGridColumn3.Header.Caption = resources.GetString("resource.Caption1")
        Appearance4.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn4.CellAppearance = Appearance4
        UltraGridColumn4.Header.Caption = resources.GetString("resource.Caption2")
        UltraGridColumn5.AutoEdit = False
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn5.DataType = GetType(Boolean)
        UltraGridColumn5.Header.Caption = resources.GetString("resource.Caption3")
        UltraGridColumn5.Width = 49
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridBand1.Columns.Add(UltraGridColumn3)
        UltraGridBand1.Columns.Add(UltraGridColumn4)
        UltraGridBand1.Columns.Add(UltraGridColumn5)
        Me.DGSearchFarmaka.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.DGSearchFarmaka.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Me.DGSearchFarmaka.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.DGSearchFarmaka.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.DGSearchFarmaka.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance63.BorderColor = System.Drawing.Color.White
        Appearance63.ForeColor = System.Drawing.Color.Black
        Me.DGSearchFarmaka.DisplayLayout.Override.CellAppearance = Appearance63
        Appearance61.BorderColor = System.Drawing.Color.White
        Appearance61.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance61.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGSearchFarmaka.DisplayLayout.Override.HeaderAppearance = Appearance61
        Me.DGSearchFarmaka.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance62.BorderColor = System.Drawing.Color.White
        Me.DGSearchFarmaka.DisplayLayout.Override.RowAppearance = Appearance62
        Appearance64.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGSearchFarmaka.DisplayLayout.Override.RowSelectorAppearance = Appearance64
        Me.DGSearchFarmaka.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGSearchFarmaka.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.DGSearchFarmaka.FlatMode = True
        Me.DGSearchFarmaka.Name = "DGSearchFarmaka"
        '
        'SearchFarmakaDataSet1
        '
        Me.SearchFarmakaDataSet1.DataSetName = "SearchFarmakaDataSet"
        Me.SearchFarmakaDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.SearchFarmakaDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DGListFarmaka
        '
        resources.ApplyResources(Me.DGListFarmaka, "DGListFarmaka")
        Me.DGListFarmaka.DataSource = Me.ListFarmakaDataSet1.Farmaka
        Appearance65.BackColor = System.Drawing.Color.DarkGray
        Appearance65.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance65.BorderColor = System.Drawing.Color.DarkGray
        Appearance65.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGListFarmaka.DisplayLayout.Appearance = Appearance65
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.Width = 152
        UltraGridColumn8.Width = 103
        Appearance51.FontData.Italic = CType(resources.GetObject("resource.Italic1"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn9.CellAppearance = Appearance51
        UltraGridColumn10.DataType = GetType(Boolean)
        UltraGridColumn10.Header.Caption = resources.GetString("resource.Caption4")
        UltraGridColumn10.MinWidth = 17
        UltraGridColumn10.Width = 49
        UltraGridBand2.Columns.Add(UltraGridColumn6)
        UltraGridBand2.Columns.Add(UltraGridColumn7)
        UltraGridBand2.Columns.Add(UltraGridColumn8)
        UltraGridBand2.Columns.Add(UltraGridColumn9)
        UltraGridBand2.Columns.Add(UltraGridColumn10)
        UltraGridBand2.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand2.Override.RowSelectorWidth = 20
        Me.DGListFarmaka.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.DGListFarmaka.DisplayLayout.Override.ActiveRowAppearance = Appearance52
        Me.DGListFarmaka.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGListFarmaka.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListFarmaka.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListFarmaka.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.DGListFarmaka.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListFarmaka.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGListFarmaka.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Appearance53.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DGListFarmaka.DisplayLayout.Override.EditCellAppearance = Appearance53
        Appearance54.AlphaLevel = CType(255, Short)
        Appearance54.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGListFarmaka.DisplayLayout.Override.HeaderAppearance = Appearance54
        Appearance55.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance55.BorderColor = System.Drawing.Color.White
        Me.DGListFarmaka.DisplayLayout.Override.RowAlternateAppearance = Appearance55
        Appearance56.BorderColor = System.Drawing.Color.White
        Me.DGListFarmaka.DisplayLayout.Override.RowAppearance = Appearance56
        Appearance21.BorderColor = System.Drawing.Color.White
        Me.DGListFarmaka.DisplayLayout.Override.RowSelectorAppearance = Appearance21
        Me.DGListFarmaka.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.DGListFarmaka.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGListFarmaka.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.DGListFarmaka.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.DGListFarmaka.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGListFarmaka.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
        Me.DGListFarmaka.FlatMode = True
        Me.DGListFarmaka.Name = "DGListFarmaka"
        Me.DGListFarmaka.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'ListFarmakaDataSet1
        '
        Me.ListFarmakaDataSet1.DataSetName = "ListFarmakaDataSet"
        Me.ListFarmakaDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ListFarmakaDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'btnSyntagi
        '
        resources.ApplyResources(Me.btnSyntagi, "btnSyntagi")
        Me.btnSyntagi.Name = "btnSyntagi"
        '
        'frmListFarmaka
        '
        Me.AcceptButton = Me.btnShow
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGSearchFarmaka)
        Me.Controls.Add(Me.DGListFarmaka)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnSyntagi)
        Me.Name = "frmListFarmaka"
        CType(Me.DGSearchFarmaka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchFarmakaDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGListFarmaka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListFarmakaDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Public WithEvents DGSearchFarmaka As Infragistics.Win.UltraWinGrid.UltraGrid
    Public WithEvents DGListFarmaka As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents btnSyntagi As System.Windows.Forms.Button
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents SearchFarmakaDataSet1 As MeldeRio.SearchFarmakaDataSet
    Friend WithEvents ListFarmakaDataSet1 As MeldeRio.ListFarmakaDataSet
End Class
