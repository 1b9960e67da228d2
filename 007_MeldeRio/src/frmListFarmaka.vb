' A form that lists the medicine records from the Farmaka table in one grid, with a one-row search
' grid above it whose typed text filters the list as it changes. The two grids share column keys,
' so their widths, horizontal scroll position and sort indicators are kept in step. A tick column
' in the list is kept in a private ID/state array, so ticks survive reloads and filtering. Ticked
' rows feed a frmSyntagi window. Add, show and delete open or act on a cFarmako record and then
' reload the list through LoadSearchGrid.
Imports MainWrk

Public Class frmListFarmaka

#Region "Private Variables"
    ''' <summary>
    ''' Set by MouseEnterElement while the pointer is over a check indicator. DGListFarmaka_Click
    ''' toggles a tick only while it is True, so clicks on other parts of a row leave ticks alone.
    ''' </summary>
    Private _checkUIElement As Boolean = False
    ''' <summary>
    ''' N-by-2 array: column 0 holds a row ID and column 1 holds its tick state as an integer
    ''' (nonzero when ticked). It starts as a single zero cell, so its second upper bound is 0 until
    ''' the first save resizes it.
    ''' </summary>
    Private _intArrayListGridCheckBoxStates(0, 0) As Integer
#End Region

    Public Sub New()
        InitializeComponent()
        LocalizeControls()
    End Sub

    ''' <summary>
    ''' Only the search grid's headers get captions, because InitDataGrid hides the list grid's
    ''' headers and the search grid serves as the visible header for both.
    ''' </summary>
    Private Sub LocalizeControls()
        Me.DGSearchFarmaka.DisplayLayout.Bands(0).Columns("Description").Header.Caption = rm.GetString("MedicinesDescription")
        Me.DGSearchFarmaka.DisplayLayout.Bands(0).Columns("Dosologia").Header.Caption = rm.GetString("MedicinesDosologia")
        Me.DGSearchFarmaka.DisplayLayout.Bands(0).Columns("Simioseis").Header.Caption = rm.GetString("MedicinesSimioseis")
        Me.DGSearchFarmaka.DisplayLayout.Bands(0).Columns("UBColumnCheck").Header.Caption = rm.GetString("MedicinesUBColumnCheck")

    End Sub

    ''' <summary>
    ''' Opens the editor in new-record mode with an empty cFarmako bound to the shared database
    ''' object, passing this form as CallerForm.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        Try

            Cursor.Current = Cursors.WaitCursor
            Dim frmFarmako As New frmFarmako
            Dim objFarmako As New cFarmako
            objFarmako.objDB = PubObjDB
            frmFarmako.StartPosition = FormStartPosition.CenterScreen
            frmFarmako.NewRecord = True
            frmFarmako.objFarmako = objFarmako
            frmFarmako.CallerForm = Me
            frmFarmako.ShowDialog()
            frmFarmako.Dispose()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Saves the window position and drops the shared reference to this form.
    ''' </summary>
    Private Sub frmListFarmaka_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
        PubFrmLstFarmaka = Nothing
    End Sub

    ''' <summary>
    ''' InitSearchGrid must run before InitDataGrid so the search row exists before the list loads,
    ''' and the saved sort is applied only after the data is present.
    ''' </summary>
    Private Sub frmListFarmaka_Load(sender As Object, e As EventArgs) Handles Me.Load

        PubObjFrm.LoadFormPosition(Me)
        InitSearchGrid()
        InitDataGrid()

        ' Load the saved sorting
        LoadGridSort(Me, DGSearchFarmaka, 0, True)

    End Sub

    ''' <summary>
    ''' The list grid's own headers are hidden, so the search grid's captions label the columns of
    ''' both grids.
    ''' </summary>
    Private Sub InitDataGrid()
        LoadSearchGrid()
        DGSearchFarmaka.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        DGListFarmaka.DisplayLayout.Bands(0).ColHeadersVisible = False
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        ShowFarmako()
    End Sub

    ''' <summary>
    ''' An Exit Sub inside the Try still runs the Finally, so the cursor is restored even when no
    ''' row is active.
    ''' </summary>
    Private Sub ShowFarmako()

        Try
            Cursor.Current = Cursors.WaitCursor
            If DGListFarmaka.ActiveRow Is Nothing Then Exit Sub
            Dim frmFarmako As New frmFarmako
            Dim objFarmako As New cFarmako
            objFarmako.objDB = PubObjDB
            ' The record is loaded by the ID cell's text of the active row. DataSaved is set
            ' before showing because the form starts out matching the stored data.
            objFarmako.LoadObjectWithData(DGListFarmaka.ActiveRow.Cells("ID").Text)
            frmFarmako.StartPosition = FormStartPosition.CenterScreen
            frmFarmako.NewRecord = False
            frmFarmako.objFarmako = objFarmako
            frmFarmako.CallerForm = Me
            frmFarmako.FillFormWithObjectData()
            frmFarmako.DataSaved = True
            frmFarmako.ShowDialog()
            frmFarmako.Dispose()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Public Sub UpdateGridData()

        Try
            LoadSearchGrid()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub DGListFarmaka_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles DGListFarmaka.AfterColRegionScroll

        ' when the grid DGListFarmaka scrolls horizontally, the horizontal offset of the search grid must also change for the columns to match
        Me.DGSearchFarmaka.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        DGSearchFarmaka.Refresh()

    End Sub

    ''' <summary>
    ''' Order matters here: the table is cleared and refilled, ticks stored in the array are written
    ''' back onto the new grid rows by ID, and then the array is rebuilt from the new row set. That
    ''' keeps ticks for IDs that still exist and drops entries for deleted ones.
    ''' </summary>
    Public Sub LoadSearchGrid()

        ' after a change the data is loaded
        Try
            DGListFarmaka.BeginUpdate()
            ListFarmakaDataSet1.Clear()
            DGListFarmaka.Refresh()
            LoadGridData()
            RefreshButtonStates()
            LoadListGridCheckBoxStates()
            SaveListGridCheckBoxStates()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            DGListFarmaka.EndUpdate()
        End Try

    End Sub

    ''' <summary>
    ''' The fresh table is renamed to "Farmaka" before the merge, so it lands in the bound dataset
    ''' table that CellChange filters by that name.
    ''' </summary>
    Private Sub LoadGridData()

        Dim strSQL As String
        Dim dsProducts As DataSet

        strSQL = "SELECT ID, Description, Dosologia, Simioseis FROM Farmaka"
        dsProducts = PubObjDB.GetDataSet(strSQL)
        dsProducts.Tables(0).TableName = "Farmaka"
        Me.ListFarmakaDataSet1.Merge(dsProducts.Tables(0))
        Me.DGListFarmaka.Refresh()

    End Sub

    ''' <summary>
    ''' Every search column is turned into a nullable string, so the single editable row accepts any
    ''' typed text regardless of the list column's type.
    ''' </summary>
    Private Sub InitSearchGrid()

        Dim i As Integer
        For i = 0 To Me.SearchFarmakaDataSet1.Tables(0).Columns.Count - 1
            Me.SearchFarmakaDataSet1.Tables(0).Columns(i).DataType = System.Type.GetType("System.String")
            Me.SearchFarmakaDataSet1.Tables(0).Columns(i).AllowDBNull = True
        Next

        Me.SearchFarmakaDataSet1.Tables(0).NewRow()
        ' This single blank row is where the user types the filter text that CellChange reads.
        Me.SearchFarmakaDataSet1.Tables(0).Rows.Add(Me.SearchFarmakaDataSet1.Tables(0).NewRow)
        Me.DGSearchFarmaka.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
    End Sub

    Private Sub DGSearchFarmaka_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles DGSearchFarmaka.AfterColRegionScroll

        ' when the grid DGSearchFarmaka scrolls horizontally, the horizontal offset of the list grid must also change for the columns to match
        Me.DGListFarmaka.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        DGListFarmaka.Refresh()

    End Sub

    ''' <summary>
    ''' Editing is blocked on every list cell, including the tick column. Ticks are therefore
    ''' changed only by the manual toggle in DGListFarmaka_Click.
    ''' </summary>
    Private Sub DGListFarmaka_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DGListFarmaka.BeforeEnterEditMode

        e.Cancel = True

    End Sub

    Private Sub DGSearchFarmaka_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGSearchFarmaka.AfterSortChange

        ' when the sorting of the grid changes, the column sort indicators must change as well
        Dim objColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn

        ' The list's sort is cleared once, then every sort column is copied across in order.
        Me.DGListFarmaka.DisplayLayout.Bands(0).SortedColumns.Clear()
        ' Only sort indicators are copied, by matching column key, so the list grid must have a
        ' column with each sorted search column's key.
        For Each objColumn In e.Band.SortedColumns

            Me.DGListFarmaka.DisplayLayout.Bands(0).Columns(objColumn.Key).SortIndicator = objColumn.SortIndicator

            ' save sorting for the next time the user opens the screen
            SaveGridSort(Me, Me.DGSearchFarmaka, 0)

        Next

    End Sub

    ''' <summary>
    ''' Filtering the table's DefaultView makes the bound list show only the rows that match all
    ''' three search cells at once. Only the Simioseis text is trimmed before matching. Afterwards,
    ''' ticks are written back onto the rows now visible and the prescription button is
    ''' re-evaluated.
    ''' </summary>
    Private Sub DGSearchFarmaka_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DGSearchFarmaka.CellChange

        Dim dvView As DataView

        Try
            dvView = New DataView
            dvView = ListFarmakaDataSet1.Tables("Farmaka").DefaultView
            ' Each typed value is wrapped in '*' wildcards, so "asp" matches any Description
            ' containing asp.
            dvView.RowFilter = "Description LIKE '*" & EscapeLikeValue(Me.DGSearchFarmaka.ActiveRow.Cells("Description").Text) & "*' AND Simioseis LIKE '*" & EscapeLikeValue(Me.DGSearchFarmaka.ActiveRow.Cells("Simioseis").Text.Trim) & "*' AND Dosologia LIKE '*" & EscapeLikeValue(Me.DGSearchFarmaka.ActiveRow.Cells("Dosologia").Text) & "*'"
            Me.DGListFarmaka.ActiveColScrollRegion.Position = Me.DGSearchFarmaka.ActiveColScrollRegion.Position

            Me.DGListFarmaka.Refresh()
            RefreshButtonStates()
            LoadListGridCheckBoxStates()
            Call btnSyntagiState()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Bracketing makes '*', '%', '[' and ']' literal inside a DataView LIKE pattern, and doubling
    ''' a quote keeps it inside the string literal. For example, 50% a'b becomes 50[%] a''b.
    ''' </summary>
    Private Function EscapeLikeValue(ByVal strValue As String) As String
        ' escapes quotes and wildcard characters so the text is matched literally in the row filter
        If strValue Is Nothing Then Return ""

        Dim sbValue As New System.Text.StringBuilder
        For Each chrValue As Char In strValue
            Select Case chrValue
                Case "["c, "]"c, "*"c, "%"c
                    sbValue.Append("[").Append(chrValue).Append("]")
                Case "'"c
                    sbValue.Append("''")
                Case Else
                    sbValue.Append(chrValue)
            End Select
        Next
        Return sbValue.ToString
    End Function

    ''' <summary>
    ''' Enables the prescription button only when at least one row the grid currently shows is
    ''' ticked. Ticks on rows hidden by the filter do not count.
    ''' </summary>
    Private Sub btnSyntagiState()
        Dim objRow As Infragistics.Win.UltraWinGrid.UltraGridRow

        For Each objRow In Me.DGListFarmaka.Rows
            If objRow.Cells("UBColumnCheck").Value Then
                Me.btnSyntagi.Enabled = True
                Exit Sub
            End If
        Next objRow
        Me.btnSyntagi.Enabled = False
    End Sub

    ''' <summary>
    ''' On the first call, the old array's second upper bound is 0, so no states are carried over.
    ''' The second pass then overwrites each carried state with the tick the grid actually shows for
    ''' that ID. Example: old {(5,-1),(7,0)}, new rows 5 and 9 give {(5,-1),(9,0)} before the grid
    ''' pass.
    ''' </summary>
    Private Sub SaveListGridCheckBoxStates()

        Dim intRow As Integer
        Dim objRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim drRow As DataRow
        Dim intOldStates(,) As Integer = _intArrayListGridCheckBoxStates
        Dim intOldRow As Integer

        If Me.ListFarmakaDataSet1.Tables(0).Rows.Count > 0 Then
            ' ReDim without Preserve zeroes every state, so each ID first takes its state from
            ' the previous array, which keeps ticks on rows the grid is not showing.
            ReDim _intArrayListGridCheckBoxStates(Me.ListFarmakaDataSet1.Tables(0).Rows.Count - 1, 1)
            intRow = 0
            For Each drRow In Me.ListFarmakaDataSet1.Tables(0).Rows
                _intArrayListGridCheckBoxStates(intRow, 0) = drRow("ID")
                If intOldStates.GetUpperBound(1) >= 1 Then
                    For intOldRow = 0 To intOldStates.GetUpperBound(0)
                        If intOldStates(intOldRow, 0) = _intArrayListGridCheckBoxStates(intRow, 0) Then
                            _intArrayListGridCheckBoxStates(intRow, 1) = intOldStates(intOldRow, 1)
                            Exit For
                        End If
                    Next
                End If

                intRow = intRow + 1
            Next
            For intRow = 0 To _intArrayListGridCheckBoxStates.GetUpperBound(0)

                For Each objRow In Me.DGListFarmaka.Rows
                    If CInt(objRow.Cells("ID").Value) = _intArrayListGridCheckBoxStates(intRow, 0) Then
                        _intArrayListGridCheckBoxStates(intRow, 1) = objRow.Cells("UBColumnCheck").Value
                        Exit For
                    End If
                Next objRow

            Next

        End If

    End Sub

    ''' <summary>
    ''' Writes stored tick states onto grid rows with matching IDs. Grid rows whose ID is not in the
    ''' array keep their current value.
    ''' </summary>
    Private Sub LoadListGridCheckBoxStates()

        Dim intRow As Integer
        Dim objRow As Infragistics.Win.UltraWinGrid.UltraGridRow

        If Me.ListFarmakaDataSet1.Tables(0).Rows.Count > 0 Then

            For intRow = 0 To _intArrayListGridCheckBoxStates.GetUpperBound(0)

                For Each objRow In Me.DGListFarmaka.Rows
                    If CInt(objRow.Cells("ID").Value) = _intArrayListGridCheckBoxStates(intRow, 0) Then
                        objRow.Cells("UBColumnCheck").Value = _intArrayListGridCheckBoxStates(intRow, 1)
                        Exit For
                    End If
                Next objRow

            Next

        End If

    End Sub

    ''' <summary>
    ''' Deleting and showing need an active record, so those buttons follow the row count. The
    ''' prescription button is only ever disabled here, and enabling it is left to the tick logic.
    ''' </summary>
    Private Sub RefreshButtonStates()
        ' if there are rows enable the buttons, else disable them

        If Me.DGListFarmaka.Rows.Count > 0 Then
            Me.btnDelete.Enabled = True
            Me.btnShow.Enabled = True
        Else
            Me.btnDelete.Enabled = False
            Me.btnShow.Enabled = False
            Me.btnSyntagi.Enabled = False
        End If

    End Sub

    Private Sub DGListFarmaka_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DGListFarmaka.DoubleClick

        ShowFarmako()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click

        Dim objFarmako As New cFarmako
        Dim dlgResult As DialogResult

        objFarmako.objDB = PubObjDB

        ' The ID and Description cells of the active row are read only after this check.
        If Me.DGListFarmaka.ActiveRow Is Nothing Then Exit Sub

        ' ask the user if he is sure he wants to delete the data
        dlgResult = MessageBox.Show(rm.GetString("Q_DELETE_MEDICINE_2") & " (" & Me.DGListFarmaka.ActiveRow.Cells("Description").Text & ");", rm.GetString("DELETE_MEDICINE"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If dlgResult = DialogResult.No Then

            Exit Sub

        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            objFarmako.Delete(Me.DGListFarmaka.ActiveRow.Cells("ID").Text)
            ' after deleting the data the search grid is reloaded so the changes will be seen
            UpdateGridData()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Example: a row showing False becomes True, its array entry is updated, and the loop then
    ''' enables the prescription button as soon as it reaches any ticked row.
    ''' </summary>
    Private Sub DGListFarmaka_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DGListFarmaka.Click
        If Me._checkUIElement = True Then

            If DGListFarmaka.ActiveRow Is Nothing Then
                Exit Sub
            Else
                Me.DGListFarmaka.ActiveRow.Cells("UBColumnCheck").Value = Not CBool(Me.DGListFarmaka.ActiveRow.Cells("UBColumnCheck").Value)
                UpdateListGridCheckBoxStates()

                Dim objRow As Infragistics.Win.UltraWinGrid.UltraGridRow

                For Each objRow In Me.DGListFarmaka.Rows
                    If objRow.Cells("UBColumnCheck").Value Then
                        Me.btnSyntagi.Enabled = True
                        Exit For
                    Else
                        Me.btnSyntagi.Enabled = False
                    End If
                Next objRow

            End If
        End If

    End Sub

    ''' <summary>
    ''' Every array entry with the active row's ID is updated. If the ID is not in the array yet,
    ''' the new state is kept only in the grid until the next save.
    ''' </summary>
    Private Sub UpdateListGridCheckBoxStates()

        Dim intListRow As Integer
        Dim intCheckID As Integer

        intCheckID = DGListFarmaka.ActiveRow.Cells("ID").Value

        For intListRow = 0 To _intArrayListGridCheckBoxStates.GetUpperBound(0)

            If intCheckID = _intArrayListGridCheckBoxStates(intListRow, 0) Then

                _intArrayListGridCheckBoxStates(intListRow, 1) = DGListFarmaka.ActiveRow.Cells("UBColumnCheck").Value

            End If
        Next

    End Sub

    ''' <summary>
    ''' A null element leaves the flag unchanged. Otherwise the flag becomes True only for a check
    ''' indicator element, compared by its type name.
    ''' </summary>
    Private Sub DGListFarmaka_MouseEnterElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) Handles DGListFarmaka.MouseEnterElement

        If e.Element Is Nothing Then

        ElseIf e.Element.GetType.ToString = "Infragistics.Win.CheckIndicatorUIElement" Then

            Me._checkUIElement = True

        Else

            Me._checkUIElement = False

        End If

    End Sub

    ''' <summary>
    ''' Ticked rows are numbered in grid order, with a blank line between entries. Two ticked rows
    ''' give "1. A", an indented dosage line, a blank line, then "2. B" and its dosage. The window
    ''' is shown before its text is filled in.
    ''' </summary>
    Private Sub btnSyntagi_Click(sender As Object, e As EventArgs) Handles btnSyntagi.Click

        ' Δημιουργεί τις συνταγές και εμφανίζει το frmSyntagiPrint ανάλογα με το αριθμό των επιλεγμένων φαρμάκων

        Cursor.Current = Cursors.WaitCursor
        Dim objRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim frmSyntagiPrint As New frmSyntagi
        Dim intRow As Integer
        Try

            frmSyntagiPrint.MdiParent = PubFrmMain
            frmSyntagiPrint.StartPosition = FormStartPosition.CenterParent
            frmSyntagiPrint.Show()
            intRow = 0
            For Each objRow In Me.DGListFarmaka.Rows
                If objRow.Cells("UBColumnCheck").Value Then
                    If intRow > 0 Then
                        frmSyntagiPrint.txtSyntagi.Text = frmSyntagiPrint.txtSyntagi.Text & vbCrLf & vbCrLf
                    End If
                    intRow = intRow + 1
                    frmSyntagiPrint.txtSyntagi.Text = frmSyntagiPrint.txtSyntagi.Text & intRow.ToString & ". " & objRow.Cells("Description").Text & vbCrLf & "    " & objRow.Cells("Dosologia").Text
                End If
            Next objRow

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The space left after the tick column and a 40-pixel margin is split evenly over the three
    ''' text columns in both grids, which keeps their columns aligned. Example: a 700-pixel list
    ''' with a 60-pixel tick column gives (700-60-40)/3 = 200 for each column. Any exception here is
    ''' swallowed.
    ''' </summary>
    Private Sub ResizeGrids()
        'Μεγαλώνει αναλογικά τα πλάτη των στηλών του Search grid

        Dim intWidth As Integer

        Try

            intWidth = (Me.DGListFarmaka.Width - Me.DGListFarmaka.DisplayLayout.Bands(0).Columns("UBColumnCheck").Width - 40) / 3

            Me.DGSearchFarmaka.DisplayLayout.Bands(0).Columns("Description").Width = intWidth
            Me.DGListFarmaka.DisplayLayout.Bands(0).Columns("Description").Width = intWidth

            Me.DGListFarmaka.DisplayLayout.Bands(0).Columns("Simioseis").Width = intWidth
            Me.DGSearchFarmaka.DisplayLayout.Bands(0).Columns("Simioseis").Width = intWidth

            Me.DGListFarmaka.DisplayLayout.Bands(0).Columns("Dosologia").Width = intWidth
            Me.DGSearchFarmaka.DisplayLayout.Bands(0).Columns("Dosologia").Width = intWidth

        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmListFarmaka_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ResizeGrids()
    End Sub

End Class
