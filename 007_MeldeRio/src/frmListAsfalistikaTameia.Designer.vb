<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListAsfalistikaTameia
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
    Friend WithEvents AsfalTameiaOleDbDataAdapter As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents AsfalTameiaDataSet1 As AsfalTameiaDataSet
    Public WithEvents DGListAsfalTameia As Infragistics.Win.UltraWinGrid.UltraGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListAsfalistikaTameia))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("AsfalistikaTameia", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sxolia")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.DGListAsfalTameia = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.AsfalTameiaDataSet1 = New MeldeRio.AsfalTameiaDataSet
        Me.btnShow = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        CType(Me.DGListAsfalTameia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AsfalTameiaDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGListAsfalTameia
        '
        resources.ApplyResources(Me.DGListAsfalTameia, "DGListAsfalTameia")
        Me.DGListAsfalTameia.DataSource = Me.AsfalTameiaDataSet1.AsfalistikaTameia
        Appearance1.BackColor = System.Drawing.Color.DarkGray
        Appearance1.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassLight75
        Appearance1.BorderColor = System.Drawing.Color.DarkGray
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGListAsfalTameia.DisplayLayout.Appearance = Appearance1
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.Width = 196
        Appearance2.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn3.CellAppearance = Appearance2
        UltraGridColumn3.Header.Caption = resources.GetString("resource.Caption")
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridBand1.Columns.Add(UltraGridColumn3)
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand1.Override.RowSelectorWidth = 20
        Me.DGListAsfalTameia.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.DGListAsfalTameia.DisplayLayout.Override.ActiveRowAppearance = Appearance3
        Me.DGListAsfalTameia.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGListAsfalTameia.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListAsfalTameia.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListAsfalTameia.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.DGListAsfalTameia.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGListAsfalTameia.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGListAsfalTameia.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DGListAsfalTameia.DisplayLayout.Override.EditCellAppearance = Appearance4
        Appearance5.AlphaLevel = CType(255, Short)
        Appearance5.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGListAsfalTameia.DisplayLayout.Override.HeaderAppearance = Appearance5
        Me.DGListAsfalTameia.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance6.BorderColor = System.Drawing.Color.White
        Me.DGListAsfalTameia.DisplayLayout.Override.RowAlternateAppearance = Appearance6
        Appearance7.BorderColor = System.Drawing.Color.White
        Me.DGListAsfalTameia.DisplayLayout.Override.RowAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.White
        Me.DGListAsfalTameia.DisplayLayout.Override.RowSelectorAppearance = Appearance8
        Me.DGListAsfalTameia.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.DGListAsfalTameia.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGListAsfalTameia.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.DGListAsfalTameia.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.DGListAsfalTameia.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGListAsfalTameia.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.DGListAsfalTameia.FlatMode = True
        Me.DGListAsfalTameia.Name = "DGListAsfalTameia"
        Me.DGListAsfalTameia.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'AsfalTameiaDataSet1
        '
        Me.AsfalTameiaDataSet1.DataSetName = "AsfalTameiaDataSet"
        Me.AsfalTameiaDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.AsfalTameiaDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'AsfalTameiaOleDbDataAdapter
        '
        '
        'OleDbSelectCommand1
        '
        '
        'frmListAsfalistikaTameia
        '
        Me.AcceptButton = Me.btnShow
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.DGListAsfalTameia)
        Me.Name = "frmListAsfalistikaTameia"
        CType(Me.DGListAsfalTameia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AsfalTameiaDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
