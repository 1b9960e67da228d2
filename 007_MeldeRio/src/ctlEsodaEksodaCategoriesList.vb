' Shows and edits the rows of ESODA_EKSODA_CATEGORIES in a DevExpress grid, loading them
' asynchronously through cAsyncDataReceiver, whose result arrives in onDatasetReturn, and writing
' committed edits and navigator deletions back through a Firebird table adapter. LoadGridData sets
' LoadingData, which blocks overlapping loads until onDatasetReturn or onDatabaseException clears
' it. ValidateRow checks a row before RowUpdated saves it. Focus changes, the Enter key and
' navigator clicks are turned into the control's own FocusedRowChanged, RowUpdated and AcceptValue
' events. InitControl, run from Load, performs the first load and places focus on the new-item
' row.
Imports DevExpress.XtraGrid.Views.Grid
Imports MainWrk
Imports DevExpress.XtraGrid.Views.Base
Imports FirebirdSql.Data.FirebirdClient

Public Class ctlEsodaEksodaCategoriesList

    ''' <summary>
    ''' Raised with a category ID only once the start-up focus changes have been swallowed, and only
    ''' for IDs of 1 or more.
    ''' </summary>
    Event FocusedRowChanged(ByVal id As Integer)
    Event RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs)
    ''' <summary>
    ''' Raised when Enter is pressed on a data row, after that row has been committed and its ID
    ''' reported through FocusedRowChanged.
    ''' </summary>
    Event AcceptValue(ByVal sender As Object)

    ''' <summary>
    ''' Receives the dataset for LoadGridData; its events deliver the rows, ask for connection
    ''' retries or report database failures.
    ''' </summary>
    Private WithEvents AsyncDataReciever As New cAsyncDataReceiver

    ''' <summary>
    ''' Becomes True only at the end of InitControl.
    ''' </summary>
    Public Property CtlReady As Boolean = False
    Private _LoadingData As Boolean = False
    ''' <summary>
    ''' Guard flag against concurrent loads; the setter also shows or hides the loading label, so
    ''' the label always matches the flag.
    ''' </summary>
    Public Property LoadingData As Boolean
        Set(ByVal value As Boolean)
            _LoadingData = value
            lblLoadingData.Visible = value
        End Set
        Get
            Return _LoadingData
        End Get
    End Property

    ''' <summary>
    ''' Counts the focus notifications swallowed by RaiseFocusedRowChanged; it is never reset, so
    ''' only the first two in the control's lifetime are dropped.
    ''' </summary>
    Private Property FocusedRowEventCounter As Integer = 0
    Private Property JumpOneFocusedRowEvent As Boolean = False
    ''' <summary>
    ''' Click count of the last left mouse press; -1 means none pending, so ShowingEditor lets the
    ''' editor open.
    ''' </summary>
    Private ClickCount As Integer = -1

    ''' <summary>
    ''' BeginUpdate/EndUpdate keep the grid from repainting while the layout is restored and the
    ''' scroll-bar handler is wired. Calling the handler once directly places PanelTop correctly
    ''' before the scroll bar ever changes visibility.
    ''' </summary>
    Public Sub InitControl()
        Dim myVScrollBar As DevExpress.XtraEditors.VScrollBar
        GridEsodaEksodaCategories.BeginUpdate()
        LoadControlLayout()
        LoadGridData(False)
        myVScrollBar = modPublicMethods.GetXtraGirdVScrollBar(GridEsodaEksodaCategories)
        AddHandler myVScrollBar.VisibleChanged, AddressOf VScrollBar_VisibleChanged
        VScrollBar_VisibleChanged(myVScrollBar, Nothing)
        CtlReady = True
        GridEsodaEksodaCategories.EndUpdate()
        Call FocusNewRow(False)
    End Sub

    ''' <summary>
    ''' Drops the first two calls and passes on later ones. Example: calls with IDs 5, 7 and 9 raise
    ''' FocusedRowChanged only for 9, and a later call with 0 raises nothing.
    ''' </summary>
    Private Sub RaiseFocusedRowChanged(ByVal id As Integer)
        'Σε κάθε refresh του grid εμφανίζεται η πρώτη εγγραφή (με το FocusedRowHandle = -2147483647) 
        'για αυτό και φέυγει το πρώτο focus σε άδειο row
        If Me.FocusedRowEventCounter < 2 Then
            Me.FocusedRowEventCounter += 1
        Else
            If id >= 1 Then RaiseEvent FocusedRowChanged(id)
        End If
    End Sub

    ''' <summary>
    ''' With OnlyIfSelected the editor opens only if that row handle is already focused. Otherwise
    ''' focus is moved there on the CATEGORY column, unless the find panel is open, so that typing
    ''' in search is not interrupted.
    ''' </summary>
    Public Sub FocusNewRow(ByVal OnlyIfSelected As Boolean)
        If OnlyIfSelected Then
            If GridViewEsodaEksodaCategories.FocusedRowHandle = -2147483647 Then
                GridViewEsodaEksodaCategories.ShowEditor()
            End If
        Else
            ' ForceInitialize makes the view ready so the focused row and column can be set before
            ' the grid is first shown.
            GridEsodaEksodaCategories.ForceInitialize()
            If GridViewEsodaEksodaCategories.IsFindPanelVisible Then Exit Sub
            GridViewEsodaEksodaCategories.FocusedRowHandle = -2147483647
            GridViewEsodaEksodaCategories.FocusedColumn = colCATEGORY
            GridViewEsodaEksodaCategories.ShowEditor()
        End If
    End Sub

#Region "Data Layer"
    ''' <summary>
    ''' Returns at once when a load is still running, beeping only if the caller asks; the refresh
    ''' button asks, InitControl does not. The flag is cleared by the return or exception handler,
    ''' not here.
    ''' </summary>
    Public Sub LoadGridData(ByVal BeepIfStillLoading As Boolean)
        Dim SQL As String
        Dim DS As dsEsodaEksoda

        Try
            If LoadingData = True Then
                If BeepIfStillLoading Then Beep()
                Exit Sub
            Else
            End If
            LoadingData = True

            SQL = "SELECT ID, CATEGORY, TYPE FROM ESODA_EKSODA_CATEGORIES"
            AsyncDataReciever.objDB = PubObjDB
            AsyncDataReciever.Ctl = Me
            DS = New MainWrk.dsEsodaEksoda
            AsyncDataReciever.GetDatasetInNewThread(SQL, DS, DS.ESODA_EKSODA_CATEGORIES.TableName, True, 0, False)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub AsyncDataReciever_onDatasetReturn(ByVal oDataset As System.Data.DataSet) Handles AsyncDataReciever.onDatasetReturn
        Try
            GridEsodaEksodaCategories.BeginUpdate()
            ' Clearing and then merging replaces the bound table's contents in place, so the grid
            ' keeps its data source. If the returned set is not a dsEsodaEksoda, TryCast gives
            ' Nothing, the access throws and the Catch reports it.
            DsEsodaEksoda.ESODA_EKSODA_CATEGORIES.Clear()
            DsEsodaEksoda.ESODA_EKSODA_CATEGORIES.Merge(TryCast(oDataset, dsEsodaEksoda).ESODA_EKSODA_CATEGORIES)
            ' After the first load the handle is left at -999997, so later reloads skip this
            ' block; if the user has focused another row, the next reload moves focus back again.
            If GridViewEsodaEksodaCategories.FocusedRowHandle <> -999997 Then
                '' Την πρώτη φορά θα πέσει εδώ. Το βάζουμε στο -999997, ώστε να πέσει μέσα στην επόμενη ανανέωση (Θέλουμε με το που εμφανιστεί να κατεβαίνει κάτω το newitemrow)
                GridViewEsodaEksodaCategories.FocusedRowHandle = -999997
                GridViewEsodaEksodaCategories.FocusedColumn = colCATEGORY
                ' The editor opens only when the parent form holds focus, so a background reload
                ' does not pull the caret into the grid.
                If Me.ParentForm.ContainsFocus Then GridViewEsodaEksodaCategories.ShowEditor()
            Else
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            GridEsodaEksodaCategories.EndUpdate()
            ' Runs in Finally so LoadingData is released even when the merge fails; otherwise
            ' every later refresh would be refused.
            LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' Hands the retry decision to the shared connection-error handler, which sets the ByRef Retry
    ''' flag.
    ''' </summary>
    Private Sub AsyncDataReciever_onConnectionRetry(ByVal ex As System.Exception, ByVal sSQL As String, ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry
        PubObjDB_onConnectionError(ex, sSQL, Retry)
    End Sub

    Private Sub AsyncDataReciever_onDatabaseException(ByVal ex As System.Exception) Handles AsyncDataReciever.onDatabaseException
        ' LoadingData must be reset here because onDatasetReturn will not run for a failed load.
        Me.LoadingData = False
        PubObjErr.ShowBadError(ex, "")
    End Sub

    Public Sub LoadControlLayout()
        If Me.DesignMode Then Exit Sub
        LoadGridLayout(GridViewEsodaEksodaCategories)
    End Sub

    Public Sub SaveControlLayout()
        If Me.DesignMode Then Exit Sub
        SaveGridLayout(GridViewEsodaEksodaCategories)
    End Sub

    Private Sub GridViewEsodaEksodaCategories_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewEsodaEksodaCategories.FocusedRowChanged
        ' Only data rows are reported; the row's ID column value is converted implicitly to
        ' Integer for the event.
        If GridViewEsodaEksodaCategories.IsDataRow(e.FocusedRowHandle) Then RaiseFocusedRowChanged(GridViewEsodaEksodaCategories.GetDataRow(e.FocusedRowHandle).Item(DsEsodaEksoda.ESODA_EKSODA_CATEGORIES.IDColumn))
    End Sub

    Private Sub GridViewEsodaEksodaCategories_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewEsodaEksodaCategories.InvalidRowException
        ' NoAction suppresses the grid's own invalid-row message; ValidateRow has already set
        ' column errors and beeped.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub GridViewEsodaEksodaCategories_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridViewEsodaEksodaCategories.RowUpdated
        Try
            Cursor.Current = Cursors.WaitCursor
            ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter.Connection = PubObjDB.Connection
            ' Update sends every pending change in the whole table, not only this row, using the
            ' shared connection.
            ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter.Update(Me.DsEsodaEksoda.ESODA_EKSODA_CATEGORIES)
            ShowSaved()
            RaiseEvent RowUpdated(sender, e)
            ' The ID is reported for a data row; for other handles only JumpOneFocusedRowEvent is
            ' set.
            If GridViewEsodaEksodaCategories.IsDataRow(e.RowHandle) Then
                RaiseFocusedRowChanged(GridViewEsodaEksodaCategories.GetRowCellValue(e.RowHandle, colID))
            Else
                Me.JumpOneFocusedRowEvent = True
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Both labels share tmrSaved, whose first tick hides them and stops itself, so each message
    ''' shows for one timer interval.
    ''' </summary>
    Private Sub ShowSaved()
        lblSaved.Visible = True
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

    Private Sub GridViewEsodaEksodaCategories_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridViewEsodaEksodaCategories.MouseDown
        ' Recorded so ShowingEditor can tell a single click from a double click.
        If e.Button = Windows.Forms.MouseButtons.Left Then ClickCount = e.Clicks
    End Sub

    Private Sub GridViewEsodaEksodaCategories_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewEsodaEksodaCategories.ShowingEditor
        ' The new-item row always opens its editor directly; other rows need a double click.
        If GridViewEsodaEksodaCategories.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle Then Exit Sub
        ' A single click (Clicks = 1) cancels the editor, so it only selects the row. Once the
        ' editor is allowed, ClickCount goes back to -1 so later programmatic ShowEditor calls are
        ' not blocked.
        e.Cancel = ClickCount = 1
        If e.Cancel = False Then ClickCount = -1
    End Sub

    Private Sub GridViewEsodaEksodaCategories_ValidateRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewEsodaEksodaCategories.ValidateRow
        Dim myGridView As GridView
        Dim ErrorText As String

        myGridView = sender
        ' Every error text is followed by the hint to press Esc, which ContainerForm_KeyDown turns
        ' into CancelUpdateCurrentRow.
        ErrorText = vbNewLine & rm.GetString("PRESS_ESC_TO_CANCEL_ENTRY")

        Try
            ' A row is valid only with a non-empty CATEGORY and a non-null TYPE. Each failing
            ' column gets its own error and passing columns have errors cleared, so old marks do
            ' not linger.
            If IsGridColumnNullOrEmpty(Me.GridViewEsodaEksodaCategories, e.RowHandle, Me.colCATEGORY) Then
                myGridView.SetColumnError(Me.colCATEGORY, rm.GetString("UPDATE_ESODO_EKSODO_VALIDATION_ERROR") & ErrorText)
                e.Valid = False
            Else
                myGridView.SetColumnError(Me.colCATEGORY, "")
            End If

            If IsDBNull(GridViewEsodaEksodaCategories.GetFocusedRowCellValue(Me.colTYPE)) Then
                myGridView.SetColumnError(Me.colTYPE, rm.GetString("UPDATE_ESODO_EKSODO_CATEGORY_TYPE_VALIDATION_ERROR") & ErrorText)
                e.Valid = False
            Else
                myGridView.SetColumnError(Me.colTYPE, "")
            End If

            If e.Valid = False Then
                Beep()
                ' Moves focus to a column that has an error, so the user lands on what must be
                ' fixed.
                Call SetFocusOnColumnError(GridViewEsodaEksodaCategories, Nothing)
            Else

            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub GridControl_Datanavigator_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs)
        Dim row As DataRow
        Try
            ' Remove asks for confirmation, deletes the focused row and saves at once. Append
            ' focuses CATEGORY, adds a row and opens its editor. Setting e.Handled stops the
            ' navigator's default action in both cases.
            If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then

                If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show(rm.GetString("Q_DELETE_CATEGORY"), rm.GetString("DELETE"), Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Warning, Windows.Forms.MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        row = GridViewEsodaEksodaCategories.GetDataRow(GridViewEsodaEksodaCategories.FocusedRowHandle)
                        row.Delete()
                        ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter.Connection = PubObjDB.Connection
                        ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter.Update(DsEsodaEksoda.ESODA_EKSODA_CATEGORIES)
                        ShowDeleted()
                        RaiseEvent RowUpdated(sender, Nothing)
                    End If
                    e.Handled = True
                End If
            ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Append Then
                Me.GridViewEsodaEksodaCategories.FocusedColumn = colCATEGORY
                Me.GridViewEsodaEksodaCategories.AddNewRow()
                GridViewEsodaEksodaCategories.ShowEditor()
                e.Handled = True
            End If
        Catch ex As Exception
            e.Handled = True
            ' On failure the deleted row is restored with RejectChanges, so the grid matches the
            ' database again.
            If row IsNot Nothing Then
                row.RejectChanges()
                row.ClearErrors()
            End If
            ' An error whose text contains FOREIGN, as a foreign-key violation reports, gets the
            ' specific cannot-delete message instead of the generic error dialog.
            If ex.ToString().Contains("FOREIGN") Then
                DevExpress.XtraEditors.XtraMessageBox.Show(rm.GetString("CANNOT_DELETE_ESODO_EKSODO_CATEGORY"), rm.GetString("CANNOT_DELETE"))
            Else
                PubObjErr.ShowBadError(ex, "")
            End If
        End Try
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        AddHandler Me.GridEsodaEksodaCategories.EmbeddedNavigator.ButtonClick, AddressOf GridControl_Datanavigator_ButtonClick
    End Sub

#End Region

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            LoadGridData(True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub VScrollBar_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myVScrollBar As DevExpress.XtraEditors.VScrollBar

        myVScrollBar = sender
        ' Keeps PanelTop 5 pixels left of the scroll bar. Example: grid right 600 and panel width
        ' 100 give 478 with a 17-pixel scroll bar shown, and 495 without it.
        PanelTop.Left = GridEsodaEksodaCategories.Right - PanelTop.Width - CInt(IIf(myVScrollBar.Visible, myVScrollBar.Width + 5, 5))
    End Sub

    Private Sub GridViewListContacts_RowCountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewEsodaEksodaCategories.RowCountChanged
        If Me.ParentForm Is Nothing Then Exit Sub
        ' The title shows the visible row count, with an asterisk when it differs from the table's
        ' row count, as when a filter hides rows: 12 of 20 rows gives "[12]*".
        Me.ParentForm.Text = String.Format("{0} [{1}]{2}", rm.GetString("CATEGORIES"), String.Format("{0:n0}", GridViewEsodaEksodaCategories.RowCount), IIf(GridViewEsodaEksodaCategories.RowCount <> DsEsodaEksoda.ESODA_EKSODA_CATEGORIES.Rows.Count, "*", ""))
    End Sub

    Private Sub ctlEsodaEksodaCategoriesList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myParentForm As Form

        InitControl()
        myParentForm = Me.FindForm
        ' KeyPreview lets the form's KeyDown see Escape and Enter before the grid's editors
        ' consume them.
        myParentForm.KeyPreview = True
        AddHandler myParentForm.KeyDown, AddressOf ContainerForm_KeyDown
    End Sub

    Private Sub ContainerForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Any key clears the pending click, so an editor opened from the keyboard is not cancelled
        ' by an earlier single click.
        ClickCount = -1
        If e.KeyCode = Keys.Escape Then GridViewEsodaEksodaCategories.CancelUpdateCurrentRow()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            If GridViewEsodaEksodaCategories.IsEditing AndAlso GridViewEsodaEksodaCategories.IsDataRow(GridViewEsodaEksodaCategories.FocusedRowHandle) Then
                ' PostEditor pushes the editor value into the row before UpdateCurrentRow, which
                ' triggers ValidateRow and, if valid, RowUpdated and the save.
                GridViewEsodaEksodaCategories.PostEditor()
                GridViewEsodaEksodaCategories.UpdateCurrentRow()
            End If
            If GridViewEsodaEksodaCategories.IsDataRow(GridViewEsodaEksodaCategories.FocusedRowHandle) Then
                RaiseFocusedRowChanged(GridViewEsodaEksodaCategories.GetRowCellValue(GridViewEsodaEksodaCategories.FocusedRowHandle, colID))
                RaiseEvent AcceptValue(Me)
            End If
        End If
    End Sub

    Private Sub GridViewEsodaEksodaCategories_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewEsodaEksodaCategories.InitNewRow
        ' New rows start with TYPE 1, so the TYPE check in ValidateRow passes unless the value is
        ' cleared.
        GridViewEsodaEksodaCategories.SetRowCellValue(e.RowHandle, colTYPE, 1)
    End Sub
End Class
