<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListPromitheftes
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
    Private components As System.ComponentModel.Container

    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents SearchPromitheftesDataSet1 As MeldeRio.SearchPromitheftesDataSet
    Friend WithEvents ListPromitheftesDataset1 As MeldeRio.ListPromitheftesDataset
    Public WithEvents DGSearchPromitheftes As Infragistics.Win.UltraWinGrid.UltraGrid
    Public WithEvents DGListPromitheftes As Infragistics.Win.UltraWinGrid.UltraGrid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListPromitheftes))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Promitheftes", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Promitheftis")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dieftinsi")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poli")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomosPerioxi")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Promitheftes", -1)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Promitheftis")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dieftinsi")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poli")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomosPerioxi")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1_1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnShow = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.DGSearchPromitheftes = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.SearchPromitheftesDataSet1 = New MeldeRio.SearchPromitheftesDataSet
        Me.DGListPromitheftes = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ListPromitheftesDataset1 = New MeldeRio.ListPromitheftesDataset
        CType(Me.DGSearchPromitheftes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchPromitheftesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGListPromitheftes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListPromitheftesDataset1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'DGSearchPromitheftes
        '
        resources.ApplyResources(Me.DGSearchPromitheftes, "DGSearchPromitheftes")
        Me.DGSearchPromitheftes.DataSource = Me.SearchPromitheftesDataSet1
        Appearance1.BorderColor = System.Drawing.Color.DarkGray
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGSearchPromitheftes.DisplayLayout.Appearance = Appearance1
        resources.ApplyResources(UltraGridBand1, "UltraGridBand1")
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 45
        UltraGridColumn2.Header.Caption = resources.GetString("resource.Caption")
        UltraGridColumn2.Width = 96
        UltraGridColumn3.Header.Caption = resources.GetString("resource.Caption1")
        UltraGridColumn3.Width = 78
        UltraGridColumn4.Header.Caption = resources.GetString("resource.Caption2")
        UltraGridColumn4.Width = 78
        UltraGridColumn5.Header.Caption = resources.GetString("resource.Caption3")
        UltraGridColumn5.Width = 78
        UltraGridColumn6.Header.Caption = resources.GetString("resource.Caption4")
        UltraGridColumn6.Width = 80
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridBand1.Columns.Add(UltraGridColumn3)
        UltraGridBand1.Columns.Add(UltraGridColumn4)
        UltraGridBand1.Columns.Add(UltraGridColumn5)
        UltraGridBand1.Columns.Add(UltraGridColumn6)
        Me.DGSearchPromitheftes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.DGSearchPromitheftes.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Me.DGSearchPromitheftes.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.DGSearchPromitheftes.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.DGSearchPromitheftes.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance8.BorderColor = System.Drawing.Color.White
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.DGSearchPromitheftes.DisplayLayout.Override.CellAppearance = Appearance8
        Appearance9.BorderColor = System.Drawing.Color.White
        Appearance9.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance9.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGSearchPromitheftes.DisplayLayout.Override.HeaderAppearance = Appearance9
        Me.DGSearchPromitheftes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance10.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGSearchPromitheftes.DisplayLayout.Override.RowAppearance = Appearance10
        Appearance11.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGSearchPromitheftes.DisplayLayout.Override.RowSelectorAppearance = Appearance11
        Me.DGSearchPromitheftes.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGSearchPromitheftes.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.DGSearchPromitheftes.FlatMode = True
        Me.DGSearchPromitheftes.Name = "DGSearchPromitheftes"
        '
        'SearchPromitheftesDataSet1
        '
        Me.SearchPromitheftesDataSet1.DataSetName = "SearchPromitheftesDataSet"
        Me.SearchPromitheftesDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.SearchPromitheftesDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DGListPromitheftes
        '
        resources.ApplyResources(Me.DGListPromitheftes, "DGListPromitheftes")
        Me.DGListPromitheftes.DataSource = Me.ListPromitheftesDataset1.Promitheftes
        Appearance12.BackColor = System.Drawing.Color.DarkGray
        Appearance12.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance12.BorderColor = System.Drawing.Color.DarkGray
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGListPromitheftes.DisplayLayout.Appearance = Appearance12
        resources.ApplyResources(UltraGridBand2, "UltraGridBand2")
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 45
        UltraGridColumn12.Width = 96
        UltraGridColumn13.Width = 78
        UltraGridColumn7.Width = 78
        UltraGridColumn8.Width = 78
        UltraGridColumn9.Width = 80
        UltraGridBand2.Columns.Add(UltraGridColumn11)
        UltraGridBand2.Columns.Add(UltraGridColumn12)
        UltraGridBand2.Columns.Add(UltraGridColumn13)
        UltraGridBand2.Columns.Add(UltraGridColumn7)
        UltraGridBand2.Columns.Add(UltraGridColumn8)
        UltraGridBand2.Columns.Add(UltraGridColumn9)
        UltraGridBand2.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand2.Override.RowSelectorWidth = 20
        Me.DGListPromitheftes.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.DGListPromitheftes.DisplayLayout.Override.ActiveRowAppearance = Appearance17
        Me.DGListPromitheftes.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGListPromitheftes.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListPromitheftes.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListPromitheftes.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.DGListPromitheftes.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListPromitheftes.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGListPromitheftes.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Appearance18.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DGListPromitheftes.DisplayLayout.Override.EditCellAppearance = Appearance18
        Appearance2.AlphaLevel = CType(255, Short)
        Appearance2.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGListPromitheftes.DisplayLayout.Override.HeaderAppearance = Appearance2
        Appearance1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance1_1.BorderColor = System.Drawing.Color.White
        Me.DGListPromitheftes.DisplayLayout.Override.RowAlternateAppearance = Appearance1_1
        Appearance3.BorderColor = System.Drawing.Color.White
        Me.DGListPromitheftes.DisplayLayout.Override.RowAppearance = Appearance3
        Appearance4.BorderColor = System.Drawing.Color.White
        Me.DGListPromitheftes.DisplayLayout.Override.RowSelectorAppearance = Appearance4
        Me.DGListPromitheftes.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.DGListPromitheftes.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGListPromitheftes.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.DGListPromitheftes.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.DGListPromitheftes.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGListPromitheftes.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
        Me.DGListPromitheftes.FlatMode = True
        Me.DGListPromitheftes.Name = "DGListPromitheftes"
        Me.DGListPromitheftes.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'ListPromitheftesDataset1
        '
        Me.ListPromitheftesDataset1.DataSetName = "ListPromitheftesDataset"
        Me.ListPromitheftesDataset1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ListPromitheftesDataset1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'frmListPromitheftes
        '
        Me.AcceptButton = Me.btnShow
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGSearchPromitheftes)
        Me.Controls.Add(Me.DGListPromitheftes)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Name = "frmListPromitheftes"
        CType(Me.DGSearchPromitheftes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchPromitheftesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGListPromitheftes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListPromitheftesDataset1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
