''' <summary>
''' Shows every row of the Promitheftes table in a read-only list grid, with a one-row search grid
''' above it whose cells filter the list as the user types. On load the form restores its position,
''' gives the search grid its blank criteria row, fills the list through LoadSearchGrid and
''' LoadGridData, and then restores the saved sort. The search grid's headers stand in for the
''' list's hidden headers, so horizontal scroll, column widths and sort are copied between the two
''' grids by column key. Add, Show and Delete work on the list's active row through its ID cell, and
''' a delete ends by reloading the list through UpdateGridData.
''' </summary>
Public Class frmListPromitheftes

    '-------------------------------------------------------------------
    'btnAdd_Click
    '-------------------------------------------------------------------
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' A new detail form is built on each click, and InitControlValues runs before NewRecord is
        ' set and before Show, so its controls are prepared before it becomes visible. The Finally
        ' block restores the cursor even when setup or Show throws.
        Dim objfrm As New frmPromitheftis
        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            objfrm.MdiParent = PubFrmMain
            objfrm.StartPosition = FormStartPosition.CenterScreen

            objfrm.InitControlValues()
            objfrm.NewRecord = True

            objfrm.Show()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    '-------------------------------------------------------------------
    'frmListPromitheftes_Closed
    '-------------------------------------------------------------------
    Private Sub frmListPromitheftes_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Saves the window position, then clears the shared reference so it no longer points at a
        ' closed form.
        PubObjFrm.SaveFormPosition(Me)
        PubFrmLstPromitheftes = Nothing
    End Sub

    '-------------------------------------------------------------------
    'frmListPromitheftes_Load
    '-------------------------------------------------------------------
    Private Sub frmListPromitheftes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Order matters: the search grid gets its blank criteria row before the list is filled,
        ' and the saved sort is applied last, once both grids have their columns and data.
        PubObjFrm.LoadFormPosition(Me)

        InitSearchGrid()
        InitDataGrid()
        LoadGridSort(Me, DGSearchPromitheftes, 0, True)

    End Sub

    '-------------------------------------------------------------------
    'InitDataGrid
    '-------------------------------------------------------------------
    Private Sub InitDataGrid()


        ' The list's headers are hidden because the search grid's headers label both grids. The
        ' search grid shows only a vertical scrollbar, so horizontal scrolling is done in the list
        ' and mirrored back.
        LoadSearchGrid()

        DGSearchPromitheftes.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        DGListPromitheftes.DisplayLayout.Bands(0).ColHeadersVisible = False

    End Sub
    '-------------------------------------------------------------------
    'btnShow_click
    '-------------------------------------------------------------------
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ShowPromithefti()
    End Sub

    '-------------------------------------------------------------------
    'ShowPromithefti
    '-------------------------------------------------------------------
    Private Sub ShowPromithefti()

        ' With no active row there is nothing to open. Otherwise the ID cell's text is the key
        ' handed to LoadPromithefti.
        If DGListPromitheftes.ActiveRow Is Nothing Then Exit Sub

        Dim PromithftisPk As String
        PromithftisPk = DGListPromitheftes.ActiveRow.Cells("ID").Text

        LoadPromithefti(PromithftisPk)

    End Sub

    '-------------------------------------------------------------------
    'UpdateGridData
    '-------------------------------------------------------------------
    Public Sub UpdateGridData()
        Try
            ' Public reload of the list, called here after a delete.
            LoadSearchGrid()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    '-------------------------------------------------------------------
    'DGListPromitheftes_AfterColRegionScroll
    '-------------------------------------------------------------------
    Private Sub DGListPromitheftes_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) _
    Handles DGListPromitheftes.AfterColRegionScroll

        ' Keeps the criteria cells above the list columns they filter when the list is scrolled
        ' sideways.
        DGSearchPromitheftes.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        DGSearchPromitheftes.Refresh()

    End Sub

    '-------------------------------------------------------------------
    'LoadSearchGrid
    '-------------------------------------------------------------------
    Public Sub LoadSearchGrid()

        Try

            ' --- Get the current Promithftis
            Dim StrActivePromitheftesID As String

            'Check if active row is null
            If DGListPromitheftes.ActiveRow IsNot Nothing Then
                ' The selected ID is read before the dataset is cleared so the same supplier can
                ' be selected again after the reload. If no row is active, the variable stays
                ' Nothing.
                StrActivePromitheftesID = DGListPromitheftes.ActiveRow.Cells("ID").Text
            End If

            'Clear all data
            DGListPromitheftes.BeginUpdate()
            ' Clearing first means the Merge in LoadGridData fills an empty table instead of
            ' combining fresh rows with the old ones.
            ListPromitheftesDataset1.Clear()
            DGListPromitheftes.Refresh()

            ' ----- Get the data -----
            LoadGridData()
            DGListPromitheftes.Refresh()

            'Refresh add delete show buttons
            RefreshButtonStates()
            ' The Catch branch disables these controls when a load fails, so a later successful
            ' reload must enable them again.
            btnAdd.Enabled = True
            DGListPromitheftes.Enabled = True
            DGSearchPromitheftes.Enabled = True

            ' --- Set the active row to the previously active row
            SelectUltraGridRow(DGListPromitheftes, "ID", StrActivePromitheftesID)

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")

            'Disable the grid
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnShow.Enabled = False
            DGListPromitheftes.Enabled = False
            DGSearchPromitheftes.Enabled = False

        Finally
            DGListPromitheftes.EndUpdate()
        End Try

    End Sub

    '-------------------------------------------------------------------
    'LoadGridData
    '-------------------------------------------------------------------
    Private Sub LoadGridData()

        Dim DSet As DataSet
        Dim Sql As String

        ' --- Query the data
        Sql = "SELECT ID, Promitheftis, Dieftinsi, Poli, NomosPerioxi, Simioseis FROM Promitheftes ORDER BY Promitheftis Asc"

        'Run the query
        DSet = PubObjDB.GetDataSet(Sql)
        ' Renaming the table makes Merge put the rows into the dataset's Promitheftes table, which
        ' the filter later looks up by that name.
        DSet.Tables(0).TableName = "Promitheftes"

        'Insert the row in the Dataset

        ListPromitheftesDataset1.Merge(DSet.Tables(0))

    End Sub

    '-------------------------------------------------------------------
    'InitSearchGrid
    '-------------------------------------------------------------------
    Private Sub InitSearchGrid()
        Dim I As Integer

        ' Each criteria column becomes a nullable String so any typed text can be held in it. A
        ' single blank row is then added as the one row the user types criteria into.
        For I = 0 To SearchPromitheftesDataSet1.Tables(0).Columns.Count - 1
            SearchPromitheftesDataSet1.Tables(0).Columns(I).DataType = System.Type.GetType("System.String")
            SearchPromitheftesDataSet1.Tables(0).Columns(I).AllowDBNull = True
        Next
        SearchPromitheftesDataSet1.Tables(0).NewRow()
        SearchPromitheftesDataSet1.Tables(0).Rows.Add(SearchPromitheftesDataSet1.Tables(0).NewRow())


        'Allow update
        DGSearchPromitheftes.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True

    End Sub


    '-------------------------------------------------------------------
    'DGSearchPromitheftes_AfterColRegionScroll
    '-------------------------------------------------------------------
    Private Sub DGSearchPromitheftes_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) _
    Handles DGSearchPromitheftes.AfterColRegionScroll

        ' Mirrors the scroll back, so whichever grid is scrolled, the other follows.
        DGListPromitheftes.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        DGListPromitheftes.Refresh()

    End Sub

    '-------------------------------------------------------------------
    'DGListPromitheftes_BeforeEnterEditMode
    '-------------------------------------------------------------------
    Private Sub DGListPromitheftes_BeforeEnterEditMode(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DGListPromitheftes.BeforeEnterEditMode
        ' Cancelling every attempt to enter edit mode keeps the list read-only, so rows change
        ' only through the detail form or Delete.
        e.Cancel = True

    End Sub

    '-------------------------------------------------------------------
    'DGSearchPromitheftes_CellChange
    '-------------------------------------------------------------------
    Private Sub DGSearchPromitheftes_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) _
    Handles DGSearchPromitheftes.CellChange
        Try
            ' Each change rebuilds the whole filter on the table's DefaultView. Every one of the
            ' five columns gets a LIKE '*text*' condition, joined with AND, so a row must contain
            ' each entered text in its own column. Each cell's text goes through GetStrForLike
            ' before being placed between the wildcards. Cells left blank add a condition with
            ' nothing between the wildcards.
            Dim DV As New DataView
            Dim DataF As New DataWrk.DataFunctions

            ' ----- Make the dataview visible -----
            DV = ListPromitheftesDataset1.Tables("Promitheftes").DefaultView

            ' ----- Apply the filter -----
            DV.RowFilter = "Promitheftis LIKE '*" & _
                             DataF.GetStrForLike(DGSearchPromitheftes.ActiveRow.Cells("Promitheftis").Text) & "*' AND " & _
                           "Dieftinsi LIKE '*" & _
                             DataF.GetStrForLike(DGSearchPromitheftes.ActiveRow.Cells("Dieftinsi").Text) & "*' AND " & _
                           "Poli LIKE '*" & _
                             DataF.GetStrForLike(DGSearchPromitheftes.ActiveRow.Cells("Poli").Text) & "*' AND " & _
                           "NomosPerioxi LIKE '*" & _
                             DataF.GetStrForLike(DGSearchPromitheftes.ActiveRow.Cells("NomosPerioxi").Text) & "*' AND " & _
                           "Simioseis LIKE '*" & _
                             DataF.GetStrForLike(DGSearchPromitheftes.ActiveRow.Cells("Simioseis").Text) & "*'"


            ' ----- Scroll the DGListPromitheftes horizontally -----
            DGListPromitheftes.ActiveColScrollRegion.Position = DGSearchPromitheftes.ActiveColScrollRegion.Position
            DGListPromitheftes.Refresh()

            'Refresh the button states 
            RefreshButtonStates()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    '-------------------------------------------------------------------
    'RefreshButtonStates
    '-------------------------------------------------------------------
    Private Sub RefreshButtonStates()

        ' Delete and Show both need a row to act on, so they are enabled only while the list shows
        ' at least one row.
        If DGListPromitheftes.Rows.Count > 0 Then
            btnDelete.Enabled = True
            btnShow.Enabled = True
        Else
            btnDelete.Enabled = False
            btnShow.Enabled = False
        End If

    End Sub

    '-------------------------------------------------------------------
    'DGListPromitheftes_DoubleClick
    '-------------------------------------------------------------------
    Private Sub DGListPromitheftes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles DGListPromitheftes.DoubleClick
        ShowPromithefti()
    End Sub

    '-------------------------------------------------------------------
    'ResizeGrids
    '-------------------------------------------------------------------
    Private Sub ResizeGrids()

        Try
            Dim intColumnsWidth As Integer
            Dim intWdth As Integer

            ' ----- Set the width of the grids -----
            intColumnsWidth = DGSearchPromitheftes.Width - 80


            intWdth = intColumnsWidth \ 5


            DGListPromitheftes.DisplayLayout.Bands(0).Columns("Dieftinsi").Width = intWdth
            DGSearchPromitheftes.DisplayLayout.Bands(0).Columns("Dieftinsi").Width = intWdth

            DGListPromitheftes.DisplayLayout.Bands(0).Columns("Poli").Width = intWdth
            DGSearchPromitheftes.DisplayLayout.Bands(0).Columns("Poli").Width = intWdth

            DGListPromitheftes.DisplayLayout.Bands(0).Columns("NomosPerioxi").Width = intWdth
            DGSearchPromitheftes.DisplayLayout.Bands(0).Columns("NomosPerioxi").Width = intWdth

            DGListPromitheftes.DisplayLayout.Bands(0).Columns("Simioseis").Width = intWdth
            DGSearchPromitheftes.DisplayLayout.Bands(0).Columns("Simioseis").Width = intWdth

            'Set the promitheftis
            DGSearchPromitheftes.DisplayLayout.Bands(0).Columns("Promitheftis").Width = intWdth + 40
            DGListPromitheftes.DisplayLayout.Bands(0).Columns("Promitheftis").Width = intWdtH + 40

        Catch ex As Exception

        End Try

    End Sub

    '-------------------------------------------------------------------
    'DGListPromitheftes_Resize
    '-------------------------------------------------------------------
    Private Sub DGListPromitheftes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGListPromitheftes.Resize
        ' Widths are recalculated from the search grid's width whenever the list is resized.
        ResizeGrids()
    End Sub

    '-------------------------------------------------------------------
    'btnDelete_Click
    '-------------------------------------------------------------------
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            Dim lngPromitheftisPk As String
            Dim objPromitheftis As MainWrk.cPromitheftis

            ' ---- Check we have something to delete
            If DGListPromitheftes.ActiveRow Is Nothing Then Exit Sub

            lngPromitheftisPk = DGListPromitheftes.ActiveRow.Cells("ID").Text

            If IsfrmPromitheftisLoaded(lngPromitheftisPk, True) Then
                Exit Sub
            End If


            ' ----- Confirm -----
            If MessageBox.Show(rm.GetString("Q_DELETE_SUPPLIER") & vbNewLine & vbNewLine & _
                               rm.GetString("DELETE_SUPPLIER_AND_RELATED") & vbNewLine & _
                               rm.GetString("1_PRODUCTS") & vbNewLine & _
                               rm.GetString("2_ORDERS") & vbNewLine & _
                               rm.GetString("3_RECEIPTS") & vbNewLine & _
                               rm.GetString("4_CHARGES") & vbNewLine & _
                               rm.GetString("5_PAYMENTS") _
                               , rm.GetString("DELETE_SUPPLIER") & DGListPromitheftes.ActiveRow.Cells("Promitheftis").Text, _
                               MessageBoxButtons.YesNo, _
                               System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' ----- Execute the delete -----
            objPromitheftis = New MainWrk.cPromitheftis(PubObjDB)


            ' The supplier and its related records are removed in one call. The list is then
            ' reloaded, so the deleted row disappears and the buttons are reset.
            objPromitheftis.DiagrafiPromitheftiKaiSxetikwnEgrafwn(lngPromitheftisPk)

            UpdateGridData()


        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub

    '-------------------------------------------------------------------
    'DGSearchPromitheftes_AfterColPosChanged
    '-------------------------------------------------------------------
    Private Sub DGSearchPromitheftes_AfterColPosChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterColPosChangedEventArgs) _
    Handles DGSearchPromitheftes.AfterColPosChanged
        ' Only resizes, not column moves, are copied to the list. The width of the first header in
        ' the event is applied to the list column with the same key.
        If e.PosChanged = Infragistics.Win.UltraWinGrid.PosChanged.Sized Then
            DGListPromitheftes.DisplayLayout.Bands(0).Columns(e.ColumnHeaders(0).Column.Key).Width = e.ColumnHeaders(0).Column.Width
        End If

    End Sub

    ''' <summary>
    ''' The list grid's headers are hidden, so sorting is done on the search grid's headers and
    ''' copied here by column key. The list's sort is cleared once, then every sort column is
    ''' copied across in order. The sort is saved on every change.
    ''' </summary>
    Private Sub DGSearchPromitheftes_AfterSortChange(sender As Object, e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGSearchPromitheftes.AfterSortChange
        Dim SortedColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
        ' Clearing first removes list sort columns that are no longer sorted in the search grid.
        DGListPromitheftes.DisplayLayout.Bands(0).SortedColumns.Clear()
        For Each SortedColumn In e.Band.SortedColumns
            DGListPromitheftes.DisplayLayout.Bands(0).Columns(SortedColumn.Key).SortIndicator = SortedColumn.SortIndicator
            ' Saving sits inside the loop, so it runs once for each sorted column and does not run
            ' when no column is sorted.
            SaveGridSort(Me, DGSearchPromitheftes, 0)
        Next
    End Sub

End Class
