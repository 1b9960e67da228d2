' Edits the TREATMENT_CATEGORIES table in a DevExpress grid. Rows are loaded through
' cAsyncDataReceiver and edited in place. After each committed row or confirmed delete they are
' validated and written back through a table adapter. LoadGridData sets LoadingData, and the
' onDatasetReturn or onDatabaseException handler clears it, so a second load cannot start while
' one is pending. The up and down buttons follow the focused row; they swap SORT_ORDER with the
' neighbouring row in the database and then reload in the same thread. Every save, delete or
' reorder also calls ReloadfrmAstheneisTreatmentCombos.
Option Explicit On
Option Strict On

Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports MainWrk

Public Class ctlTreatmentCategories

    '################## Properties #################################################

    Private WithEvents AsyncDataReciever As New cAsyncDataReceiver
    ''' <summary>
    ''' Set to True by InitControl once layout and the first load request are done; nothing in this
    ''' class reads it.
    ''' </summary>
    Public Property CtlReady As Boolean = False
    ''' <summary>
    ''' Backing field for LoadingData, which is True from the start of a load until the dataset
    ''' returns or the database raises an exception.
    ''' </summary>
    Private _LoadingData As Boolean = False
    ''' <summary>
    ''' Click count of the last left mouse-down on the grid; ShowingEditor reads it to block the
    ''' editor on a single click. Starts at -1, so editors opened before any click are allowed.
    ''' </summary>
    Private ClickCount As Integer = -1

    Public Property LoadingData As Boolean

        Set(ByVal value As Boolean)

            ' Setting the flag also toggles the loading label, so callers only need to set
            ' LoadingData.
            _LoadingData = value
            lblLoadingData.Visible = value

        End Set

        Get
            Return _LoadingData

        End Get

    End Property


    '################## Public Methods #################################################

    Public Sub InitControl()

        ' BeginUpdate and EndUpdate bracket both the layout restore and the load request, so the
        ' grid repaints once. The data itself may arrive later through onDatasetReturn, which sets
        ' focus again on its own.
        GridCtlTreatCat.BeginUpdate()
        LoadControlLayout()
        LoadGridData()
        CtlReady = True
        GridCtlTreatCat.EndUpdate()
        FocusNewRow()

    End Sub

    ''' <summary>
    ''' Places the up and down buttons against the right edge of the focused row, straddling its
    ''' vertical middle. Example: bounds Top 100 and Height 20 give Bottom 120 and a middle of 110.
    ''' A 10-pixel btnUp then gets Top 100, and btnDown gets Top 111.
    ''' </summary>
    Private Sub ShowSortOrderButtons()

        If GridViewTreatCat.FocusedRowHandle >= 0 Then

            ' Get the row's bounds. 
            Dim bounds As Rectangle = GetRowBounds(Me.GridViewTreatCat, GridViewTreatCat.FocusedRowHandle)

            ' Position the UpDown control. 
            btnUp.Left = bounds.Right - btnUp.Width - 1
            btnDown.Left = btnUp.Left

            btnUp.Top = CInt(Math.Round(bounds.Bottom - bounds.Height / 2, 0)) - btnUp.Height

            btnDown.Top = btnUp.Bottom + 1

        End If

        ' Any negative handle, including -2147483647 used by FocusNewRow, hides both buttons. A
        ' positioned button therefore only shows for a real data row.
        btnDown.Visible = GridViewTreatCat.FocusedRowHandle >= 0
        btnUp.Visible = GridViewTreatCat.FocusedRowHandle >= 0


    End Sub

    Public Sub FocusNewRow(Optional ByVal OnlyIfSelected As Boolean = False)

        ' With OnlyIfSelected the focus is left as is, and the editor opens only if the grid is
        ' already on handle -2147483647.
        If OnlyIfSelected Then

            If GridViewTreatCat.FocusedRowHandle = -2147483647 Then

                GridViewTreatCat.ShowEditor()

            End If

        Else

            ' ForceInitialize makes sure the view exists before the focused handle and column are
            ' set, because this can run straight after the control is created.
            GridCtlTreatCat.ForceInitialize()
            GridViewTreatCat.FocusedRowHandle = -2147483647
            GridViewTreatCat.FocusedColumn = colDESCRIPTION
            GridViewTreatCat.ShowEditor()

        End If

    End Sub

    Public Sub LoadGridData(Optional ByVal BeepIfStillLoading As Boolean = False,
                            Optional ByVal LoadInSameThread As Boolean = False)


        ' Reentrant calls return at once while a load is pending. BeepIfStillLoading only adds an
        ' audible hint to that.
        Try

            If LoadingData Then

                If BeepIfStillLoading Then Beep()

                Exit Sub

            End If

            LoadingData = True

            Dim oDAtaSet As dsPatientTreatment
            Dim SQL As String

            ' The ID > 0 filter means every loaded row has a positive ID; onDatasetReturn relies
            ' on this and uses 0 to mean no row was focused.
            SQL = "SELECT ID, DESCRIPTION, SORT_ORDER FROM TREATMENT_CATEGORIES WHERE ID > 0 ORDER BY SORT_ORDER ASC"

            AsyncDataReciever.objDB = PubObjDB
            AsyncDataReciever.Ctl = Me
            oDAtaSet = New dsPatientTreatment

            ' The dataset comes back through onDatasetReturn; LoadInSameThread is passed on so the
            ' reorder buttons can reload without a background thread.
            AsyncDataReciever.GetDatasetInNewThread(SQL, oDAtaSet, oDAtaSet.TREATMENT_CATEGORIES.TableName, True, 0, LoadInSameThread)

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        End Try

    End Sub


    ''' <summary>
    ''' Replaces the bound table with the freshly loaded rows and tries to keep focus on the same
    ''' category by ID. With no earlier row, focus goes to handle -2147483647.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatasetReturn(ByVal oDAtaSet As DataSet) Handles AsyncDataReciever.onDatasetReturn

        Try

            GridCtlTreatCat.BeginUpdate()

            ' The focused ID is read before Clear, because clearing the table invalidates the row
            ' handle it came from.
            Dim LastSelectedID As Integer = 0

            If GridViewTreatCat.GetFocusedRowCellValue(colID) IsNot Nothing Then

                LastSelectedID = CInt(GridViewTreatCat.GetFocusedRowCellValue(colID))

            End If

            ' Clear followed by Merge refills the designer-bound dataset in place, so the grid's
            ' data binding stays attached.
            DsPatientTreatment1.TREATMENT_CATEGORIES.Clear()
            DsPatientTreatment1.TREATMENT_CATEGORIES.Merge(TryCast(oDAtaSet, dsPatientTreatment).TREATMENT_CATEGORIES)

            If LastSelectedID > 0 Then

                ' After a reorder the same ID is found at its new position. Example: moving ID 7
                ' down leaves focus on ID 7, and the buttons then follow it.
                GridViewTreatCat.FocusedRowHandle = GridViewTreatCat.LocateByValue(0, colID, LastSelectedID)

            Else

                GridViewTreatCat.FocusedRowHandle = -2147483647
                GridViewTreatCat.FocusedColumn = colDESCRIPTION

                ' The editor is opened only while focus is within the parent form, so a background
                ' reload does not take the caret.
                If Me.ParentForm.ContainsFocus Then GridViewTreatCat.ShowEditor()

            End If

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        Finally

            ' EndUpdate and clearing LoadingData run in Finally, so a failed merge does not leave
            ' the grid locked or block later loads.
            GridCtlTreatCat.EndUpdate()
            LoadingData = False

        End Try

    End Sub

    Private Sub AsyncDataReciever_onConnectionRetry(ex As Exception,
                                                    sSQL As String,
                                              ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry

        ' Retry is ByRef, so the shared connection-error handler decides whether the receiver
        ' tries the query again.
        PubObjDB_onConnectionError(ex, sSQL, Retry)

    End Sub

    Private Sub AsyncDataReciever_onDatabaseException(ex As Exception) Handles AsyncDataReciever.onDatabaseException

        ' A failed load must clear the flag here, since onDatasetReturn will not run to do it.
        LoadingData = False
        PubObjErr.ShowBadError(ex, "")

    End Sub

    Public Sub LoadControlLayout()

        LoadGridLayout(GridViewTreatCat)

    End Sub

    Public Sub SaveControlLayout()

        SaveGridLayout(GridViewTreatCat)

    End Sub

    Private Sub GridViewTreatCat_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewTreatCat.FocusedRowChanged

        ShowSortOrderButtons()

    End Sub

    Private Sub GridViewTreatCat_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewTreatCat.InvalidRowException

        ' NoAction suppresses the grid's own invalid-row dialog; ValidateRow already sets the
        ' column error, beeps and moves focus.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction

    End Sub

    Private Sub GridViewTreatCat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewTreatCat.KeyDown

        ' Escape discards the uncommitted edits of the current row, which is the way out that the
        ' validation message points to.
        If e.KeyCode = Keys.Escape Then GridViewTreatCat.CancelUpdateCurrentRow()

    End Sub

    ''' <summary>
    ''' Runs after the grid commits a row and pushes every pending change in the table through the
    ''' adapter. The adapter gets the shared connection each time before Update.
    ''' </summary>
    Private Sub GridViewTreatCat_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridViewTreatCat.RowUpdated

        Try

            Cursor.Current = Cursors.WaitCursor

            TreatmenT_CATEGORIESTableAdapter1.Connection = CType(PubObjDB.Connection, FirebirdSql.Data.FirebirdClient.FbConnection)
            TreatmenT_CATEGORIESTableAdapter1.Update(DsPatientTreatment1.TREATMENT_CATEGORIES)

            ShowSaved()
            ReloadfrmAstheneisTreatmentCombos()

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Sub

    Private Sub ShowSaved()

        lblSaved.Visible = True
        ' One timer serves both the Saved and Deleted labels; its first tick hides both and stops
        ' itself.
        tmrSaved.Enabled = True

    End Sub

    Private Sub ShowDeleted()

        lblDeleteted.Visible = True
        tmrSaved.Enabled = True

    End Sub

    Private Sub tmrSaved_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSaved.Tick

        lblSaved.Visible = False
        lblDeleteted.Visible = False
        tmrSaved.Enabled = False

    End Sub

    ''' <summary>
    ''' A row is rejected when DESCRIPTION is DBNull or its display text is blank after Trim. For
    ''' example, a value of three spaces fails. Any other value clears a previous column error.
    ''' </summary>
    Private Sub GridViewTreatCat_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewTreatCat.ValidateRow

        Dim oView As DevExpress.XtraGrid.Views.Grid.GridView
        Dim sExtraExplanation As String

        oView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        ' The ESC hint is appended to the error text, telling the user that Escape abandons the
        ' row.
        sExtraExplanation = Constants.vbCrLf & rm.GetString("PRESS_ESC_TO_CANCEL_ENTRY")

        'checking for various combos if they contain info before saving row

        Try

            If oView.GetRowCellValue(e.RowHandle, colDESCRIPTION) Is DBNull.Value OrElse oView.GetRowCellDisplayText(e.RowHandle, colDESCRIPTION).Trim = "" Then

                oView.SetColumnError(colDESCRIPTION, rm.GetString("DESCRIPTION_REQUIRED_TO_SAVE") & sExtraExplanation)
                e.Valid = False

            Else

                oView.SetColumnError(colDESCRIPTION, "")

            End If

            If Not e.Valid Then

                Beep()
                SetFocusOnColumnError(GridViewTreatCat, Nothing)

            End If

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        End Try

    End Sub

    ''' <summary>
    ''' Attached in New to the embedded navigator. It replaces the default Remove with a confirmed
    ''' delete that is saved at once, and the default Append with one that opens the DESCRIPTION
    ''' editor.
    ''' </summary>
    Private Sub GridControl_Datanavigator_ButtonClick(sender As Object, e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs)

        Dim oRow As DataRow

        Try

            If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then

                If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then

                    If DevExpress.XtraEditors.XtraMessageBox.Show(rm.GetString("Q_DELETE_CATEGORY"), rm.GetString("DELETE"), MessageBoxButtons.YesNo,
                                                                  MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then


                        ' The row is marked deleted in the DataTable, and Update then sends that
                        ' deletion to the database.
                        oRow = GridViewTreatCat.GetDataRow(GridViewTreatCat.FocusedRowHandle)
                        oRow.Delete()

                        TreatmenT_CATEGORIESTableAdapter1.Connection = CType(PubObjDB.Connection, FirebirdSql.Data.FirebirdClient.FbConnection)
                        TreatmenT_CATEGORIESTableAdapter1.Update(DsPatientTreatment1.TREATMENT_CATEGORIES)

                        ShowDeleted()
                        ReloadfrmAstheneisTreatmentCombos()

                    End If

                    ' Handled is set whether or not the user confirmed, so the navigator never
                    ' runs its own remove.
                    e.Handled = True

                End If

            ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Append Then

                GridViewTreatCat.FocusedColumn = colDESCRIPTION
                GridViewTreatCat.AddNewRow()

                GridViewTreatCat.ShowEditor()

                e.Handled = True

            End If

        Catch ex As Exception

            ' If the delete or Update fails, RejectChanges restores the row marked deleted, and
            ' the specific error is shown.
            e.Handled = True
            If oRow IsNot Nothing Then

                oRow.RejectChanges()
                oRow.ClearErrors()

            End If

            ShowError(rm.GetString("CANNOT_DELETE"), rm.GetString("CANNOT_DELETE_CATEGORY"), ex.ToString)

        End Try

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler GridCtlTreatCat.EmbeddedNavigator.ButtonClick, AddressOf GridControl_Datanavigator_ButtonClick

    End Sub

    ''' <summary>
    ''' Returns the on-screen rectangle of a row from the view's layout info, or Rectangle.Empty
    ''' when that info has no entry for the handle.
    ''' </summary>
    Private Function GetRowBounds(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal rowhandle As Integer) As Rectangle

        ' Cast the view type. 
        Dim viewinfo As GridViewInfo = TryCast(view.GetViewInfo(), GridViewInfo)

        ' Get the row's info. 
        Dim rowinfo As GridRowInfo = viewinfo.GetGridRowInfo(rowhandle)

        ' Return the row's bounds.
        If rowinfo Is Nothing Then Return Rectangle.Empty
        Return rowinfo.Bounds

    End Function

    Private Sub btnDown_Click(sender As System.Object, e As System.EventArgs) Handles btnDown.Click

        Try

            Cursor.Current = Cursors.WaitCursor

            ' Moving down needs at least two rows and a focused row that is not last by
            ' data-source index.
            If DsPatientTreatment1.TREATMENT_CATEGORIES.Count < 2 Then Exit Sub

            If GridViewTreatCat.GetDataSourceRowIndex(GridViewTreatCat.FocusedRowHandle) = DsPatientTreatment1.TREATMENT_CATEGORIES.Count - 1 Then

                Exit Sub

            End If

            Dim RowIndex As Integer
            Dim SortOrderCurrent As Integer
            Dim SortOrderNext As Integer

            ' Rows are addressed by data-source index, which follows the ORDER BY SORT_ORDER of
            ' the load query, so RowIndex + 1 is the next row down.
            RowIndex = GridViewTreatCat.GetDataSourceRowIndex(GridViewTreatCat.FocusedRowHandle)

            SortOrderCurrent = CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex), dsPatientTreatment.TREATMENT_CATEGORIESRow).SORT_ORDER
            SortOrderNext = CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex + 1), dsPatientTreatment.TREATMENT_CATEGORIESRow).SORT_ORDER

            ' The three statements swap the two SORT_ORDER values. The neighbour is first set to
            ' NULL, so at no step do both rows hold the same value. Example: current 30 and next
            ' 40 give next NULL, then current 40, then next 30.
            Dim SQLArray(2) As String

            SQLArray(0) = String.Format("UPDATE TREATMENT_CATEGORIES SET SORT_ORDER = NULL WHERE ID={0}",
                                        CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex + 1), dsPatientTreatment.TREATMENT_CATEGORIESRow).ID)

            SQLArray(1) = String.Format("UPDATE TREATMENT_CATEGORIES SET SORT_ORDER = {1} WHERE ID={0}",
                                        CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex), dsPatientTreatment.TREATMENT_CATEGORIESRow).ID,
                                        SortOrderNext)

            SQLArray(2) = String.Format("UPDATE TREATMENT_CATEGORIES SET SORT_ORDER = {1} WHERE ID={0}",
                                        CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex + 1), dsPatientTreatment.TREATMENT_CATEGORIESRow).ID,
                                        SortOrderCurrent)

            PubObjDB.ExecuteSQLArray(SQLArray)

            ' Reloads in the same thread, so the grid and the button positions are updated before
            ' the combos elsewhere are refreshed.
            LoadGridData(, True)
            ReloadfrmAstheneisTreatmentCombos()

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Sub

    Private Sub btnUp_Click(sender As System.Object, e As System.EventArgs) Handles btnUp.Click

        Try

            Cursor.Current = Cursors.WaitCursor

            ' Mirror of btnDown_Click: needs two or more rows and a focused row that is not first,
            ' and swaps with RowIndex - 1.
            If DsPatientTreatment1.TREATMENT_CATEGORIES.Count < 2 Then Exit Sub

            If GridViewTreatCat.GetDataSourceRowIndex(GridViewTreatCat.FocusedRowHandle) = 0 Then

                Exit Sub

            End If

            Dim RowIndex As Integer
            Dim SortOrderCurrent As Integer
            Dim SortOrderPrevious As Integer

            RowIndex = GridViewTreatCat.GetDataSourceRowIndex(GridViewTreatCat.FocusedRowHandle)

            SortOrderCurrent = CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex), dsPatientTreatment.TREATMENT_CATEGORIESRow).SORT_ORDER
            SortOrderPrevious = CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex - 1), dsPatientTreatment.TREATMENT_CATEGORIESRow).SORT_ORDER

            ' Same three-step swap as moving down, with the previous row set to NULL first.
            Dim SQLArray(2) As String

            SQLArray(0) = String.Format("UPDATE TREATMENT_CATEGORIES SET SORT_ORDER = NULL WHERE ID={0}",
                                        CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex - 1), dsPatientTreatment.TREATMENT_CATEGORIESRow).ID)

            SQLArray(1) = String.Format("UPDATE TREATMENT_CATEGORIES SET SORT_ORDER = {1} WHERE ID={0}",
                                        CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex), dsPatientTreatment.TREATMENT_CATEGORIESRow).ID,
                                        SortOrderPrevious)

            SQLArray(2) = String.Format("UPDATE TREATMENT_CATEGORIES SET SORT_ORDER = {1} WHERE ID={0}",
                                        CType(DsPatientTreatment1.TREATMENT_CATEGORIES.Rows.Item(RowIndex - 1), dsPatientTreatment.TREATMENT_CATEGORIESRow).ID,
                                        SortOrderCurrent)

            PubObjDB.ExecuteSQLArray(SQLArray)

            LoadGridData(, True)
            ReloadfrmAstheneisTreatmentCombos()

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Only left clicks are recorded; e.Clicks is 1 for a single click and 2 for a double click.
    ''' </summary>
    Private Sub GridViewTreatCat_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridViewTreatCat.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ClickCount = e.Clicks

        End If

    End Sub

    ''' <summary>
    ''' The editor stays free to open on handle -2147483647. On other rows a single left click
    ''' cancels the editor, so a click only selects. Otherwise the editor opens and ClickCount
    ''' resets to -1, so a later editor request is not blocked until the next left mouse-down.
    ''' </summary>
    Private Sub GridViewTreatCat_ShowingEditor(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles GridViewTreatCat.ShowingEditor

        If GridViewTreatCat.FocusedRowHandle = -2147483647 Then Exit Sub

        e.Cancel = ClickCount = 1
        If Not e.Cancel Then ClickCount = -1

    End Sub

End Class
