' Implements a Windows Forms list of treatment works built on two Infragistics UltraGrids: a
' one-row search grid whose cells act as filters, and a read-only list grid loaded from the
' TreatmentWorks table. Typing in the search row rebuilds a RowFilter on the list's default view.
' Column scrolling, widths and sort indicators are copied from one grid to the other so the two
' stay aligned. FormListType decides whether the window opens frmTreatmentWork to add, show or
' delete records, or hands the chosen row to ICaller and closes. Load runs InitSearchGrid before
' InitDataGrid, and the first activation puts the caret in the search row.
Imports System.ComponentModel
Imports MainWrk
Imports DataWrk
Imports Infragistics.Win.UltraWinGrid

Public Class frmListTreatmentWorks

    ''' <summary>
    ''' Defaults to AddEditDelete, so a form whose FormListType is never set shows the
    ''' add/edit/delete panel.
    ''' </summary>
    Private _ListType As modEnums.ListType = modEnums.ListType.AddEditDelete

    Public Sub New()
        InitializeComponent()
        LocalizeControls()
    End Sub

    Public Property FormListType() As modEnums.ListType
        Get
            Return _ListType
        End Get
        Set(ByVal value As modEnums.ListType)
            _ListType = value
            ' Each panel is shown only for its own mode, so any other enum value would hide both
            ' bottom panels.
            PanelBottomAddEditDelete.Visible = (value = modEnums.ListType.AddEditDelete)
            PanelBottomSelect.Visible = (value = modEnums.ListType.SelectOnly)

        End Set
    End Property

    ''' <summary>
    ''' Receives the chosen cTreatmentWork through EpilegmeniEgrafi in SelectAndReturnTreatment, so
    ''' it must be set before a selection is made in SelectOnly mode.
    ''' </summary>
    Private m_ICaller As IEpilogiApoLista(Of cTreatmentWork)
    Public Property ICaller() As IEpilogiApoLista(Of cTreatmentWork)
        Get
            Return m_ICaller
        End Get
        Set(ByVal Value As IEpilogiApoLista(Of cTreatmentWork))
            m_ICaller = Value
        End Set
    End Property

    Private Sub LocalizeControls()
        ' Only the Price header caption is taken from the resource manager; the other captions
        ' keep their designer text.
        DGSearchTreatmentWorks.DisplayLayout.Bands(0).Columns("Price").Header.Caption = rm.GetString("DGTreatmentPrice")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The editor is shown before its controls are preset, and TreatmentInit and Preview run
        ' last so they see the preset values. These are the border and fill checkboxes and their
        ' percentage controls, set to 250 and 150.
        Dim frmTreatmentWork As New frmTreatmentWork
        Try
            Cursor.Current = Cursors.WaitCursor
            frmTreatmentWork.MdiParent = PubFrmMain
            frmTreatmentWork.StartPosition = FormStartPosition.CenterScreen '9/6/2007
            frmTreatmentWork.Show()
            frmTreatmentWork.chPerigrama.Checked = True
            frmTreatmentWork.ultraPosostoDiafaniasPerigramma.Value = 250
            frmTreatmentWork.checkFill.Checked = True
            frmTreatmentWork.ultraPosostoDiafanias.Value = 150
            frmTreatmentWork.NewRecord = True
            frmTreatmentWork.mvarDataSaved = True
            frmTreatmentWork.TreatmentInit()
            frmTreatmentWork.AllowPreview = True
            frmTreatmentWork.Preview()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmListTreatmentWorks_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' The position is saved when the UIStyle setting is non-zero or when the form is not an
        ' MDI child. Or evaluates both operands.
        If PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) <> 0 Or Me.IsMdiChild = False Then
            PubObjFrm.SaveFormPosition(Me)
        End If
        ' Only an AddEditDelete instance clears the shared PubFrmLstTreatmentWorks reference;
        ' select-only instances leave it untouched.
        If Me.FormListType = modEnums.ListType.AddEditDelete Then
            PubFrmLstTreatmentWorks = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Activated fires on every activation, so this flag limits FocusSearchRow to the first one.
    ''' </summary>
    Public Property FormActivatedOnce() As Boolean = False
    Private Sub frmListTreatmentWorks_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        If Not FormActivatedOnce Then
            FormActivatedOnce = True
            FocusSearchRow()
        End If
    End Sub
    Private Sub frmListTreatmentWorks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the search table needs its blank row from InitSearchGrid before
        ' InitDataGrid loads data and FocusSearchRow targets Rows(0).
        PubObjFrm.LoadFormPosition(Me)
        InitSearchGrid()
        InitDataGrid()
        LoadGridSort(Me, DGSearchTreatmentWorks, 0, True)
    End Sub

    ''' <summary>
    ''' Relies on the single blank row added by InitSearchGrid. It places the caret in the second
    ''' cell of that row.
    ''' </summary>
    Private Sub FocusSearchRow()
        '************* FOCUS ON SEARCH ROW ******************
        DGSearchTreatmentWorks.ActiveCell = DGSearchTreatmentWorks.Rows(0).Cells(1)
        DGSearchTreatmentWorks.Focus()
        '* Activates the object in edit mode and highlights the content. 
        DGSearchTreatmentWorks.PerformAction(UltraGridAction.EnterEditMode, False, False)
    End Sub

    Private Sub InitDataGrid()
        ' Despite its name, LoadSearchGrid fills the list grid, not the search grid.
        LoadSearchGrid()
        DGSearchTreatmentWorks.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        DGListTreatmentWorks.DisplayLayout.Bands(0).ColHeadersVisible = False

    End Sub

    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ShowTreatmentWork()
    End Sub

    Private Sub ShowTreatmentWork()
        Dim frmTreatmentWork As frmTreatmentWork = Nothing
        ' With no selected row there is nothing to open, so the cursor is never changed.
        If DGListTreatmentWorks.ActiveRow Is Nothing Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim strID As String = DGListTreatmentWorks.ActiveRow.Cells("ID").Text
            ' IsfrmTreatmentWorkLoaded returns an already open editor for this ID, or Nothing; a
            ' new editor is created only in the Nothing case. This keeps one editor per record.
            If IsfrmTreatmentWorkLoaded(strID, True) Is Nothing Then
                frmTreatmentWork = New frmTreatmentWork
                frmTreatmentWork.MdiParent = PubFrmMain
                frmTreatmentWork.StartPosition = FormStartPosition.CenterScreen '9/6/2007
                frmTreatmentWork.NewRecord = False
                frmTreatmentWork.Show()
                frmTreatmentWork.LoadTreatmentWork(strID)
                frmTreatmentWork.TreatmentInit()
                frmTreatmentWork.AllowPreview = True
                frmTreatmentWork.Preview()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
            ' If loading fails, the half-built editor is disposed so no broken window stays in the
            ' MDI parent.
            If frmTreatmentWork IsNot Nothing Then frmTreatmentWork.Dispose()
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Public refresh entry point that reports any load error instead of passing it on to the
    ''' caller.
    ''' </summary>
    Sub UpdateGridData()
        Try
            LoadSearchGrid()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub DGListTreatmentWorks_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles DGListTreatmentWorks.AfterColRegionScroll
        ' Keeps the search row's columns over the matching list columns when the list is scrolled
        ' sideways.
        DGSearchTreatmentWorks.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        DGSearchTreatmentWorks.Refresh()
    End Sub

    Sub LoadSearchGrid()
        Dim strID As String = Nothing
        Try
            ' Remembers the selected ID so SelectUltraGridRow can reselect it after the reload. It
            ' stays Nothing when no row was active.
            If DGListTreatmentWorks.ActiveRow IsNot Nothing Then
                strID = DGListTreatmentWorks.ActiveRow.Cells("ID").Text
            End If
            ' EndUpdate is in Finally, so painting resumes even when loading fails.
            DGListTreatmentWorks.BeginUpdate()
            ' Clearing before the Merge keeps reloaded rows from being added twice.
            ListTreatmentWorksDataSet11.Clear()
            DGListTreatmentWorks.Refresh()
            LoadGridData()
            RefreshButtonStates()
            btnAdd.Enabled = True
            DGListTreatmentWorks.Enabled = True
            DGSearchTreatmentWorks.Enabled = True
            SelectUltraGridRow(DGListTreatmentWorks, "ID", strID)
        Catch ex As Exception
            ' On failure every action control and both grids are disabled. Only a later successful
            ' LoadSearchGrid turns them back on.
            PubObjErr.ShowBadError(ex, "")
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnShow.Enabled = False
            DGListTreatmentWorks.Enabled = False
            DGSearchTreatmentWorks.Enabled = False
        Finally
            DGListTreatmentWorks.EndUpdate()
        End Try
    End Sub

    Private Sub LoadGridData()
        Dim strSQL As String
        Dim ds As DataSet
        ' Only works with a WorkCategory greater than zero are listed, sorted by Description.
        strSQL = "SELECT ID, Description, Price, WorkCategory FROM TreatmentWorks WHERE WORKCATEGORY > 0 ORDER BY Description"
        ds = PubObjDB.GetDataSet(strSQL)
        ' Merge matches tables by name, so the result is renamed to merge into the typed dataset's
        ' TreatmentWorks table bound to the grid.
        ds.Tables(0).TableName = "TreatmentWorks"
        ListTreatmentWorksDataSet11.Merge(ds.Tables(0))
        DGListTreatmentWorks.Refresh()
    End Sub

    Private Sub InitSearchGrid()
        Dim intCNT As Integer
        ' Every search column becomes a nullable string, so the user can type any text, such as
        ' letters into Price, without a type error. CellChange validates the text afterwards.
        For intCNT = 0 To SearchTreatmentWorksDataSet11.Tables(0).Columns.Count - 1
            SearchTreatmentWorksDataSet11.Tables(0).Columns(intCNT).DataType = System.Type.GetType("System.String")
            SearchTreatmentWorksDataSet11.Tables(0).Columns(intCNT).AllowDBNull = True
        Next intCNT

        SearchTreatmentWorksDataSet11.Tables(0).NewRow()
        ' Exactly one blank row is added; FocusSearchRow and CellChange use it as the search row.
        SearchTreatmentWorksDataSet11.Tables(0).Rows.Add(SearchTreatmentWorksDataSet11.Tables(0).NewRow())
        DGSearchTreatmentWorks.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
    End Sub

    Private Sub DGSearchTreatmentWorks_AfterColRegionScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ColScrollRegionEventArgs) Handles DGSearchTreatmentWorks.AfterColRegionScroll
        DGListTreatmentWorks.ActiveColScrollRegion.Position = e.ColScrollRegion.Position
        DGListTreatmentWorks.Refresh()
    End Sub

    Private Sub DGListTreatmentWorks_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DGListTreatmentWorks.BeforeEnterEditMode
        ' Cancelling every edit attempt makes the list grid read-only; changes go through
        ' frmTreatmentWork.
        e.Cancel = True
    End Sub

    Private Sub DGSearchPromitheftes_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DGSearchTreatmentWorks.CellChange
        Try
            Dim dvView As New DataView
            Dim objDataFunctions As New DataFunctions
            Dim strFilter As String
            ' The filter goes on the default view the list grid displays, so rows are hidden
            ' without reloading.
            dvView = ListTreatmentWorksDataSet11.Tables("TreatmentWorks").DefaultView
            'Searches by Description field, and also by Price when a numeric price is given
            If IsNumeric(DGSearchTreatmentWorks.ActiveRow.Cells("Price").Text) Then
                strFilter = "Description LIKE '*" & objDataFunctions.GetStrForLike(DGSearchTreatmentWorks.ActiveRow.Cells("Description").Text) & _
                   "*' AND Price ='" & objDataFunctions.GetStrForLike(DGSearchTreatmentWorks.ActiveRow.Cells("Price").Text) & "'"
            Else ' If it is not numeric, reset it
                If DGSearchTreatmentWorks.ActiveRow.Cells("Price").Text.Length > 0 Then
                    DGSearchTreatmentWorks.ActiveRow.Cells("Price").Value = ""
                    Beep()
                End If
                strFilter = "Description LIKE '*" & objDataFunctions.GetStrForLike(DGSearchTreatmentWorks.ActiveRow.Cells("Description").Text) & _
                    "*'"
            End If

            dvView.RowFilter = strFilter
            ' Filtering can shift the list's horizontal scroll, so it is realigned with the search
            ' row.
            DGListTreatmentWorks.ActiveColScrollRegion.Position = DGSearchTreatmentWorks.ActiveColScrollRegion.Position
            DGListTreatmentWorks.Refresh()
            ' When the filter leaves no rows, the buttons that need a selected row are disabled.
            RefreshButtonStates()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub RefreshButtonStates()
        ' Counts the rows left visible by the current filter, not every loaded row.
        If DGListTreatmentWorks.Rows.Count > 0 Then
            btnDelete.Enabled = True
            btnShow.Enabled = True
            btnEpilogi.Enabled = True
        Else
            btnDelete.Enabled = False
            btnShow.Enabled = False
            btnEpilogi.Enabled = False
        End If
    End Sub

    Private Sub DGListTreatmentWorks_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGListTreatmentWorks.DoubleClick
        ' Double-click opens the editor in AddEditDelete mode; in any other mode it returns the
        ' row to the caller.
        If FormListType = modEnums.ListType.AddEditDelete Then
            ShowTreatmentWork()
        Else
            SelectAndReturnTreatment()
        End If
    End Sub

    Private Sub ResizeGrids()
        Try
            ' Example: a search grid 480 wide gives (480 - 80) \ 2 = 200 for Price and 240 for
            ' Description in both grids. Errors are ignored, for instance a resize that happens
            ' before the columns exist.
            Dim intHalfWidth As Integer = (DGSearchTreatmentWorks.Width - 80) \ 2
            DGListTreatmentWorks.DisplayLayout.Bands(0).Columns("Price").Width = intHalfWidth
            DGSearchTreatmentWorks.DisplayLayout.Bands(0).Columns("Price").Width = intHalfWidth
            DGSearchTreatmentWorks.DisplayLayout.Bands(0).Columns("Description").Width = intHalfWidth + 40
            DGListTreatmentWorks.DisplayLayout.Bands(0).Columns("Description").Width = intHalfWidth + 40
        Catch ex As Exception
            ' NOTHING TO DO
        End Try
    End Sub

    Private Sub DGListTreatmentWorks_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGListTreatmentWorks.Resize
        ResizeGrids()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strID As String
        Dim frmfrmTreatmentWork As frmTreatmentWork
        Try
            ' ********* THE CODE UNDER THIS COMMENT IS USED TO DELETE
            ' ********* A TREATMENT WORK RECORD FROM THE TREATMENTWORKS TABLE.
            If DGListTreatmentWorks.ActiveRow Is Nothing Then
                Exit Sub
            End If

            ' When the record is already open in an editor, deletion is passed to that form.
            ' Otherwise the user confirms and the record is checked for linked patients first.
            strID = DGListTreatmentWorks.ActiveRow.Cells("ID").Text
            frmfrmTreatmentWork = IsfrmTreatmentWorkLoaded(strID, True)

            If frmfrmTreatmentWork Is Nothing Then
                If MessageBox.Show(rm.GetString("Q_DELETE_TREATMENT"), rm.GetString("DELETE_TREATMENT_WORK"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
                    Exit Sub
                End If
                Cursor.Current = Cursors.WaitCursor
                ' ********* Code to check if no patients are treated with this treatment work
                ' ********* Then delete it, else, can't delete it !
                Dim objPatTreatments As New cPatientTreatment
                objPatTreatments.oDB = PubObjDB
                Dim objAstheneis As New cColAstheneis
                objAstheneis = objPatTreatments.hasRelatedTreatmentWorkInPatient(strID)
                ' Each related patient goes on its own line, the ID written directly before the
                ' surname and first name. The count chooses the singular or plural message.
                If objAstheneis.Count > 0 Then
                    Dim oAsthenis As cAsthenis
                    Dim strCaption As String = Nothing
                    For Each oAsthenis In objAstheneis
                        strCaption = strCaption & vbCrLf & oAsthenis.ID & oAsthenis.Eponimo & " " & oAsthenis.Onoma
                    Next
                    If objAstheneis.Count = 1 Then
                        MessageBox.Show(rm.GetString("CANNOT_DELETE_TREATMENT") & vbCrLf & rm.GetString("TREATMENT_RELATED_PATIENT") & vbCrLf & strCaption, rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        MessageBox.Show(rm.GetString("CANNOT_DELETE_TREATMENT") & vbCrLf & rm.GetString("TREATMENT_RELATED_PATIENTS") & vbCrLf & strCaption, rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    Dim objTreatmentWork As New cTreatmentWork(PubObjDB)
                    objTreatmentWork.ID = strID
                    ' Diagrafi runs with only the ID set on the object.
                    objTreatmentWork.Diagrafi()
                End If
                ' The grid is reloaded both after a deletion and after a refused one.
                UpdateGridData()
            Else
                frmfrmTreatmentWork.DeleteTreatmentWork()
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub DGSearchTreatmentWorks_AfterColPosChanged(ByVal sender As Object, ByVal e As AfterColPosChangedEventArgs) Handles DGSearchTreatmentWorks.AfterColPosChanged
        ' Only width changes are copied, matched by column key, so moving a column in the search
        ' grid does not move it in the list.
        If e.PosChanged = PosChanged.Sized Then
            DGListTreatmentWorks.DisplayLayout.
                Bands(0).Columns(e.ColumnHeaders(0).Column.Key).Width =
                    e.ColumnHeaders(0).Column.Width
        End If
    End Sub
    Private Sub DGSearchTreatmentWorks_AfterSortChange(ByVal sender As Object, ByVal e As BandEventArgs) Handles DGSearchTreatmentWorks.AfterSortChange
        Dim ugc As UltraGridColumn
        ' The list's sort is cleared and only its sort indicators are copied. If the search grid
        ' has no sorted columns, the list ends unsorted and SaveGridSort is not called.
        DGListTreatmentWorks.DisplayLayout.
            Bands(0).SortedColumns.Clear()
        For Each ugc In e.Band.SortedColumns
            DGListTreatmentWorks.DisplayLayout.
                Bands(0).Columns(ugc.Key).SortIndicator = (ugc.SortIndicator)
            SaveGridSort(Me, DGSearchTreatmentWorks, 0)
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEpilogi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEpilogi.Click
        SelectAndReturnTreatment()
    End Sub

    Private Sub SelectAndReturnTreatment()
        If DGListTreatmentWorks.ActiveRow Is Nothing Then
            Beep()
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Try
            Dim strID As String
            Dim objRow As CellsCollection

            strID = DGListTreatmentWorks.ActiveRow.Cells("ID").Text
            objRow = DGListTreatmentWorks.ActiveRow.Cells

            ' A new cTreatmentWork is built from the row's cells with only ID, Description and
            ' Price filled, Price as text. The caller receives this object, not a record loaded
            ' from the database.
            Dim oTW As New cTreatmentWork(PubObjDB)
            With oTW
                .ID = objRow(ListTreatmentWorksDataSet11.TreatmentWorks.IDColumn.ColumnName).Value.ToString
                .Description = objRow(ListTreatmentWorksDataSet11.TreatmentWorks.DescriptionColumn.ColumnName).Value.ToString
                .Price = CStr(objRow(ListTreatmentWorksDataSet11.TreatmentWorks.PriceColumn.ColumnName).Value)
            End With

            ' Closing right after the handoff ends the select-only window once the caller has its
            ' record.
            ICaller.EpilegmeniEgrafi = oTW
            Me.Close()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmListTreatmentWorks_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            ' Each time the form becomes visible the list scrolls back to its first row.
            DGListTreatmentWorks.ActiveRowScrollRegion.Scroll(RowScrollAction.Top)
        End If

    End Sub
End Class
