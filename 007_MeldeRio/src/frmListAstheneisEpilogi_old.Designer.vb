<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListAstheneisEpilogi_old
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BaseListAstheneis1 As BaseListAstheneis
    Friend WithEvents OleDbBaseListAstheneisDataAdapter As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbBaseListAstheneis As System.Data.OleDb.OleDbConnection
    Friend WithEvents DGSearchAstheneis As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BaseSearchAstheneis1 As BaseSearchAstheneis
    Friend WithEvents DGListAstheneis As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnEpilogi As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListAstheneisEpilogi_old))
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Astheneis", -1)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Onoma")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Eponimo", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Patronimo")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dieftinsi")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomosPerioxi")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poli")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TK")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Epagelma")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Taftotita")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sistisas")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerTil1")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerTil2")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerTil3")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerTil4")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Til1")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Til2")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Til3")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Til4")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBColumnPhone")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Astheneis", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Onoma")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Eponimo")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Patronimo")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dieftinsi")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomosPerioxi")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poli")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TK")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Epagelma")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Taftotita")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sistisas")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerTil1")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerTil2")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerTil3")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PerTil4")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Til1")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Til2")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Til3")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Til4")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBColumnPhone")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BaseListAstheneis1 = New BaseListAstheneis()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnEpilogi = New System.Windows.Forms.Button()
        Me.DGSearchAstheneis = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.BaseSearchAstheneis1 = New BaseSearchAstheneis()
        Me.DGListAstheneis = New Infragistics.Win.UltraWinGrid.UltraGrid()
        CType(Me.BaseListAstheneis1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGSearchAstheneis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseSearchAstheneis1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGListAstheneis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BaseListAstheneis1
        '
        Me.BaseListAstheneis1.DataSetName = "BaseListAstheneis"
        Me.BaseListAstheneis1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.BaseListAstheneis1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'btnEpilogi
        '
        resources.ApplyResources(Me.btnEpilogi, "btnEpilogi")
        Me.btnEpilogi.Name = "btnEpilogi"
        '
        'OleDbBaseListAstheneisDataAdapter
        '
        '
        'OleDbSelectCommand1
        '
        '
        'OleDbBaseListAstheneis
        '
        '
        'DGSearchAstheneis
        '
        resources.ApplyResources(Me.DGSearchAstheneis, "DGSearchAstheneis")
        Me.DGSearchAstheneis.DataSource = Me.BaseSearchAstheneis1
        Appearance5.BorderColor = System.Drawing.Color.DarkGray
        Appearance5.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGSearchAstheneis.DisplayLayout.Appearance = Appearance5
        UltraGridColumn4.Header.Caption = resources.GetString("resource.Caption")
        UltraGridColumn4.Header.VisiblePosition = 11
        UltraGridColumn5.Header.Caption = resources.GetString("resource.Caption1")
        UltraGridColumn6.Header.Caption = resources.GetString("resource.Caption2")
        UltraGridColumn6.Header.VisiblePosition = 0
        UltraGridColumn7.Header.Caption = resources.GetString("resource.Caption3")
        UltraGridColumn7.Header.VisiblePosition = 2
        UltraGridColumn8.Header.Caption = resources.GetString("resource.Caption4")
        UltraGridColumn8.Header.VisiblePosition = 6
        UltraGridColumn9.Header.Caption = resources.GetString("resource.Caption5")
        UltraGridColumn9.Header.VisiblePosition = 7
        UltraGridColumn10.Header.Caption = resources.GetString("resource.Caption6")
        UltraGridColumn10.Header.VisiblePosition = 8
        UltraGridColumn11.Header.Caption = resources.GetString("resource.Caption7")
        UltraGridColumn11.Header.VisiblePosition = 9
        UltraGridColumn12.Header.Caption = resources.GetString("resource.Caption8")
        UltraGridColumn12.Header.VisiblePosition = 4
        UltraGridColumn13.Header.Caption = resources.GetString("resource.Caption9")
        UltraGridColumn13.Header.VisiblePosition = 10
        UltraGridColumn14.Header.Caption = resources.GetString("resource.Caption10")
        UltraGridColumn14.Header.VisiblePosition = 12
        UltraGridColumn15.Header.VisiblePosition = 5
        UltraGridColumn16.Header.VisiblePosition = 13
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.Header.VisiblePosition = 14
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.Header.VisiblePosition = 15
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 16
        UltraGridColumn19.Hidden = True
        UltraGridColumn20.Header.VisiblePosition = 17
        UltraGridColumn20.Hidden = True
        UltraGridColumn21.Header.VisiblePosition = 18
        UltraGridColumn21.Hidden = True
        UltraGridColumn22.Header.VisiblePosition = 19
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 20
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.VisiblePosition = 3
        UltraGridColumn24.Width = 150
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24})
        resources.ApplyResources(UltraGridBand2, "UltraGridBand1")
        Me.DGSearchAstheneis.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.DGSearchAstheneis.DisplayLayout.Override.ActiveCellAppearance = Appearance1
        Me.DGSearchAstheneis.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.DGSearchAstheneis.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.DGSearchAstheneis.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BorderColor = System.Drawing.Color.White
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.DGSearchAstheneis.DisplayLayout.Override.CellAppearance = Appearance2
        Appearance3.BorderColor = System.Drawing.Color.White
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance3.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.DGSearchAstheneis.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.DGSearchAstheneis.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance4.BorderColor = System.Drawing.Color.White
        Me.DGSearchAstheneis.DisplayLayout.Override.RowAppearance = Appearance4
        Appearance6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGSearchAstheneis.DisplayLayout.Override.RowSelectorAppearance = Appearance6
        Me.DGSearchAstheneis.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGSearchAstheneis.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.DGSearchAstheneis.FlatMode = True
        Me.DGSearchAstheneis.Name = "DGSearchAstheneis"
        '
        'BaseSearchAstheneis1
        '
        Me.BaseSearchAstheneis1.DataSetName = "BaseSearchAstheneis"
        Me.BaseSearchAstheneis1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.BaseSearchAstheneis1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DGListAstheneis
        '
        resources.ApplyResources(Me.DGListAstheneis, "DGListAstheneis")
        Me.DGListAstheneis.DataSource = Me.BaseListAstheneis1.Astheneis
        Appearance7.BackColor = System.Drawing.Color.DarkGray
        Appearance7.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.BorderColor = System.Drawing.Color.DarkGray
        Appearance7.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGListAstheneis.DisplayLayout.Appearance = Appearance7
        UltraGridColumn1.Header.VisiblePosition = 11
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn25.Header.VisiblePosition = 2
        UltraGridColumn26.Header.VisiblePosition = 6
        UltraGridColumn27.Header.VisiblePosition = 7
        UltraGridColumn28.Header.VisiblePosition = 8
        UltraGridColumn29.Header.VisiblePosition = 9
        UltraGridColumn30.Header.VisiblePosition = 4
        UltraGridColumn31.Header.VisiblePosition = 10
        UltraGridColumn32.Header.VisiblePosition = 12
        UltraGridColumn33.Header.VisiblePosition = 5
        UltraGridColumn34.Header.VisiblePosition = 13
        UltraGridColumn34.Hidden = True
        UltraGridColumn35.Header.VisiblePosition = 14
        UltraGridColumn35.Hidden = True
        UltraGridColumn36.Header.VisiblePosition = 15
        UltraGridColumn36.Hidden = True
        UltraGridColumn37.Header.VisiblePosition = 16
        UltraGridColumn37.Hidden = True
        UltraGridColumn38.Header.VisiblePosition = 17
        UltraGridColumn38.Hidden = True
        UltraGridColumn39.Header.VisiblePosition = 18
        UltraGridColumn39.Hidden = True
        UltraGridColumn40.Header.VisiblePosition = 19
        UltraGridColumn40.Hidden = True
        UltraGridColumn41.Header.VisiblePosition = 20
        UltraGridColumn41.Hidden = True
        UltraGridColumn42.Header.VisiblePosition = 3
        UltraGridColumn42.Width = 150
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42})
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand1.Override.RowSelectorWidth = 20
        resources.ApplyResources(UltraGridBand1, "UltraGridBand2")
        Me.DGListAstheneis.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.DGListAstheneis.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.DGListAstheneis.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.DGListAstheneis.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListAstheneis.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListAstheneis.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.DGListAstheneis.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListAstheneis.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGListAstheneis.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DGListAstheneis.DisplayLayout.Override.EditCellAppearance = Appearance9
        Appearance10.AlphaLevel = CType(255, Short)
        Appearance10.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.DGListAstheneis.DisplayLayout.Override.HeaderAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance11.BorderColor = System.Drawing.Color.White
        Me.DGListAstheneis.DisplayLayout.Override.RowAlternateAppearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance12.BorderColor = System.Drawing.Color.White
        Me.DGListAstheneis.DisplayLayout.Override.RowAppearance = Appearance12
        Appearance13.BorderColor = System.Drawing.Color.White
        Me.DGListAstheneis.DisplayLayout.Override.RowSelectorAppearance = Appearance13
        Me.DGListAstheneis.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.DGListAstheneis.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGListAstheneis.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.DGListAstheneis.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.DGListAstheneis.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGListAstheneis.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
        Me.DGListAstheneis.FlatMode = True
        Me.DGListAstheneis.Name = "DGListAstheneis"
        Me.DGListAstheneis.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'frmListAstheneisEpilogi
        '
        Me.AcceptButton = Me.btnEpilogi
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.DGListAstheneis)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnEpilogi)
        Me.Controls.Add(Me.DGSearchAstheneis)
        Me.MinimizeBox = False
        Me.Name = "frmListAstheneisEpilogi"
        Me.ShowInTaskbar = False
        CType(Me.BaseListAstheneis1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGSearchAstheneis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseSearchAstheneis1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGListAstheneis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
