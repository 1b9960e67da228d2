<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListOdontotexnites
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents SearchOdontotexnitesDataSet1 As MeldeRio.SearchOdontotexnitesDataSet1
    Friend WithEvents ListOdontotexnitesDataSet1 As MeldeRio.ListOdontotexnitesDataSet1
    Public WithEvents DGSearchOdontotexnites As Infragistics.Win.UltraWinGrid.UltraGrid
    Public WithEvents DGListOdontotexnites As Infragistics.Win.UltraWinGrid.UltraGrid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListOdontotexnites))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Odontotexnites", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Odontotexnitis")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dieftinsi")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poli")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomosPerioxi")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Odontotexnites", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Odontotexnitis")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dieftinsi")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poli")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomosPerioxi")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnShow = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.DGSearchOdontotexnites = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.SearchOdontotexnitesDataSet1 = New MeldeRio.SearchOdontotexnitesDataSet1
        Me.DGListOdontotexnites = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ListOdontotexnitesDataSet1 = New MeldeRio.ListOdontotexnitesDataSet1
        CType(Me.DGSearchOdontotexnites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchOdontotexnitesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGListOdontotexnites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListOdontotexnitesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'DGSearchOdontotexnites
        '
        resources.ApplyResources(Me.DGSearchOdontotexnites, "DGSearchOdontotexnites")
        Me.DGSearchOdontotexnites.DataSource = Me.SearchOdontotexnitesDataSet1.Odontotexnites
        Appearance9.BorderColor = System.Drawing.Color.DarkGray
        Appearance9.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGSearchOdontotexnites.DisplayLayout.Appearance = Appearance9
        resources.ApplyResources(UltraGridBand1, "UltraGridBand1")
        UltraGridColumn1.Hidden = True
        UltraGridColumn9.Header.Caption = resources.GetString("resource.Caption")
        UltraGridColumn10.Header.Caption = resources.GetString("resource.Caption1")
        UltraGridColumn11.Header.Caption = resources.GetString("resource.Caption2")
        UltraGridColumn12.Header.Caption = resources.GetString("resource.Caption3")
        UltraGridColumn13.Header.Caption = resources.GetString("resource.Caption4")
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridBand1.Columns.Add(UltraGridColumn9)
        UltraGridBand1.Columns.Add(UltraGridColumn10)
        UltraGridBand1.Columns.Add(UltraGridColumn11)
        UltraGridBand1.Columns.Add(UltraGridColumn12)
        UltraGridBand1.Columns.Add(UltraGridColumn13)
        Me.DGSearchOdontotexnites.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.DGSearchOdontotexnites.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Me.DGSearchOdontotexnites.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.DGSearchOdontotexnites.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.DGSearchOdontotexnites.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Appearance2.BorderColor = System.Drawing.Color.White
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.DGSearchOdontotexnites.DisplayLayout.Override.CellAppearance = Appearance2
        Appearance3.BorderColor = System.Drawing.Color.White
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance3.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGSearchOdontotexnites.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.DGSearchOdontotexnites.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance4.BorderColor = System.Drawing.Color.White
        Me.DGSearchOdontotexnites.DisplayLayout.Override.RowAppearance = Appearance4
        Appearance5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGSearchOdontotexnites.DisplayLayout.Override.RowSelectorAppearance = Appearance5
        Me.DGSearchOdontotexnites.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGSearchOdontotexnites.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.DGSearchOdontotexnites.FlatMode = True
        Me.DGSearchOdontotexnites.Name = "DGSearchOdontotexnites"
        '
        'SearchOdontotexnitesDataSet1
        '
        Me.SearchOdontotexnitesDataSet1.DataSetName = "SearchOdontotexnitesDataSet1"
        Me.SearchOdontotexnitesDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.SearchOdontotexnitesDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DGListOdontotexnites
        '
        resources.ApplyResources(Me.DGListOdontotexnites, "DGListOdontotexnites")
        Me.DGListOdontotexnites.DataSource = Me.ListOdontotexnitesDataSet1.Odontotexnites
        Appearance6.BackColor = System.Drawing.Color.DarkGray
        Appearance6.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance6.BorderColor = System.Drawing.Color.DarkGray
        Appearance6.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGListOdontotexnites.DisplayLayout.Appearance = Appearance6
        resources.ApplyResources(UltraGridBand2, "UltraGridBand2")
        UltraGridColumn2.Hidden = True
        UltraGridBand2.Columns.Add(UltraGridColumn2)
        UltraGridBand2.Columns.Add(UltraGridColumn3)
        UltraGridBand2.Columns.Add(UltraGridColumn4)
        UltraGridBand2.Columns.Add(UltraGridColumn5)
        UltraGridBand2.Columns.Add(UltraGridColumn6)
        UltraGridBand2.Columns.Add(UltraGridColumn7)
        UltraGridBand2.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        UltraGridBand2.Override.RowSelectorWidth = 20
        Me.DGListOdontotexnites.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.DGListOdontotexnites.DisplayLayout.Override.ActiveRowAppearance = Appearance12
        Me.DGListOdontotexnites.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGListOdontotexnites.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGListOdontotexnites.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        Me.DGListOdontotexnites.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.False
        Me.DGListOdontotexnites.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.DGListOdontotexnites.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGListOdontotexnites.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Appearance13.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DGListOdontotexnites.DisplayLayout.Override.EditCellAppearance = Appearance13
        Appearance8.AlphaLevel = CType(255, Short)
        Appearance8.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGListOdontotexnites.DisplayLayout.Override.HeaderAppearance = Appearance8
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance1.BorderColor = System.Drawing.Color.White
        Me.DGListOdontotexnites.DisplayLayout.Override.RowAlternateAppearance = Appearance1
        Appearance10.BorderColor = System.Drawing.Color.White
        Me.DGListOdontotexnites.DisplayLayout.Override.RowAppearance = Appearance10
        Appearance11.BorderColor = System.Drawing.Color.White
        Me.DGListOdontotexnites.DisplayLayout.Override.RowSelectorAppearance = Appearance11
        Me.DGListOdontotexnites.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGListOdontotexnites.DisplayLayout.Override.RowSelectorWidth = 20
        Me.DGListOdontotexnites.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.DGListOdontotexnites.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.DGListOdontotexnites.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Deferred
        Me.DGListOdontotexnites.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
        Me.DGListOdontotexnites.FlatMode = True
        Me.DGListOdontotexnites.Name = "DGListOdontotexnites"
        Me.DGListOdontotexnites.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'ListOdontotexnitesDataSet1
        '
        Me.ListOdontotexnitesDataSet1.DataSetName = "ListOdontotexnitesDataSet1"
        Me.ListOdontotexnitesDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ListOdontotexnitesDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'frmListOdontotexnites
        '
        Me.AcceptButton = Me.btnShow
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGSearchOdontotexnites)
        Me.Controls.Add(Me.DGListOdontotexnites)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Name = "frmListOdontotexnites"
        CType(Me.DGSearchOdontotexnites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchOdontotexnitesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGListOdontotexnites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListOdontotexnitesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
