' Loads monthly income and expense totals in the background and shows them in a pivot grid. It
' pads the result with twelve placeholder month rows, picks a selected year, and reports the data
' and the focused cell to the host through events. LoadGridData builds a grouped SQL union and
' hands it to cAsyncDataReceiver. The reply arrives in AsyncDataReciever_onDatasetReturn, which
' refills ListDataset, raises DataLoaded and clears LoadingData. LoadingData stops a second load
' from starting while one is pending. SelectedDate is shared state: SetSelectedYear reads it to
' keep the year already chosen, and focus changes overwrite it.
Imports DevExpress.XtraPivotGrid
Imports MainWrk

Public Class ctlEsodaEksodaPivot

    ''' <summary>
    ''' Raised from the Finally block after each returned dataset, so hosts are notified even when
    ''' processing the rows failed.
    ''' </summary>
    Public Delegate Sub DataLoadedEventHandler(ByVal dtEsodaEksodaTotals As dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable, ByVal selectedDate As Date?)
    Public Event DataLoaded As DataLoadedEventHandler

    Public Delegate Sub SelectedDateChangedEventHandler(ByVal dtEsodaEksodaTotals As dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable, ByVal selectedDate As Date?)
    Public Event SelectedDateChanged As SelectedDateChangedEventHandler

    Public Delegate Sub PrintChartClickedEventHandler()
    Public Event PrintChartClicked As PrintChartClickedEventHandler

    Public Delegate Sub PivotRefreshClickedEventHandler()
    Public Event PivotRefreshClicked As PivotRefreshClickedEventHandler

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to the receiver's callbacks.
    ''' </summary>
    Private WithEvents AsyncDataReciever As New cAsyncDataReceiver

    Public Property SelectedDate As Date? = Nothing

    Public Property CtlReady As Boolean = False

    Private _LoadingData As Boolean = False
    ''' <summary>
    ''' The setter also shows or hides the loading label, so every path that ends a load must set
    ''' this back to False, as the dataset-return and database-exception handlers do.
    ''' </summary>
    Public Property LoadingData As Boolean
        Get
            Return _LoadingData
        End Get
        Set(value As Boolean)
            _LoadingData = value
            lblLoadingData.Visible = value
        End Set
    End Property


    ''' <summary>
    ''' The load only starts here and finishes in the background, so CtlReady becomes True before
    ''' any rows have arrived.
    ''' </summary>
    Public Sub InitControl()
        Grid.BeginUpdate()
        LoadGridData()
        CtlReady = True
        Grid.EndUpdate()
    End Sub

    Public Sub LoadGridData(Optional BeepIfStillLoading As Boolean = False)
        Try
            ' Re-entry guard: while a request is pending a new one is dropped, optionally with a
            ' beep as feedback.
            If LoadingData = True Then
                If BeepIfStillLoading = True Then
                    Beep()
                End If
                Exit Sub
            End If
            LoadingData = True
            ' Each source row's date is reduced to the first day of its month. Income comes from
            ' ESODA_EKSODA and PAYMENTS, and expenses from ESODA_EKSODA and the two payment
            ' tables. KERDOS is income minus expenses with nulls counted as zero, e.g. income 500
            ' and no expenses gives 500 instead of NULL.
            Dim sSQL As String = " SELECT CAST(EXTRACT(YEAR from TRANSACTION_DATE) || '-' || EXTRACT(MONTH from TRANSACTION_DATE) || '-01' AS DATE) AS TRANSACTION_DATE, SUM(ESODA_AMOUNT) AS ESODA_AMOUNT , SUM(EKSODA_AMOUNT) AS EKSODA_AMOUNT, (COALESCE(SUM(ESODA_AMOUNT),0)-COALESCE(SUM(EKSODA_AMOUNT),0)) AS KERDOS_AMOUNT " & _
            "FROM  (SELECT TRANSACTION_DATE, ESODA_AMOUNT, EKSODA_AMOUNT FROM ESODA_EKSODA " & _
            " UNION ALL SELECT IMEROMINIAKATAXWRISIS AS TRANSACTION_DATE, NULL AS ESODA_AMOUNT, POSO AS EKSODA_AMOUNT FROM ODONTOTEXNITIPLIRWMES " & _
            " UNION ALL SELECT IMEROMINIAKATAXWRISIS AS TRANSACTION_DATE, NULL AS ESODA_AMOUNT, POSO AS EKSODA_AMOUNT FROM PROMITHEFTIPLIRWMES " & _
            " UNION ALL SELECT TRANSACTIONDATE AS TRANSACTION_DATE, THEVALUE AS ESODA_AMOUNT, NULL AS EKSODA_AMOUNT FROM PAYMENTS )GROUP BY EXTRACT(YEAR from TRANSACTION_DATE),EXTRACT(MONTH from TRANSACTION_DATE)"

            With AsyncDataReciever
                .objDB = PubObjDB
                .Ctl = Me
                Dim ds As New dsEsodaEksoda

                ' Returns at once. The filled dataset is delivered later to
                ' AsyncDataReciever_onDatasetReturn.
                AsyncDataReciever.GetDatasetInNewThread(sSQL, ds, ds.ESODA_EKSODA_TOTALS.TableName, True, 0, False)
            End With

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub AsyncDataReciever_onDatasetReturn(oDataset As System.Data.DataSet) Handles AsyncDataReciever.onDatasetReturn
        Try
            Try
                Grid.BeginUpdate()

                ListDataset.ESODA_EKSODA_TOTALS.Clear()
                ' Any exception here, including a dataset of another type, is shown by the inner
                ' Catch, while the Finally still restores the grid and clears LoadingData.
                ListDataset.ESODA_EKSODA_TOTALS.Merge(TryCast(oDataset, dsEsodaEksoda).ESODA_EKSODA_TOTALS)

                ' Placeholder rows make all twelve month columns appear even for months with no
                ' transactions. They must be added before SetSelectedYear, which looks at the last
                ' row.
                AddAllMonthsToDataset(ListDataset.ESODA_EKSODA_TOTALS)
                SetSelectedYear(ListDataset.ESODA_EKSODA_TOTALS)

            Catch ex As Exception
                PubObjErr.ShowBadError(ex, "")
            End Try
        Finally
            Grid.EndUpdate()
            Grid.BestFit()
            SetYearColumnWidth()
            RaiseDataLoaded()
            LoadingData = False
            ' Scrolls so that a few earlier months stay visible, e.g. in June the leftmost visible
            ' column index is 2.
            Grid.LeftTopCoord = New Point(Now.Month - 4, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the previously selected year if any row falls inside it. Otherwise it falls back to
    ''' the last row's year, which after AddAllMonthsToDataset is a placeholder carrying the year of
    ''' the first data row.
    ''' </summary>
    Private Sub SetSelectedYear(ByRef totalsTable As dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable)
        Dim yearMax As String
        Dim yearMin As String
        If totalsTable.Rows.Count = 0 Then
            SelectedDate = Nothing
            Return
        End If
        Dim selectedYear As Integer = If(SelectedDate IsNot Nothing, SelectedDate.Value.Year, Now.Year)
        yearMin = String.Format("{0}/01/01 00:00:00", selectedYear)
        yearMax = String.Format("{0}/12/31 23:59:59", selectedYear)
        ' Uses the column caption as the filter column name and date literals spanning the whole
        ' year. The placeholder rows count as matches too.
        Dim bExists As Boolean = totalsTable.Select(String.Format("{0} >= #{1}# AND {0} <= #{2}#", totalsTable.TRANSACTION_DATEColumn.Caption, yearMin, yearMax)).GetUpperBound(0) > -1

        If bExists = True Then
            SelectedDate = New DateTime(selectedYear, 1, 1, 0, 0, 0)
        Else
            SelectedDate = New DateTime(CDate(totalsTable.Rows(totalsTable.Rows.Count - 1)(totalsTable.TRANSACTION_DATEColumn.Caption)).Year, 1, 1, 0, 0, 0)
        End If


    End Sub
    ''' <summary>
    ''' Appends rows with IDs -1 to -12 for months 1 to 12 of the first row's year. Their amount
    ''' columns stay null, so sums are unchanged and Grid_CustomCellValue shows them as 0. An empty
    ''' table gets no placeholders.
    ''' </summary>
    Public Shared Sub AddAllMonthsToDataset(ByRef totalsTable As dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable)
        Dim Year As Integer
        If totalsTable.Rows.Count > 0 Then
            Year = CDate(totalsTable.Rows(0)(totalsTable.TRANSACTION_DATEColumn.Caption)).Year
            For Month As Integer = 1 To 12
                Dim newRow As dsEsodaEksoda.ESODA_EKSODA_TOTALSRow

                newRow = totalsTable.NewESODA_EKSODA_TOTALSRow
                newRow.ID = -Month
                newRow.TRANSACTION_DATE = New DateTime(Year, Month, 1)


                totalsTable.Rows.Add(newRow)

            Next
        End If

    End Sub

    ''' <summary>
    ''' Moves the placeholder months to another year. This relies on AddAllMonthsToDataset having
    ''' appended them in order, so the row with ID -12 holds December and the eleven rows before it
    ''' hold November back to January.
    ''' </summary>
    Public Shared Sub UpdateAllMonthsToDataset(ByRef totalsTable As dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable, ByVal year As Integer)
        If totalsTable.Rows.Count > 0 Then
            Dim firstRowIndex As Integer = FindByID(totalsTable, -12)
            For i As Integer = 0 To 11
                ' i = 0 sets December at the -12 row. i = 11 sets January eleven rows earlier.
                totalsTable.Rows(firstRowIndex - i)(totalsTable.TRANSACTION_DATEColumn) = New DateTime(year, 12 - i, 1)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Searches from the end because placeholders are appended last. It returns -1 when no row has
    ''' the ID. Integer.Equals only matches a boxed Integer of equal value, so null IDs never match.
    ''' </summary>
    Public Shared Function FindByID(ByRef totalsTable As dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable, ByVal id As Integer) As Integer
        Dim row As Integer
        Dim Value As Object
        For row = totalsTable.Count - 1 To 0 Step -1
            Value = totalsTable.Rows(row)(totalsTable.IDColumn)
            If id.Equals(Value) Then
                FindByID = row
                Exit Function
            End If
        Next
        FindByID = -1
    End Function

    ''' <summary>
    ''' Leaves the retry decision to the shared connection-error handler through the ByRef Retry
    ''' flag.
    ''' </summary>
    Private Sub AsyncDataReciever_onConnectionRetry(ex As System.Exception, sSQL As String, ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry
        PubObjDB_onConnectionError(ex, sSQL, Retry)
    End Sub


    Private Sub AsyncDataReciever_onDatabaseException(ex As System.Exception) Handles AsyncDataReciever.onDatabaseException
        ' Clears the guard so a later refresh is not blocked after a failed query.
        LoadingData = False
        PubObjErr.ShowBadError(ex, "")
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Beeps instead of reloading if a load is still pending. PivotRefreshClicked is raised
        ' either way.
        LoadData()
        RaiseEvent PivotRefreshClicked()
    End Sub

    Public Sub LoadData()
        Try
            Cursor.Current = Cursors.WaitCursor
            LoadGridData(True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Empty sums for the three amount fields display as 0 instead of blank.
    ''' </summary>
    Private Sub Grid_CustomCellValue(sender As Object, e As DevExpress.XtraPivotGrid.PivotCellValueEventArgs) Handles Grid.CustomCellValue
        If e.Value Is Nothing AndAlso (e.DataField Is fieldESODAAMOUNT1 Or e.DataField Is fieldEKSODAAMOUNT1 Or e.DataField Is fieldKERDOS_AMOUNT) Then
            e.Value = 0
        End If
    End Sub

    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim options As New DevExpress.XtraPrinting.XlsExportOptions
            With options
                .ShowGridLines = True
                .TextExportMode = DevExpress.XtraPrinting.TextExportMode.Text
            End With


            Dim [OF] As New SaveFileDialog
            [OF].FileName = "ExpensesAndIncomesPivotTable.xls"

            If [OF].ShowDialog = DialogResult.OK Then
                ' An empty name after trimming skips the export, and the dialog is still disposed.
                If [OF].FileName.Trim <> "" Then
                    Grid.ExportToXls([OF].FileName, options)
                End If
            End If
            [OF].Dispose()
            options = Nothing

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        RaiseEvent PrintChartClicked()
    End Sub

    ''' <summary>
    ''' Formats header values of the quarter field, and its totals, through resource format strings.
    ''' </summary>
    Private Sub Grid_FieldValueDisplayText(sender As Object, e As DevExpress.XtraPivotGrid.PivotFieldDisplayTextEventArgs) Handles Grid.FieldValueDisplayText
        If e.Field Is PivotGridField2 Then
            If e.ValueType = PivotGridValueType.Value Then
                e.DisplayText = String.Format(rm.GetString("ESODA_EKSODA_VALUE_FORMAT"), e.Value)
            ElseIf e.ValueType = PivotGridValueType.Total Then
                e.DisplayText = String.Format(rm.GetString("ESODA_EKSODA_TOTAL_VALUE_FORMAT"), e.Value)
            End If
        End If
    End Sub

    Private Sub Grid_FocusedCellChanged(sender As Object, e As EventArgs) Handles Grid.FocusedCellChanged
        Try
            Dim month As Integer?
            Dim quarter As Integer?
            Dim year As Integer?

            ' The focused row gives the year. The focused column gives a month or a quarter,
            ' depending on which field it belongs to.
            year = CType(Grid.GetFieldValue(PivotGridField1, Grid.Cells.FocusedCell.Y), Integer?)
            month = CType(Grid.GetFieldValue(fieldTRANSACTIONDATE1, Grid.Cells.FocusedCell.X), Integer?)
            quarter = CType(Grid.GetFieldValue(PivotGridField2, Grid.Cells.FocusedCell.X), Integer?)

            ' A year-total column maps to the year's last second, a month to its first day, and a
            ' quarter to its first month, e.g. quarter 3 gives month 7. Anything else clears the
            ' selection.
            If year.HasValue = True AndAlso quarter.HasValue = False AndAlso month.HasValue = False Then
                SelectedDate = New Date(year, 12, 31, 23, 59, 59)
            ElseIf year.HasValue = True AndAlso month.HasValue = True Then
                SelectedDate = New Date(year, month, 1, 0, 0, 0)
            ElseIf year.HasValue = True AndAlso quarter.HasValue = True Then
                SelectedDate = New Date(year, (quarter * 3) - 2, 1, 0, 0, 0)
            Else
                SelectedDate = Nothing
            End If

            RaiseEvent SelectedDateChanged(ListDataset.ESODA_EKSODA_TOTALS, SelectedDate)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub RaiseDataLoaded()
        Try
            RaiseEvent DataLoaded(ListDataset.ESODA_EKSODA_TOTALS, SelectedDate)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' Escape removes the grid from the control and then closes the hosting form.
    ''' </summary>
    Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
        If e.KeyCode = Keys.Escape Then
            Controls.Remove(Grid)
            ParentForm.Close()
        End If
    End Sub
    Private Sub Grid_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles Grid.PopupMenuShowing
        ' Suppresses the grid's built-in context menu.
        e.Allow = False
    End Sub


    Private Sub ctlEsodaEksodaPivot_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetYearColumnWidth()
    End Sub

    Private Sub SetYearColumnWidth()
        ' Sizes the year column so it ends where the top panel ends.
        PivotGridField1.Width = PanelTop.Width + PanelTop.Left
    End Sub

End Class
