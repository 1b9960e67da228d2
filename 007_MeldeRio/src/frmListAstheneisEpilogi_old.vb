' Lets the user pick one patient record from a list and hand it back to a caller. Rows from the
' Astheneis table are loaded into BaseListAstheneis1 and shown in DGListAstheneis.
' DGSearchAstheneis holds a single editable row of filter text, and each edit in it becomes a
' RowFilter on the table's default view. The two grids behave as one: the list's column headers
' are hidden, and column scrolling, widths and sort indicators set in the search grid are copied
' onto the list. Choosing a row, by button or double-click, loads that patient into a cAsthenis,
' assigns it through ICaller and closes the form.
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports DataWrk
Imports MainWrk
Imports GenLib


Public Class frmListAstheneisEpilogi_old
    ''' <summary>
    ''' Set by the opener through ICaller; SelectAstheni writes the chosen patient into it.
    ''' </summary>
    Private m_ICaller As MainWrk.IEpilogiAstheni
#Region " Methods "
    ''' <summary>
    ''' Fetches every patient row, merges the rows into the typed dataset and then applies the
    ''' current search filter again. BeginUpdate and EndUpdate around the whole load stop the list
    ''' from repainting row by row, and the Finally makes painting resume even if the query throws.
    ''' </summary>
    Private Sub LoadGridData()
        Dim sSQL As String
        Dim ds As DataSet

        sSQL = "SELECT ID, Onoma, Eponimo, Patronimo, Dieftinsi, NomosPerioxi, Poli, TK, Epagelma, Taftotita, Simioseis, Sistisas, PerTil1, PerTil2, PerTil3, PerTil4, Til1, Til2, Til3, Til4  FROM Astheneis"
        DGListAstheneis.BeginUpdate()
        Try
            ' The old filter is cleared before the new rows arrive; it is rebuilt from the search
            ' row at the end of this method.
            Me.BaseListAstheneis1.Tables("Astheneis").DefaultView.RowFilter = ""
            ds = PubObjDB.GetDataSet(sSQL)
            ' The table is renamed so that Merge adds its rows to the dataset's existing Astheneis
            ' table rather than to a new table.
            ds.Tables(0).TableName = "Astheneis"
            Me.BaseListAstheneis1.Merge(ds.Tables(0))
            Me.DGListAstheneis.UpdateData()
            ' When the search grid has no active row, the handler returns at once and every loaded
            ' row stays visible.
            Call DGSearchAstheneis_CellChange(Nothing, Nothing)
        Finally
            DGListAstheneis.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the search grid's header captions from the rm resource strings. The list grid's headers
    ''' are hidden, so these captions label both grids. The PerTil and Til columns are not given
    ''' captions here.
    ''' </summary>
    Private Sub LocalizeControls()
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("ID").Header.Caption = rm.GetString("DG_ID")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Onoma").Header.Caption = rm.GetString("DG_ONOMA")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Eponimo").Header.Caption = rm.GetString("DG_EPONYMO")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Patronimo").Header.Caption = rm.GetString("DG_PATRONIMO")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Dieftinsi").Header.Caption = rm.GetString("DG_DIEFTINSI")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("NomosPerioxi").Header.Caption = rm.GetString("DG_NOMOSPERIOXI")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Poli").Header.Caption = rm.GetString("DG_POLI")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("TK").Header.Caption = rm.GetString("DG_TK")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Epagelma").Header.Caption = rm.GetString("DG_EPAGELMA")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Taftotita").Header.Caption = rm.GetString("DG_TAFTOTITA")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Simioseis").Header.Caption = rm.GetString("DG_SIMIOSEIS")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Sistisas").Header.Caption = rm.GetString("DG_SISTISAS")
        Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("UBColumnPhone").Header.Caption = rm.GetString("DG_PHONE")
    End Sub

    ''' <summary>
    ''' Builds a DataView RowFilter on the list table from the search row each time a search cell
    ''' changes. Onoma, Eponimo and Patronimo match as prefixes ('text*'), and every other column
    ''' matches anywhere in the value ('*text*'), after each cell's text passes through
    ''' GetStrForLike. For example, Eponimo typed as Pap and Poli typed as ath give Eponimo LIKE
    ''' 'Pap*' ... AND Poli LIKE '*ath*'.
    ''' </summary>
    Private Sub DGSearchAstheneis_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DGSearchAstheneis.CellChange
        If Me.DGSearchAstheneis.ActiveRow Is Nothing Then
            Return
        End If

        Dim dvw As New DataView
        Dim oData As New DataFunctions
        Dim bIsFiltered As Boolean
        Try
            Me.DGListAstheneis.BeginUpdate()
            dvw = Me.BaseListAstheneis1.Tables("Astheneis").DefaultView

            ' A whole-number ID cell matches that exact ID. An empty ID cell becomes "ID >0". Any other
            ' text becomes "ID =-1", so only a row with ID -1 could still show.
            If Long.TryParse(DGSearchAstheneis.ActiveRow.Cells("ID").Text, 0L) Then
                ' ID is compared as a number here, and its text is inserted as typed because
                ' TryParse has already confirmed it is a whole number.
                dvw.RowFilter = "Onoma LIKE '" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Onoma").Text) & "*' AND ID = " & DGSearchAstheneis.ActiveRow.Cells("ID").Text & " AND Eponimo LIKE '" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Eponimo").Text) & "*' AND Patronimo LIKE '" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Patronimo").Text) & "*' AND Dieftinsi LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Dieftinsi").Text) & "*' AND Poli LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Poli").Text) & "*' AND NomosPerioxi LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("NomosPerioxi").Text) & "*' AND tk LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("tk").Text) & "*' AND Epagelma LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Epagelma").Text) & "*' AND Taftotita LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Taftotita").Text) & "*' AND Simioseis LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Simioseis").Text) & "*' AND Sistisas LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Sistisas").Text) & "*' AND UBColumnPhone LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("UBColumnPhone").Text) & "*'"
            Else
                dvw.RowFilter = "Onoma LIKE '" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Onoma").Text) & "*' AND ID " & IIf(DGSearchAstheneis.ActiveRow.Cells("ID").Text = "", ">0", "=-1") & " AND Eponimo LIKE '" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Eponimo").Text) & "*' AND Patronimo LIKE '" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Patronimo").Text) & "*' AND Dieftinsi LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Dieftinsi").Text) & "*' AND Poli LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Poli").Text) & "*' AND NomosPerioxi LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("NomosPerioxi").Text) & "*' AND tk LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("tk").Text) & "*' AND Epagelma LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Epagelma").Text) & "*' AND Taftotita LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Taftotita").Text) & "*' AND Simioseis LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Simioseis").Text) & "*' AND Sistisas LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("Sistisas").Text) & "*' AND UBColumnPhone LIKE '*" & oData.GetStrForLike(DGSearchAstheneis.ActiveRow.Cells("UBColumnPhone").Text) & "*'"
            End If

            ' Keeps the list's horizontal scroll in step with the search grid after the filtered
            ' list is redrawn.
            Me.DGListAstheneis.ActiveColScrollRegion.Position = Me.DGSearchAstheneis.ActiveColScrollRegion.Position
            Me.DGListAstheneis.Refresh()

            ' Filtered is true when the view hides at least one table row.
            If Me.BaseListAstheneis1.Tables("Astheneis").DefaultView.Count <> Me.BaseListAstheneis1.Tables("Astheneis").Rows.Count Then
                bIsFiltered = True
            Else
                bIsFiltered = False
            End If
            ' The select button is enabled only while the filtered list shows at least one row.
            If Me.DGListAstheneis.Rows.Count > 0 Then
                Call EmptyListGrid(False, bIsFiltered)
            Else
                Call EmptyListGrid(True, bIsFiltered)
            End If

            ' After every filter change, LoadGridSort runs for band 0 of the search grid with
            ' False, where the Load handler passes True.
            Call LoadGridSort(Me, Me.DGSearchAstheneis, 0, False)

        Catch ex As Exception
            ' Errors from building or applying the filter are reported rather than thrown, and the
            ' Finally still ends the list's update block.
            PubObjErr.ShowBadError(ex, "")
        Finally
            Me.DGListAstheneis.EndUpdate()
        End Try

    End Sub

    ''' <summary>
    ''' Must be set before a row is chosen, because SelectAstheni assigns the selected patient
    ''' through it.
    ''' </summary>
    Public Property ICaller() As MainWrk.IEpilogiAstheni
        Get
            ICaller = m_ICaller
        End Get
        Set(ByVal Value As MainWrk.IEpilogiAstheni)
            m_ICaller = Value
        End Set
    End Property

