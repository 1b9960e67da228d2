' Shows a year's income and expense entries in an editable grid, merging the control's own entries
' with lab, supplier and patient payments. LoadGridData sends two queries, one for categories and
' one for entries, through AsyncDataReciever, and AsyncDataReciever_onDatasetReturn combines the
' two replies in either order using the IsEsodaEksoda flags and a buffer. LoadingData stays True
' until both replies are in, and then SelectRow focuses the month of SelectedDate. Only rows whose
' HOST_TYPE is User can be edited or deleted. Saves and deletes write the whole ESODA_EKSODA table
' back and raise DataUpdated.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports MainWrk
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Public Class ctlListEsodaEksoda
    Inherits XtraUserControl

    ''' <summary>
    ''' Raised only after a save from RowUpdated or a navigator delete has been written without an
    ''' exception.
    ''' </summary>
    Public Event DataUpdated()

    ''' <summary>
    ''' Runs both queries of LoadGridData and hands results and errors back through the handlers
    ''' declared below.
    ''' </summary>
    Private WithEvents AsyncDataReciever As New cAsyncDataReceiver
    ''' <summary>
    ''' Category lookup editor for colCATEGORY: it stores category IDs and shows their CATEGORY
    ''' text, and it is rebound when the popup reports a new data source.
    ''' </summary>
    Public WithEvents rep As New RepositoryItemCategoryPopupContainerEdit


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        rep.DataSource = ListDataset.ESODA_EKSODA_CATEGORIES
        rep.ValueMember = ListDataset.ESODA_EKSODA_CATEGORIES.IDColumn.ColumnName
        rep.DisplayMember = ListDataset.ESODA_EKSODA_CATEGORIES.CATEGORYColumn.ColumnName
        Me.GridCtlList.RepositoryItems.Add(rep)
        colCATEGORY.ColumnEdit = rep
        ' When the resource manager is missing, the navigator keeps its default text; LoadGridData
        ' also does nothing in that case.
        If Not rm Is Nothing Then _
            Me.GridCtlList.EmbeddedNavigator.TextStringFormat = rm.GetString("RECORD_X_OF_TOTAL")
        AddHandler Me.GridCtlList.EmbeddedNavigator.ButtonClick, AddressOf GridControl_Datanavigator_ButtonClick
    End Sub

    Public Property SelectedDate As Date?
    ''' <summary>
    ''' Data is loaded one year at a time, so a date in the year already loaded only moves the
    ''' focus. Any other year, or no previous date, triggers a reload. While a load is running,
    ''' SelectedDate is left unchanged and RefreshData only beeps.
    ''' </summary>
    Public Sub SetSelectedDate(dateToSelect As Date?)
        If Me.SelectedDate IsNot Nothing AndAlso Me.SelectedDate.Value.Year = dateToSelect.Value.Year Then
            Me.SelectedDate = dateToSelect
            SelectRow()
        Else
            If Not Me.LoadingData Then
                Me.SelectedDate = dateToSelect
            End If
            RefreshData()
        End If
    End Sub
    Public Property CtlReady As Boolean = False
    Private _LoadingData As Boolean = False
    ''' <summary>
    ''' Mirrors the flag on lblLoadingData, so the label is shown exactly while a load is in
    ''' progress.
    ''' </summary>
    Public Property LoadingData As Boolean
        Set(ByVal value As Boolean)
            _LoadingData = value
            Me.lblLoadingData.Visible = value
        End Set
        Get
            Return _LoadingData
        End Get

    End Property

    ''' <summary>
    ''' The layout is restored before the data so saved column settings apply to the first fill.
    ''' Calling the scrollbar handler once by hand places PanelTop correctly before the scrollbar
    ''' ever changes visibility. BeginUpdate and EndUpdate keep the grid from repainting in between.
    ''' </summary>
    Public Sub InitControl()

        Me.GridCtlList.BeginUpdate()

        Me.LoadControlLayout()
        Me.LoadGridData(False)
        ''Enable the scrollbar event
        Dim vsb As DevExpress.XtraEditors.VScrollBar = modPublicMethods.GetXtraGirdVScrollBar(Me.GridCtlList)
        AddHandler vsb.VisibleChanged, AddressOf VScrollBar_VisibleChanged
        VScrollBar_VisibleChanged(vsb, Nothing)
        Me.CtlReady = True
        Me.GridCtlList.EndUpdate()
        Me.FocusNewRow(False)
    End Sub

    ''' <summary>
    ''' With OnlyIfSelected, the editor opens only if the new-item row already has focus. Otherwise
    ''' the grid is initialized so row handles are valid, the new-item row and category column are
    ''' focused, and the editor opens, unless the find panel is showing.
    ''' </summary>
    Public Sub FocusNewRow(OnlyIfSelected As Boolean)
        If OnlyIfSelected Then
            If Me.GridViewList.FocusedRowHandle = GridControl.NewItemRowHandle Then _
                Me.GridViewList.ShowEditor()
        Else
            Me.GridCtlList.ForceInitialize()
            If Me.GridViewList.IsFindPanelVisible Then Return
            Me.GridViewList.FocusedRowHandle = GridControl.NewItemRowHandle
            Me.GridViewList.FocusedColumn = Me.colCATEGORY
            Me.GridViewList.ShowEditor()
        End If
    End Sub

    ''' <summary>
    ''' Re-entry while a load is running is refused, with a beep when the caller asks for one. Both
    ''' loaded flags are reset so the reply handler waits for both replies again.
    ''' </summary>
    Public Sub LoadGridData(BeepIfStillLoading As Boolean)
        If rm Is Nothing Then Exit Sub
        Try
            If LoadingData Then
                If BeepIfStillLoading Then Beep()
                Exit Sub
            End If

            LoadingData = True
            Me.IsEsodaEksodaLoaded = False
            Me.IsEsodaEksodaCategoriesLoaded = False
            Dim initialDateStart As DateTime
            If Me.SelectedDate Is Nothing Then Me.SelectedDate = Now
            ' The range is Jan 1 of the selected year up to Dec 31 of that year. If the selected
            ' year is the current one or later, the end moves to Dec 31 of Date.MaxValue.Year so
            ' future-dated entries are included. Users limited to sixty days instead start at now
            ' minus 60 days. For example, a past year Y gives Jan 1 Y to Dec 31 Y.
            initialDateStart = New DateTime(Me.SelectedDate.Value.Year, 1, 1)

            If PubActiveUserRole.EsodaEksoda = cUserRole.EsodaEksodaRights.CanViewUpToSixtyDaysBack Then _
                initialDateStart = DateAdd(DateInterval.Day, -60, Now)

            Dim initialDateEnd As Date
            If Me.SelectedDate.Value.Year >= Now.Year Then _
                initialDateEnd = New DateTime(Date.MaxValue.Year, 12, 31) Else _
                initialDateEnd = New DateTime(Me.SelectedDate.Value.Year, 12, 31)

            ' The bounds pass through MinDate/MaxDate and GetAmericanDate and are wrapped in the
            ' database's date-literal character; the same BETWEEN clause fills {4} in every branch
            ' of the union.
            Dim df As New cDateFuncs
            Dim strDates As String = _
                String.Format("BETWEEN {0}{1}{0} AND {0}{2}{0}", PubObjDB.DBFace.GetDateSQLChar, df.GetAmericanDate(df.MinDate(initialDateStart)), _
                              df.GetAmericanDate(df.MaxDate(initialDateEnd)))
            ' Four sources are combined into one shape. Own entries get HOST_TYPE User and HOSTID
            ' 0. Lab and supplier payments fill only EKSODA_AMOUNT, and patient payments fill only
            ' ESODA_AMOUNT, all with a NULL CATEGORY and a HOST_DESCRIPTION taken from the joined
            ' table. Rows come newest first, which SelectRow relies on.
            Dim strsql As String = String.Format("SELECT ID, TRANSACTION_DATE, CATEGORY, ESODA_AMOUNT, EKSODA_AMOUNT, NOTES, HOSTID, HOST_TYPE, HOST_DESCRIPTION FROM ( " & _
                                   "SELECT ID, TRANSACTION_DATE, CATEGORY, ESODA_AMOUNT, EKSODA_AMOUNT, NOTES, 0 AS HOSTID, {0} AS HOST_TYPE, NULL AS HOST_DESCRIPTION " & _
                                   "FROM ESODA_EKSODA WHERE TRANSACTION_DATE {4} " & _
                                   " UNION ALL " & _
                                   "SELECT ODONTOTEXNITIPLIRWMES.ID, IMEROMINIAKATAXWRISIS AS TRANSACTION_DATE, NULL AS CATEGORY, NULL AS ESODA_AMOUNT, POSO AS EKSODA_AMOUNT, NOTES, HOSTID, {1} AS HOST_TYPE, ODONTOTEXNITES.ODONTOTEXNITIS AS HOST_DESCRIPTION " & _
                                   "FROM ODONTOTEXNITIPLIRWMES INNER JOIN ODONTOTEXNITES ON ODONTOTEXNITES.ID = ODONTOTEXNITIPLIRWMES.HOSTID WHERE IMEROMINIAKATAXWRISIS {4} " & _
                                   " UNION ALL " & _
                                   "SELECT PROMITHEFTIPLIRWMES.ID, IMEROMINIAKATAXWRISIS AS TRANSACTION_DATE, NULL AS CATEGORY, NULL AS ESODA_AMOUNT, POSO AS EKSODA_AMOUNT, NOTES, HOSTID, {2} AS HOST_TYPE, PROMITHEFTES.PROMITHEFTIS AS HOST_DESCRIPTION " & _
                                   "FROM PROMITHEFTIPLIRWMES INNER JOIN PROMITHEFTES ON PROMITHEFTES.ID = PROMITHEFTIPLIRWMES.HOSTID WHERE IMEROMINIAKATAXWRISIS {4} " & _
                                   " UNION ALL " & _
                                   " SELECT PAYMENTS.ID, TRANSACTIONDATE AS TRANSACTION_DATE, NULL AS CATEGORY, THEVALUE AS ESODA_AMOUNT, NULL AS EKSODA_AMOUNT, NOTES, HOSTID, {3} AS HOST_TYPE, ASTHENEIS.EPONIMO || ' ' || ASTHENEIS.ONOMA AS HOST_DESCRIPTION " & _
                                   "FROM PAYMENTS INNER JOIN ASTHENEIS ON ASTHENEIS.ID = PAYMENTS.HOSTID WHERE TRANSACTIONDATE {4} ) ORDER BY TRANSACTION_DATE DESC", _
                                   CInt(modEnums.Hosts.User), CInt(modEnums.Hosts.Labs), CInt(modEnums.Hosts.Suppliers), CInt(modEnums.Hosts.Patient), strDates)


            Dim strsqlCategories As String = "SELECT ID, CATEGORY, TYPE FROM ESODA_EKSODA_CATEGORIES"
            AsyncDataReciever.objDB = PubObjDB
            AsyncDataReciever.Ctl = Me
            Dim tmpDataset As New dsEsodaEksoda
            ' The single marker row in tmp is how the reply handler recognizes this as the
            ' categories reply; the entries dataset below is sent with an empty tmp table.
            tmpDataset.tmp.AddtmpRow(tmpDataset.tmp.NewtmpRow())
            AsyncDataReciever.GetDatasetInNewThread(strsqlCategories, tmpDataset, Me.ListDataset.ESODA_EKSODA_CATEGORIES.TableName, True, 0, False)

            Dim newDataset As New dsEsodaEksoda
            AsyncDataReciever.GetDatasetInNewThread(strsql, newDataset, Me.ListDataset.ESODA_EKSODA.TableName, True, 0, False)

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Property IsEsodaEksodaLoaded As Boolean = False
    Private Property IsEsodaEksodaCategoriesLoaded As Boolean = False
    '' Used temporarily to store the ESODA_EKSODA from dataset. 
    Private Property EsodaEksodaTableBuffer As dsEsodaEksoda.ESODA_EKSODADataTable
    ''' <summary>
    ''' The two replies may arrive in either order. If entries arrive first, they are buffered, and
    ''' the categories branch merges them once categories are in. If categories came first, entries
    ''' are merged at once. In both branches focus returns to the auto-filter row on the category
    ''' column.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatasetReturn(oDataset As System.Data.DataSet) Handles AsyncDataReciever.onDatasetReturn
        Try
            ' Zero marker rows means this reply holds the entries query.
            If oDataset.Tables.Item(ListDataset.tmp.TableName).Rows.Count = 0 Then
                ' First the ESODA_EKSODA 
                Me.GridCtlList.BeginUpdate()
                If Me.IsEsodaEksodaCategoriesLoaded Then
                    'If ESODA_EKSODA_CAGEGORIES has already loaded just set them now
                    ListDataset.ESODA_EKSODA.Clear()
                    ListDataset.ESODA_EKSODA.Merge(TryCast(oDataset, dsEsodaEksoda).ESODA_EKSODA)
                Else
                    'If ESODA_EKSODA_CAGEGORIES has not been loaded ,buffer ESODA_EKSODA until categories are loaded 
                    EsodaEksodaTableBuffer = TryCast(oDataset, dsEsodaEksoda).ESODA_EKSODA
                End If
                ' Focus goes to the auto-filter row, and the editor opens only if focus lies within
                ' the parent form.
                If GridViewList.FocusedRowHandle <> GridControl.AutoFilterRowHandle Then
                    GridViewList.FocusedRowHandle = GridControl.AutoFilterRowHandle
                    GridViewList.FocusedColumn = colCATEGORY
                    If Me.ParentForm.ContainsFocus Then GridViewList.ShowEditor()
                End If
                Me.IsEsodaEksodaLoaded = True
            End If

            ' One marker row means this reply holds the categories query.
            If oDataset.Tables.Item(ListDataset.tmp.TableName).Rows.Count = 1 Then
                ' Then the ESODA_EKSODA_CATEGORIES
                Me.GridCtlList.BeginUpdate()
                ListDataset.ESODA_EKSODA_CATEGORIES.Clear()
                ListDataset.ESODA_EKSODA_CATEGORIES.Merge(TryCast(oDataset, dsEsodaEksoda).ESODA_EKSODA_CATEGORIES)
                If Me.IsEsodaEksodaLoaded Then
                    ListDataset.ESODA_EKSODA.Clear()
                    ListDataset.ESODA_EKSODA.Merge(EsodaEksodaTableBuffer)
                End If
                If GridViewList.FocusedRowHandle <> GridControl.AutoFilterRowHandle Then
                    GridViewList.FocusedRowHandle = GridControl.AutoFilterRowHandle
                    GridViewList.FocusedColumn = colCATEGORY
                    If Me.ParentForm.ContainsFocus Then GridViewList.ShowEditor()
                End If
                Me.IsEsodaEksodaCategoriesLoaded = True
            End If


        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Me.GridCtlList.EndUpdate()
            ' The flag is cleared only once both replies have been handled. For example, after
            ' entries alone it stays True and the grid is not repositioned.
            If Me.LoadingData Then Me.LoadingData = Not (Me.IsEsodaEksodaCategoriesLoaded And Me.IsEsodaEksodaLoaded)
            If Not Me.LoadingData Then SelectRow()
        End Try
    End Sub

    ''' <summary>
    ''' stopDate is the last second of the selected month. The loop takes the first row whose date
    ''' is not later than stopDate, converts its list index to a grid row handle, and focuses it.
    ''' For example, with 15 March selected and rows dated 2 April and 20 March, index 1 is focused.
    ''' If no row qualifies, focus is left unchanged, and errors such as a missing SelectedDate are
    ''' ignored.
    ''' </summary>
    Private Sub SelectRow()
        Try
            Dim lastRowHandle As Integer = Me.ListDataset.ESODA_EKSODA.Count
            Dim lastIndex As Integer = 0
            Dim stopDate As Date = New DateTime(Me.SelectedDate.Value.Year, Me.SelectedDate.Value.Month, Date.DaysInMonth(Me.SelectedDate.Value.Year, Me.SelectedDate.Value.Month), 23, 59, 59)
            For Each row In Me.ListDataset.ESODA_EKSODA
                If stopDate >= row.TRANSACTION_DATE Then
                    Dim rowHandle As Integer = Me.GridViewList.GetRowHandle(lastIndex)
                    Me.GridViewList.FocusedRowHandle = rowHandle
                    Me.GridViewList.MakeRowVisible(rowHandle)
                    Exit Sub
                End If
                lastIndex = lastIndex + 1
            Next
        Catch
            ' Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Connection retries are handed to the shared PubObjDB_onConnectionError handler, which
    ''' decides through Retry whether to try again.
    ''' </summary>
    Private Sub AsyncDataReciever_onConnectionRetry(ex As System.Exception, sSQL As String, ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry
        PubObjDB_onConnectionError(ex, sSQL, Retry)
    End Sub

    ''' <summary>
    ''' Clears LoadingData so a later refresh is not refused because of the failed load.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatabaseException(ex As System.Exception) Handles AsyncDataReciever.onDatabaseException
        Me.LoadingData = False
        PubObjErr.ShowBadError(ex, "")
    End Sub

    Public Sub LoadControlLayout()
        If Not Me.DesignMode Then _
            modPublicMethods.LoadGridLayout(GridViewList)
    End Sub

    Public Sub SaveControlLayout()
        If Not Me.DesignMode Then _
            modPublicMethods.SaveGridLayout(GridViewList)
    End Sub

    ''' <summary>
    ''' Rows from labs, suppliers and patients have no category, so their category cell shows a
    ''' resource message formatted with HOST_DESCRIPTION. User rows keep the lookup text from rep.
    ''' </summary>
    Private Sub GridViewList_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridViewList.CustomColumnDisplayText
        If e.Column Is colCATEGORY AndAlso Me.GridViewList.IsDataRow(e.RowHandle) Then
            Dim hostType As Hosts = CType(Me.ListDataset.ESODA_EKSODA.Rows(e.ListSourceRowIndex).Item(Me.ListDataset.ESODA_EKSODA.HOST_TYPEColumn.Caption), Hosts)
            If hostType <> Hosts.User Then
                Dim hostdescr As String = Me.ListDataset.ESODA_EKSODA.Rows(e.ListSourceRowIndex).Item(Me.ListDataset.ESODA_EKSODA.HOST_DESCRIPTIONColumn.Caption).ToString()
                Select Case hostType
                    Case Hosts.Patient
                        e.DisplayText = String.Format(modPublicVariables.rm.GetString("INCOME_FROM_PATIENT"), hostdescr)
                    Case Hosts.Labs
                        e.DisplayText = String.Format(modPublicVariables.rm.GetString("TECHNICIAN_EXPENSE"), hostdescr)
                    Case Hosts.Suppliers
                        e.DisplayText = String.Format(modPublicVariables.rm.GetString("SUPPLIER_EXPENSE"), hostdescr)
                End Select


            End If
        End If
    End Sub

    ''' <summary>
    ''' New rows are stamped as User entries dated now with HOSTID 0. This matches the first branch
    ''' of the union and keeps them editable under ShowingEditor.
    ''' </summary>
    Private Sub GridViewList_InitNewRow(sender As Object, e As InitNewRowEventArgs) Handles GridViewList.InitNewRow
        GridViewList.SetRowCellValue(e.RowHandle, colTRANSACTION_DATE, Now)
        GridViewList.SetRowCellValue(e.RowHandle, colHOST_TYPE, CInt(Hosts.User))
        GridViewList.SetRowCellValue(e.RowHandle, colHOSTID, 0)
    End Sub


    ''' <summary>
    ''' NoAction suppresses the grid's own error prompt, leaving only the column errors set in
    ''' ValidateRow.
    ''' </summary>
    Private Sub GridViewList_InvalidRowException(sender As Object, e As InvalidRowExceptionEventArgs) Handles GridViewList.InvalidRowException, GridViewList.InvalidRowException, GridViewList.InvalidRowException
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' Any key resets ClickCount to -1, so an editor opened from the keyboard is never refused by
    ''' the single-click rule in ShowingEditor.
    ''' </summary>
    Private Sub GridViewList_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridViewList.KeyDown
        ClickCount = -1
        If e.KeyCode = Keys.Escape Then
            Me.GridViewList.CancelUpdateCurrentRow()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            If Me.GridViewList.IsNewItemRow(Me.GridViewList.FocusedRowHandle) Then
                ' If we press Enter at category column, focus the amount column 
                If Me.GridViewList.FocusedColumn Is colCATEGORY Then
                    Me.GridViewList.PostEditor()
                    Dim val = Me.GridViewList.GetFocusedRowCellValue(colCATEGORY)
                    If TypeOf (val) Is Integer Then
                        Dim catwrId As Integer = CType(val, Integer)
                        If catwrId > 0 AndAlso ListDataset.ESODA_EKSODA_CATEGORIES.FindByID(catwrId) IsNot Nothing Then
                            If ListDataset.ESODA_EKSODA_CATEGORIES.FindByID(catwrId).TYPE = 0 Then
                                Me.GridViewList.FocusedColumn = colESODA_AMOUNT
                                Me.GridViewList.ShowEditor()
                                e.Handled = True ' To avoid recursion
                            Else
                                Me.GridViewList.FocusedColumn = colEKSODA_AMOUNT
                                Me.GridViewList.ShowEditor()
                                e.Handled = True ' To avoid recursion
                            End If
                        End If
                    End If
                ElseIf Me.GridViewList.FocusedColumn Is colEKSODA_AMOUNT Or Me.GridViewList.FocusedColumn Is colESODA_AMOUNT Then
                    Me.GridViewList.PostEditor()
                    Dim eksodaAmount As Object = Me.GridViewList.GetFocusedRowCellValue(colEKSODA_AMOUNT)
                    Dim esodaAmount As Object = Me.GridViewList.GetFocusedRowCellValue(colESODA_AMOUNT)
                    ' Focus moves to NOTES only once either amount holds a Double, so Enter on an
                    ' empty amount stays put.
                    If TypeOf (eksodaAmount) Is Double OrElse TypeOf (esodaAmount) Is Double Then
                        Me.GridViewList.FocusedColumn = colNOTES
                        Me.GridViewList.ShowEditor()
                    End If
                End If
            ElseIf Me.GridViewList.IsDataRow(Me.GridViewList.FocusedRowHandle) AndAlso Me.GridViewList.IsEditing Then
                Me.GridViewList.PostEditor()
                Me.GridViewList.UpdateCurrentRow()

            End If
        End If
    End Sub


    ''' <summary>
    ''' The whole ESODA_EKSODA table is sent through the adapter on the shared connection, so every
    ''' pending change is written. On failure all pending changes are rejected, and an error
    ''' mentioning FOREIGN is reported as a missing category.
    ''' </summary>
    Private Sub GridViewList_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridViewList.RowUpdated
        Try
            Cursor.Current = Cursors.WaitCursor
            Firebird_TableAdapter.Connection = PubObjDB.Connection
            Firebird_TableAdapter.Update(Me.ListDataset.ESODA_EKSODA)
            ShowSaved()
            RaiseEvent DataUpdated()
        Catch ex As Exception
            ListDataset.ESODA_EKSODA.RejectChanges()
            If ex.ToString.Contains("FOREIGN") Then
                DevExpress.XtraEditors.XtraMessageBox.Show(rm.GetString("CANNOT_UPDATE_ESODO_EKSODO_CATEGORY_NOT_EXIST"), rm.GetString("CANNOT_SAVE"))
            Else
                PubObjErr.ShowBadError(ex, "")
            End If
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Both banners share tmrSaved, and its first tick hides both labels and stops the timer.
    ''' </summary>
    Private Sub ShowSaved()
        Me.lblSaved.Visible = True
        Me.tmrSaved.Enabled = True
    End Sub

    Private Sub ShowDeleted()
        Me.lblDeleteted.Visible = True
        Me.tmrSaved.Enabled = True
    End Sub

    Private Sub tmrSaved_Tick(sender As Object, e As EventArgs) Handles tmrSaved.Tick
        Me.lblSaved.Visible = False
        Me.lblDeleteted.Visible = False
        Me.tmrSaved.Enabled = False
    End Sub

    ''' <summary>
    ''' Left-button click count from the last mouse press; -1 means the last input came from the
    ''' keyboard or has already been used.
    ''' </summary>
    Private ClickCount As Integer = -1
    Private Sub GridViewList_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridViewList.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ClickCount = e.Clicks
        End If
    End Sub

    ''' <summary>
    ''' On existing rows a single click only selects the row; the editor opens on a double-click or
    ''' from the keyboard, after which the count is reset. Rows from other hosts never open an
    ''' editor. The new-item row is exempt from both rules.
    ''' </summary>
    Private Sub GridViewList_ShowingEditor(sender As Object, e As CancelEventArgs) Handles GridViewList.ShowingEditor
        If Me.GridViewList.FocusedRowHandle <> GridControl.NewItemRowHandle Then
            e.Cancel = (ClickCount = 1)
            If Not e.Cancel Then ClickCount = -1
            If CInt(Me.GridViewList.GetRowCellValue(Me.GridViewList.FocusedRowHandle, Me.colHOST_TYPE)) <> Hosts.User Then _
                e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Each check sets or clears its own column error, so errors fixed since the last attempt
    ''' disappear. The category must be present and above zero, the date must be set, and at least
    ''' one of the two amounts must be filled. Focus jumps to EKSODA_AMOUNT for a missing amount
    ''' only when the category and date are valid.
    ''' </summary>
    Private Sub GridViewList_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewList.ValidateRow
        Dim validatedView As GridView = CType(sender, GridView)
        Dim validatingText As String = vbCrLf & rm.GetString("PRESS_ESC_TO_CANCEL_ENTRY")
        Try
            Dim currentColumn As DevExpress.XtraGrid.Columns.GridColumn = Nothing

            If IsGridColumnNullOrEmpty(Me.GridViewList, e.RowHandle, colCATEGORY) Then
                validatedView.SetColumnError(colCATEGORY, rm.GetString("UPDATE_ESODO_EKSODO_VALIDATION_ERROR") & validatingText)
                e.Valid = False
            ElseIf Not IsDBNull(Me.GridViewList.GetRowCellValue(e.RowHandle, Me.colCATEGORY)) AndAlso CInt(Me.GridViewList.GetRowCellValue(e.RowHandle, Me.colCATEGORY)) <= 0 Then
                validatedView.SetColumnError(colCATEGORY, rm.GetString("UPDATE_ESODO_EKSODO_NO_CATEGORY_VALIDATION_ERROR") & validatingText)
                e.Valid = False
            Else
                validatedView.SetColumnError(colCATEGORY, "")
            End If

            If IsGridColumnNullOrEmpty(Me.GridViewList, e.RowHandle, colTRANSACTION_DATE) Then
                validatedView.SetColumnError(colTRANSACTION_DATE, rm.GetString("UPDATE_ESODO_EKSODO_NO_DATE_VALIDATION_ERROR") & validatingText)
                e.Valid = False
            Else
                validatedView.SetColumnError(colTRANSACTION_DATE, "")
            End If

            If IsGridColumnNullOrEmpty(Me.GridViewList, e.RowHandle, colEKSODA_AMOUNT) AndAlso IsGridColumnNullOrEmpty(Me.GridViewList, e.RowHandle, colESODA_AMOUNT) Then
                validatedView.SetColumnError(colEKSODA_AMOUNT, rm.GetString("UPDATE_ESODO_EKSODO_NO_COST_VALIDATION_ERROR") & validatingText)
                validatedView.SetColumnError(colESODA_AMOUNT, rm.GetString("UPDATE_ESODO_EKSODO_NO_COST_VALIDATION_ERROR") & validatingText)
                currentColumn = colEKSODA_AMOUNT
                e.Valid = False
                If String.IsNullOrEmpty(validatedView.GetColumnError(colTRANSACTION_DATE)) AndAlso String.IsNullOrEmpty(validatedView.GetColumnError(colCATEGORY)) Then _
                    validatedView.FocusedColumn = colEKSODA_AMOUNT
            Else
                validatedView.SetColumnError(colESODA_AMOUNT, "")
                validatedView.SetColumnError(colEKSODA_AMOUNT, "")
            End If
            If Not e.Valid Then
                Beep()
                ' Focus on the first column with error
                SetFocusOnColumnError(Me.GridViewList, currentColumn)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Remove on a lab, supplier or patient row opens that host's record instead of deleting. A
    ''' User row is deleted only after confirmation and then written through the adapter. If the
    ''' write fails, the row's deletion and errors are undone. Append focuses the category column
    ''' before adding so the editor opens there.
    ''' </summary>
    Private Sub GridControl_Datanavigator_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs)
        Dim row As DataRow = Nothing
        Try
            'If a delete button is clicked
            If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
                If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
                    If ShowSelectedHostType(Me.GridViewList.FocusedRowHandle) Then
                        e.Handled = True
                        Exit Sub
                    End If
                    If XtraMessageBox.Show(rm.GetString("Q_DELETE"), rm.GetString("DELETE"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        row = Me.GridViewList.GetDataRow(Me.GridViewList.FocusedRowHandle)
                        row.Delete()
                        Firebird_TableAdapter.Connection = PubObjDB.Connection
                        Firebird_TableAdapter.Update(Me.ListDataset.ESODA_EKSODA)
                        ShowDeleted()
                        RaiseEvent DataUpdated()
                    End If
                    e.Handled = True

                End If
            ElseIf e.Button.ButtonType = NavigatorButtonType.Append Then
                Me.GridViewList.FocusedColumn = colCATEGORY
                Me.GridViewList.AddNewRow()
                Me.GridViewList.ShowEditor()
                e.Handled = True
            End If


        Catch ex As Exception
            e.Handled = True
            If row IsNot Nothing Then
                row.RejectChanges()
                row.ClearErrors()
            End If
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub


    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        RefreshData()
    End Sub

    ''' <summary>
    ''' Passes True so a refresh pressed during a running load beeps instead of starting a second
    ''' load.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Cursor.Current = Cursors.WaitCursor
            Me.LoadGridData(True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid as shown, with grid lines and cell text kept as text; a blank file name
    ''' skips the export.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim optionsXls As New DevExpress.XtraPrinting.XlsExportOptions()
            optionsXls.ShowGridLines = True
            optionsXls.TextExportMode = TextExportMode.Text
            Using sfdXls As New SaveFileDialog
                sfdXls.FileName = "ExpensesAndIncomes.xls"
                If sfdXls.ShowDialog = DialogResult.OK AndAlso sfdXls.FileName.Trim <> "" Then
                    Me.GridViewList.ExportToXls(sfdXls.FileName, optionsXls)
                End If
            End Using
            optionsXls = Nothing
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prints the grid in landscape A4 with fixed margins and no margins warning, then opens the
    ''' ribbon preview.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As System.EventArgs) Handles btnPrint.Click
        Me.PrintableComponentLink1.Landscape = True
        Me.PrintableComponentLink1.Margins.Left = 39
        Me.PrintableComponentLink1.Margins.Right = 39
        Me.PrintableComponentLink1.Margins.Top = 59
        Me.PrintableComponentLink1.Margins.Bottom = 59
        Me.PrintableComponentLink1.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink1.PrintingSystem.ShowMarginsWarning = False
        Me.PrintableComponentLink1.CreateDocument(Me.PrintingSystem1)
        Me.PrintableComponentLink1.ShowRibbonPreview(Me.LookAndFeel)
    End Sub

    ''' <summary>
    ''' Keeps PanelTop right-aligned to the grid, clear of the scrollbar. For example, with the
    ''' grid's right edge at 800, a panel width of 200 and a visible 17-pixel scrollbar, Left is
    ''' 578; with the scrollbar hidden, it is 595.
    ''' </summary>
    Private Sub VScrollBar_VisibleChanged(sender As System.Object, e As System.EventArgs)
        Dim vsb As DevExpress.XtraEditors.VScrollBar = CType(sender, DevExpress.XtraEditors.VScrollBar)
        Me.PanelTop.Left = GridCtlList.Right - Me.PanelTop.Width - CInt(IIf(vsb.Visible, vsb.Width + 5, 5))
    End Sub
    ''' <summary>
    ''' Called from the category popup when its data source changes. The lookup editor and the
    ''' dataset's categories table are both replaced, and the view and any open editor are refreshed
    ''' so category text is rendered again.
    ''' </summary>
    Private Sub rep_DataSourceChanged(d As System.Data.DataTable) Handles rep.DataSourceChanged
        Me.rep.DataSource = d
        Me.ListDataset.ESODA_EKSODA_CATEGORIES.Clear()
        Me.ListDataset.ESODA_EKSODA_CATEGORIES.Merge(d)
        If Me.GridViewList.IsDataRow(Me.GridViewList.FocusedRowHandle) Then
            '' Refresh the dataView to fetch new column captions
            Me.GridViewList.RefreshData()
        End If
        If Me.GridViewList.ActiveEditor IsNot Nothing Then _
            Me.GridViewList.ActiveEditor.Refresh()
    End Sub

    ''' <summary>
    ''' Suppresses the grid's prompt for a cell value that fails conversion.
    ''' </summary>
    Private Sub GridViewList_InvalidValueException(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles GridViewList.InvalidValueException
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' Hit-tests the cursor position to find the clicked row, then opens the matching host record
    ''' if the row has one.
    ''' </summary>
    Private Sub GridViewList_DoubleClick(sender As Object, e As System.EventArgs) Handles GridViewList.DoubleClick
        Dim clickedRowHandle As Integer = getClickedRow(Me.GridViewList, Me.GridCtlList.PointToClient(Cursor.Position))
        ShowSelectedHostType(clickedRowHandle)

    End Sub

    ''' <summary>
    ''' Returns True when the focused row belongs to a patient, lab or supplier and that host's Load
    ''' routine has been called. It returns False for User rows and for handles that are not data
    ''' rows, which lets the delete path continue.
    ''' </summary>
    Private Function ShowSelectedHostType(rowHandle As Integer) As Boolean
        If Me.GridViewList.IsDataRow(rowHandle) Then
            Dim hostType As Hosts = CType(Me.GridViewList.GetRowCellValue(Me.GridViewList.FocusedRowHandle, Me.colHOST_TYPE), Hosts)
            Dim hostId As String = CStr(Me.GridViewList.GetFocusedRowCellValue(colHOSTID))
            Select Case hostType
                Case Hosts.Patient
                    LoadPatient(hostId, True, False, Nothing)
                    Return True
                Case Hosts.Labs
                    LoadOdontotexniti(hostId)
                    Return True
                Case Hosts.Suppliers
                    LoadPromithefti(hostId)
                    Return True
            End Select
        End If
        Return False

    End Function

    Private Function getClickedRow(ByVal view As GridView, ByVal pt As Point) As Integer
        Dim hi As GridHitInfo = view.CalcHitInfo(pt)
        getClickedRow = hi.RowHandle
    End Function

    ''' <summary>
    ''' Delete is disabled on data rows from other hosts and enabled on User rows and on special
    ''' rows such as the new-item row.
    ''' </summary>
    Private Sub GridViewList_FocusedRowChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewList.FocusedRowChanged
        Me.GridCtlList.EmbeddedNavigator.Buttons.Remove.Enabled = _
        Not (Me.GridViewList.IsDataRow(e.FocusedRowHandle) AndAlso CInt(Me.GridViewList.GetRowCellValue(e.FocusedRowHandle, Me.colHOST_TYPE)) <> Hosts.User)

    End Sub

    ''' <summary>
    ''' The panel spans from the refresh button, or from the export button when refresh is hidden,
    ''' to the print button's right edge. It is then placed 5 pixels from the control's right edge.
    ''' </summary>
    Private Sub btnRefresh_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles btnRefresh.VisibleChanged
        If btnRefresh.Visible Then
            Me.PanelTop.Width = Me.btnPrint.Right - Me.btnRefresh.Left
        Else
            Me.PanelTop.Width = Me.btnPrint.Right - Me.btnExport.Left
        End If
        Me.PanelTop.Left = Me.Width - Me.PanelTop.Width - 5
    End Sub

    ''' <summary>
    ''' Each time a category popup editor opens, it is given rep_DataSourceChanged as its callback,
    ''' so changes made inside it reach the lookup and the dataset.
    ''' </summary>
    Private Sub GridViewList_ShownEditor(sender As System.Object, e As System.EventArgs) Handles GridViewList.ShownEditor
        If TypeOf (Me.GridViewList.ActiveEditor) Is CategoriesPopupContainerEdit Then
            DirectCast(CObj(Me.GridViewList.ActiveEditor), CategoriesPopupContainerEdit).DatasourceChangedCallback = New CategoriesPopupContainerEdit.dlg_DatasourceChangedCallback(AddressOf rep_DataSourceChanged)
        End If
    End Sub
End Class
