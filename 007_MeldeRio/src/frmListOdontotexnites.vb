' Lists dental technicians from the Odontotexnites table in a read-only grid, with a one-row
' search grid above it whose cells filter that list as the user types. Loading runs
' LoadSearchGrid, then LoadGridData: the bound dataset is cleared and refilled, button states are
' recomputed and the previously active technician is reselected. The two grids are kept aligned,
' so horizontal scrolling, column width and sort order on one are copied to the other. Add, show
' and delete either open the technician form or call the shared delete routine and reload the
' list.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DataWrk
Public Class frmListOdontotexnites

#Region " Windows Form Designer generated code "


#End Region

    ''' <summary>
    ''' Prepares a blank technician form as an MDI child, with InitControlValues and NewRecord set
    ''' before Show, so the form starts in new-record mode.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmOdontotexitis As New frmOdontotexitis
        Try
            Cursor.Current = Cursors.WaitCursor
            frmOdontotexitis.MdiParent = PubFrmMain
            frmOdontotexitis.StartPosition = FormStartPosition.CenterScreen
            frmOdontotexitis.InitControlValues()
            frmOdontotexitis.NewRecord = True
            frmOdontotexitis.Show()
        Catch err As Exception
            PubObjErr.ShowBadError(err, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmListOdontotexnites_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Pairs with LoadFormPosition in the Load handler, so the window reopens where it was
        ' closed.
        PubObjFrm.SaveFormPosition(Me)
        '******************************************
        'Set to nothing global variables for forms
        '******************************************
        PubFrmLstOdontotexnites = Nothing
    End Sub

    ''' <summary>
    ''' The search grid gets its editable row before the list is filled, and the saved sort is
    ''' restored on the search grid last.
    ''' </summary>
    Private Sub frmListOdontotexnites_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
        InitSearchGrid()
        InitDataGrid()
        LoadGridSort(Me, DGSearchOdontotexnites, 0, True)
    End Sub

    ''' <summary>
    ''' Hiding the list grid's headers leaves the search grid's header row as the only column
    ''' captions above both aligned grids.
    ''' </summary>
    Private Sub InitDataGrid() 'Arxikopoish toy gride
        LoadSearchGrid()
        DGSearchOdontotexnites.DisplayLayout.Scrollbars = Scrollbars.Vertical
        DGListOdontotexnites.DisplayLayout.Bands(0).ColHeadersVisible = False
    End Sub 'InitDataGrid

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ShowOdontotexniti()
    End Sub 'btnShow_Click

    ''' <summary>
    ''' Exits quietly when no row is active, and passes the ID cell's text as a string.
    ''' </summary>
    Private Sub ShowOdontotexniti() 'Fortwnei thn Forma Odontotexnitis
        Dim strDentalTechnicianID As String
        If DGListOdontotexnites.ActiveRow Is Nothing Then Exit Sub
        strDentalTechnicianID = DGListOdontotexnites.ActiveRow.Cells("ID").Text
        LoadOdontotexniti(strDentalTechnicianID) 'Loads an existing dental technician for editing.
    End Sub
    ''' <summary>
    ''' Reloads the list after a change, for example after a delete on this form.
    ''' </summary>
    Public Sub UpdateGridData()
        Try
            LoadSearchGrid()
        Catch err As Exception
            PubObjErr.ShowBadError(err, "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the list grid's horizontal scroll position to the search grid so their columns stay
    ''' lined up. The search grid's own handler does the reverse.
    ''' </summary>
    Private Sub DGListOdontotexnites_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles DGListOdontotexnites.AfterColRegionScroll
        DGSearchOdontotexnites.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        DGSearchOdontotexnites.Refresh()
    End Sub

    Public Sub LoadSearchGrid()
        Dim numOdontotexnitisID As String
        Try
            ' The ID is read before the dataset is cleared, because clearing removes the active
            ' row. If no row was active, the ID stays Nothing.
            If DGListOdontotexnites.ActiveRow IsNot Nothing Then
                numOdontotexnitisID = DGListOdontotexnites.ActiveRow.Cells("ID").Text
            End If
            ' Suspends grid painting while the dataset is emptied and refilled. EndUpdate in
            ' Finally resumes it even when loading fails.
            DGListOdontotexnites.BeginUpdate()
            Me.ListOdontotexnitesDataSet1.Clear()
            DGListOdontotexnites.Refresh()
            LoadGridData()
            DGListOdontotexnites.Refresh()
            RefreshButtonStates()
            ' Add and both grids are re-enabled here because an earlier failed load disables them.
            btnAdd.Enabled = True
            DGListOdontotexnites.Enabled = True
            DGSearchOdontotexnites.Enabled = True
            SelectUltraGridRow(DGListOdontotexnites, "ID", numOdontotexnitisID)
        Catch err As Exception
            PubObjErr.ShowBadError(err, "")
            ' After a failed load every action and both grids are disabled, and only a later
            ' successful reload turns them back on.
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnShow.Enabled = False
            DGListOdontotexnites.Enabled = False
            DGSearchOdontotexnites.Enabled = False
        Finally
            DGListOdontotexnites.EndUpdate()
        End Try
    End Sub 'LoadSearchGrid

    ''' <summary>
    ''' Fetches every technician sorted by name. The first table is renamed to Odontotexnites so
    ''' Merge fills the dataset's table of that name, which the search filter also looks up by name.
    ''' </summary>
    Private Sub LoadGridData()
        Dim strSQL As String
        Dim objDS As DataSet
        strSQL = "SELECT ID, Odontotexnitis, Dieftinsi, Poli, NomosPerioxi, Simioseis FROM Odontotexnites " & _
                "ORDER BY Odontotexnitis Asc"
        objDS = PubObjDB.GetDataSet(strSQL)
        objDS.Tables(0).TableName = "Odontotexnites"
        Me.ListOdontotexnitesDataSet1.Merge(objDS.Tables(0))
    End Sub
    ''' <summary>
    ''' Makes every search column a nullable string so any partial text can be typed. Then exactly
    ''' one blank row is added to serve as the filter input.
    ''' </summary>
    Private Sub InitSearchGrid()
        Dim i As Integer
        For i = 0 To Me.SearchOdontotexnitesDataSet1.Tables(0).Columns.Count - 1
            Me.SearchOdontotexnitesDataSet1.Tables(0).Columns(i).DataType = System.Type.GetType("System.String")
            Me.SearchOdontotexnitesDataSet1.Tables(0).Columns(i).AllowDBNull = True
        Next
        Me.SearchOdontotexnitesDataSet1.Tables(0).NewRow()
        Me.SearchOdontotexnitesDataSet1.Tables(0).Rows.Add(Me.SearchOdontotexnitesDataSet1.Tables(0).NewRow)
        ' The search grid allows editing, while the list grid cancels every edit attempt.
        DGSearchOdontotexnites.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
    End Sub

    Private Sub DGSearchOdontotexnites_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles DGSearchOdontotexnites.AfterColRegionScroll
        DGListOdontotexnites.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        DGListOdontotexnites.Refresh()
    End Sub

    Private Sub DGListOdontotexnites_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DGListOdontotexnites.BeforeEnterEditMode
        ' Cancelling entry to edit mode keeps the list read-only; changes go through the
        ' technician form.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Each change rebuilds the filter from all five search cells. Each cell becomes LIKE '*text*'
    ''' after passing through GetStrForLike, and the clauses are joined with AND, so a row must
    ''' contain every typed fragment in the matching column. For example, typing ath in the city
    ''' cell gives Poli LIKE '*ath*' alongside the other four clauses.
    ''' </summary>
    Private Sub DGSearchOdontotexnites_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DGSearchOdontotexnites.CellChange
        Try
            Dim dv As New DataView
            Dim objFunc As New DataWrk.DataFunctions
            dv = Me.ListOdontotexnitesDataSet1.Tables("Odontotexnites").DefaultView
            dv.RowFilter = "Odontotexnitis LIKE '*" & objFunc.GetStrForLike(DGSearchOdontotexnites.ActiveRow.Cells("Odontotexnitis").Text) & "*' AND Dieftinsi LIKE '*" & objFunc.GetStrForLike(DGSearchOdontotexnites.ActiveRow.Cells("Dieftinsi").Text) & _
                         "*' AND Poli LIKE '*" & objFunc.GetStrForLike(DGSearchOdontotexnites.ActiveRow.Cells("Poli").Text) & _
                         "*' AND NomosPerioxi LIKE '*" & objFunc.GetStrForLike(DGSearchOdontotexnites.ActiveRow.Cells("NomosPerioxi").Text) & _
                         "*' AND Simioseis LIKE '*" & objFunc.GetStrForLike(DGSearchOdontotexnites.ActiveRow.Cells("Simioseis").Text) & "*'"
            ' Realigns the list with the search grid after the view changes, then updates the
            ' buttons, since filtering can leave zero rows.
            DGListOdontotexnites.ActiveColScrollRegion.Position = DGSearchOdontotexnites.ActiveColScrollRegion.Position
            DGListOdontotexnites.Refresh()
            RefreshButtonStates()
        Catch err As Exception
            PubObjErr.ShowBadError(err, "")
        End Try
    End Sub
    ''' <summary>
    ''' Delete and Show need at least one row in the list grid. Add is not affected here.
    ''' </summary>
    Private Sub RefreshButtonStates()
        If DGListOdontotexnites.Rows.Count > 0 Then
            btnDelete.Enabled = True
            btnShow.Enabled = True
        Else
            btnDelete.Enabled = False
            btnShow.Enabled = False
        End If
    End Sub

    Private Sub DGListOdontotexnites_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGListOdontotexnites.DoubleClick
        ShowOdontotexniti()
    End Sub

    Private Sub ResizeGrids()
        Dim columnWidth As Integer

        Try
            'Set widths for columns of search list
            columnWidth = (Me.DGSearchOdontotexnites.Width - 80) \ 5
            DGListOdontotexnites.DisplayLayout.Bands(0).Columns("Dieftinsi").Width = columnWidth
            DGSearchOdontotexnites.DisplayLayout.Bands(0).Columns("Dieftinsi").Width = columnWidth
            DGListOdontotexnites.DisplayLayout.Bands(0).Columns("Poli").Width = columnWidth
            DGSearchOdontotexnites.DisplayLayout.Bands(0).Columns("Poli").Width = columnWidth
            DGListOdontotexnites.DisplayLayout.Bands(0).Columns("NomosPerioxi").Width = columnWidth
            DGSearchOdontotexnites.DisplayLayout.Bands(0).Columns("NomosPerioxi").Width = columnWidth
            DGListOdontotexnites.DisplayLayout.Bands(0).Columns("Simioseis").Width = columnWidth
            DGSearchOdontotexnites.DisplayLayout.Bands(0).Columns("Simioseis").Width = columnWidth
            DGSearchOdontotexnites.DisplayLayout.Bands(0).Columns("Odontotexnitis").Width = columnWidth + 40
            DGListOdontotexnites.DisplayLayout.Bands(0).Columns("Odontotexnitis").Width = columnWidth + 40
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fires on the list grid's resize but measures the search grid's width, so both grids get
    ''' identical column widths.
    ''' </summary>
    Private Sub DGListOdontotexnites_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGListOdontotexnites.Resize
        ResizeGrids()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim strDentalTechnicianID As String
            Dim objDentalTechnician As MainWrk.cOdontotexnitis
            ' The ID and the name are read from the active row before the confirmation, and
            ' deletion stops if the check reports that technician's form as loaded.
            If DGListOdontotexnites.ActiveRow Is Nothing Then Exit Sub
            strDentalTechnicianID = DGListOdontotexnites.ActiveRow.Cells("ID").Text
            If IsfrmOdontotexnitisLoaded(strDentalTechnicianID, True) = True Then Exit Sub
            ' The confirmation lists the related records that are deleted along with the
            ' technician, built from resource strings. Answering No cancels.
            If MessageBox.Show(rm.GetString("Q_DELETE_DENTAL_TECHNICIAN") + _
                 vbCrLf + _
                 vbCrLf + _
                 rm.GetString("DELETE_DENTAL_TECHNICIAN_AND_RELATED") + _
                 vbCrLf + _
                 rm.GetString("1_ACTIVITIES") + _
                 vbCrLf + _
                 rm.GetString("2_ORDERS") + _
                 vbCrLf + _
                 rm.GetString("3_RECEIPTS") + _
                 vbCrLf + _
                 rm.GetString("4_CHARGES") + _
                 vbCrLf + _
                 rm.GetString("5_PAYMENTS"), _
                 rm.GetString("DELETE_DENTAL_TECHNICIAN") & DGListOdontotexnites.ActiveRow.Cells("Odontotexnitis").Text, _
                 MessageBoxButtons.YesNo, _
                 MessageBoxIcon.Exclamation) = DialogResult.No Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            ' Deletion goes through the technician class using the shared database object, and
            ' then the list is reloaded from the database.
            objDentalTechnician = New MainWrk.cOdontotexnitis(PubObjDB)
            objDentalTechnician.DiagrafiOdontotexnitiKaiSxetikwnEgrafwn(strDentalTechnicianID)
            UpdateGridData()
        Catch err As Exception
            PubObjErr.ShowBadError(err, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only size changes are mirrored, matched by column key and taken from the first header in the
    ''' event. Column moves are not copied.
    ''' </summary>
    Private Sub DGSearchOdontotexnites_AfterColPosChanged(ByVal sender As Object, ByVal e As AfterColPosChangedEventArgs) Handles DGSearchOdontotexnites.AfterColPosChanged
        If e.PosChanged = PosChanged.Sized Then
            DGListOdontotexnites.DisplayLayout.Bands(0).Columns(e.ColumnHeaders(0).Column.Key).Width = e.ColumnHeaders(0).Column.Width
        End If
    End Sub

    ''' <summary>
    ''' Clears the list grid's sorted columns and copies only each column's sort indicator by key.
    ''' SaveGridSort runs once per sorted column, so it is not called when no column is sorted.
    ''' </summary>
    Private Sub DGSearchOdontotexnites_AfterSortChange(ByVal sender As Object, ByVal e As BandEventArgs) Handles DGSearchOdontotexnites.AfterSortChange
        Dim Column As UltraGridColumn
        DGListOdontotexnites.DisplayLayout.Bands(0).SortedColumns.Clear()
        For Each Column In e.Band.SortedColumns
            DGListOdontotexnites.DisplayLayout.Bands(0).Columns(Column.Key).SortIndicator = Column.SortIndicator
            SaveGridSort(Me, DGSearchOdontotexnites, 0)
        Next
    End Sub

End Class