#End Region 'Methods

#Region " Button & Menu "
    Private Sub btnEpilogi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEpilogi.Click
        SelectAstheni()
    End Sub
    Private Sub DGListAstheneis_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGListAstheneis.DoubleClick
        SelectAstheni()
    End Sub

    ''' <summary>
    ''' Loads the full patient for the active list row and hands it to the caller under
    ''' Source.Astheneis, then closes the form. With no active row it only beeps and the form stays
    ''' open. The ID is read as the cell's text and passed to LipsiStixeiwn on a cAsthenis built
    ''' over PubObjDB.
    ''' </summary>
    Private Sub SelectAstheni()
        If Me.DGListAstheneis.ActiveRow Is Nothing Then
            Beep()
            Exit Sub
        End If

        Dim oAsthenis As New cAsthenis(PubObjDB)
        Dim lAstheniID As String

        lAstheniID = Me.DGListAstheneis.ActiveRow.Cells("ID").Text
        oAsthenis.LipsiStixeiwn(lAstheniID)
        ICaller.EpilegmenosAsthenis(Source.Astheneis) = oAsthenis
        oAsthenis = Nothing
        lAstheniID = Nothing
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region 'Button & Menu

#Region " Form events "
    ''' <summary>
    ''' The position saved here is restored by LoadFormPosition when the form loads again.
    ''' </summary>
    Private Sub frmAstheneisEpilogi_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    ''' <summary>
    ''' The list is filled first, the search table then gets its single filter row and captions are
    ''' set, and the saved sort is applied last.
    ''' </summary>
    Private Sub frmAstheneisEpilogi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)

        Call Me.InitDataGrid()
        Call Me.InitSearchGrid()
        Call Me.LocalizeControls()

        Call LoadGridSort(Me, Me.DGSearchAstheneis, 0, True)
    End Sub

    ''' <summary>
    ''' Scrolling the list sideways moves the search grid to the same position, so each filter cell
    ''' stays above its list column; DGSearchAstheneis_AfterColRegionScroll does the same in the
    ''' other direction.
    ''' </summary>
    Private Sub DGListAstheneis_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles DGListAstheneis.AfterColRegionScroll
        Me.DGSearchAstheneis.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        Me.DGSearchAstheneis.Refresh()
    End Sub
#End Region 'Form events

#Region " grid "
    ''' <summary>
    ''' Gives the search grid only a vertical scrollbar, so sideways scrolling is done in the list
    ''' and mirrored upward. Also hides the list's headers, because the search grid's headers label
    ''' both grids.
    ''' </summary>
    Private Sub InitDataGrid()
        Call LoadSearchGrid()
        Me.DGSearchAstheneis.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGListAstheneis.DisplayLayout.Bands(0).ColHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Remembers the active patient ID, clears and refills the list, sets the select button's state
    ''' again, and then reselects the remembered ID. With no active row, lAstheniID is still Nothing
    ''' when it is passed to SelectUltraGridRow.
    ''' </summary>
    Public Sub LoadSearchGrid()
        Dim bIsFiltered As Boolean
        Dim lAstheniID As String

        Try
            If Not Me.DGListAstheneis.ActiveRow Is Nothing Then
                lAstheniID = Me.DGListAstheneis.ActiveRow.Cells("ID").Text
            End If
            ' Emptying the dataset first stops Merge from keeping rows that are no longer returned
            ' by the query.
            Me.BaseListAstheneis1.Clear()
            Call LoadGridData()
            If Me.BaseListAstheneis1.Tables("Astheneis").DefaultView.Count <> Me.BaseListAstheneis1.Tables("Astheneis").Rows.Count Then
                bIsFiltered = True
            Else
                bIsFiltered = False
            End If
            If Me.DGListAstheneis.Rows.Count > 0 Then
                Call EmptyListGrid(False, bIsFiltered)
            Else
                Call EmptyListGrid(True, bIsFiltered)
            End If
            SelectUltraGridRow(Me.DGListAstheneis, "ID", lAstheniID)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Makes every search column a nullable string, so any text can be typed, including non-numeric
    ''' text in ID. It then adds the one blank row that serves as the filter row and allows editing
    ''' in it.
    ''' </summary>
    Private Sub InitSearchGrid()
        Dim i As Integer
        With Me.BaseSearchAstheneis1
            For i = 0 To .Tables(0).Columns.Count - 1
                .Tables(0).Columns(i).DataType = System.Type.GetType("System.String")
                .Tables(0).Columns(i).AllowDBNull = True
            Next
            .Tables(0).NewRow()
            .Tables(0).Rows.Add(.Tables(0).NewRow())
            Me.DGSearchAstheneis.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
        End With
    End Sub

    Private Sub DGSearchAstheneis_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles DGSearchAstheneis.AfterColRegionScroll
        Me.DGListAstheneis.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        Me.DGListAstheneis.Refresh()
    End Sub

    ''' <summary>
    ''' The list is read-only: every attempt to edit one of its cells is cancelled.
    ''' </summary>
    Private Sub DGListAstheneis_BeforeEnterEditMode(ByVal sender As Object, ByVal e As CancelEventArgs) Handles DGListAstheneis.BeforeEnterEditMode
        e.Cancel = True
    End Sub

    Private Sub DGSearchAstheneis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGSearchAstheneis.KeyPress
    End Sub

    ''' <summary>
    ''' Only resizing is mirrored. The new width of the resized search column is copied to the list
    ''' column that has the same key.
    ''' </summary>
    Private Sub DGSearchAstheneis_AfterColPosChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterColPosChangedEventArgs) Handles DGSearchAstheneis.AfterColPosChanged
        If e.PosChanged = PosChanged.Sized Then
            Me.DGListAstheneis.DisplayLayout.Bands(0).Columns(e.ColumnHeaders(0).Column.Key).Width = e.ColumnHeaders(0).Column.Width
        End If
    End Sub

    ''' <summary>
    ''' Sorting is chosen in the search grid's headers and copied onto the list by column key.
    ''' SaveGridSort sits inside the loop, so it runs once per sort column and not at all when no
    ''' column is sorted.
    ''' </summary>
    Private Sub DGSearchAstheneis_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGSearchAstheneis.AfterSortChange
        Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn

        ' The list's sort is cleared once, then every sort column is copied across in order.
        Me.DGListAstheneis.DisplayLayout.Bands(0).SortedColumns.Clear()
        For Each col In e.Band.SortedColumns
            Me.DGListAstheneis.DisplayLayout.Bands(0).Columns(col.Key).SortIndicator = col.SortIndicator

            Call SaveGridSort(Me, Me.DGSearchAstheneis, 0)
        Next
    End Sub

    Private Sub FillDataGrid2()
        LoadSearchGrid()
    End Sub
#End Region 'grid


    ''' <summary>
    ''' Entry point for reloading the list from outside the form. LoadSearchGrid already reports its
    ''' own errors, so this Catch only sees what escapes it.
    ''' </summary>
    Public Sub UpdateGridData()
        Try
            FillDataGrid2()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only IsEmpty affects the result: the select button is enabled exactly when the list has
    ''' rows, and Filtered changes nothing.
    ''' </summary>
    Private Sub EmptyListGrid(ByVal IsEmpty As Boolean, ByVal Filtered As Boolean)
        If Not IsEmpty Then
            btnEpilogi.Enabled = True
        Else
            btnEpilogi.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Gives the Simioseis column the width left over after the other visible search columns and a
    ''' 50-pixel margin. Example: with a form width of 1000 and visible columns summing to 900,
    ''' Simioseis being 200 of them, s becomes 700 and l becomes 250, so Simioseis is set to 250. At
    ''' a form width of 700, l would be -50, and the width is left unchanged because l must exceed
    ''' 100.
    ''' </summary>
    Private Sub frmListAstheneisEpilogi_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim s, l As Integer
        Dim col As UltraGridColumn

        For Each col In Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns
            If Not col.Hidden Then
                s = s + col.Width
            End If
        Next

        ' When no column is visible, s stays zero and nothing is resized.
        If s > 0 Then
            s = s - Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Simioseis").Width
            l = Me.Width - s - 50


            If l > 100 Then
                col = Me.DGSearchAstheneis.DisplayLayout.Bands(0).Columns("Simioseis")
                col.Width = l
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the UBColumnPhone cell of each list row by passing the four Til values and the four
    ''' PerTil values to MakeSearatedString. It runs whenever the grid initialises a row, so the
    ''' cell is recomputed each time the data is reloaded.
    ''' </summary>
    Private Sub DGListAstheneis_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DGListAstheneis.InitializeRow

        Dim sPer(0 To 3), sTel(0 To 3) As String
        sPer(0) = e.Row.Cells("PerTil1").Text
        sPer(1) = e.Row.Cells("PerTil2").Text
        sPer(2) = e.Row.Cells("PerTil3").Text
        sPer(3) = e.Row.Cells("PerTil4").Text

        sTel(0) = e.Row.Cells("Til1").Text
        sTel(1) = e.Row.Cells("Til2").Text
        sTel(2) = e.Row.Cells("Til3").Text
        sTel(3) = e.Row.Cells("Til4").Text

        e.Row.Cells("UBColumnPhone").Value = MakeSearatedString(sTel, sPer, "", " , ")

    End Sub
End Class
