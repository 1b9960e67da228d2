' Lists due reminders in a grid, built by one SQL query that merges three sources: the latest
' completed appointment per person, the latest payment per person, and open RECALLS rows, limited
' by a date window and a source filter combo. InitControl applies the saved settings and defaults,
' then calls LoadGridData, which builds the query and starts an asynchronous fetch. The results
' arrive in AsyncDataReciever_onDatasetReturn, which refills the bound table DsRecalls1.RECALLS.
' LoadingData is set before each fetch and cleared when data or a database error comes back, so a
' second load cannot overlap a pending one. Marking a row as recalled writes to RECALLS and then
' reloads the grid.
Imports System.Data
Imports GenLib.ToolTipExtended
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Partial Public Class ctlRecalls
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Raises onDatasetReturn, onConnectionRetry and onDatabaseException, which are handled below;
    ''' its objDB and Ctl are assigned in LoadGridData before each fetch.
    ''' </summary>
    Private WithEvents AsyncDataReciever As New MainWrk.cAsyncDataReceiver

    Private _LoadingData As Boolean = False
    ''' <summary>
    ''' The setter also shows or hides lblLoadingData, so every assignment updates the UI. The value
    ''' stays True from the start of a fetch until onDatasetReturn or onDatabaseException resets it.
    ''' </summary>
    Public Property LoadingData As Boolean
        Get
            Return _LoadingData
        End Get
        Set(value As Boolean)
            _LoadingData = value
            Me.lblLoadingData.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Set by the first LoadGridData call, even when that call exits early. The filter handlers
    ''' check it, so the values InitControl assigns to the check boxes, dates and combo trigger no
    ''' query before the explicit first load.
    ''' </summary>
    Private Property DataLoaded As Boolean


    ''' <summary>
    ''' Order matters here: the grid layout loads before any data, the combo is filled before its
    ''' saved index is applied, and LoadGridData runs last so that it is the first query. All of
    ''' this happens inside BeginUpdate/EndUpdate.
    ''' </summary>
    Public Sub InitControl(bCloseWindowIfNoRecalls As Boolean)
        Me.PanelTop.BackColor = DevExpress.LookAndFeel.LookAndFeelHelper.GetSystemColor(PubFrmMain.DefaultLookAndFeelGlobal.LookAndFeel, SystemColors.Control)
        Me.PanelControlTop.BackColor = DevExpress.LookAndFeel.LookAndFeelHelper.GetSystemColor(PubFrmMain.DefaultLookAndFeelGlobal.LookAndFeel, SystemColors.Control)

        Me.CloseWindowIfNoRecalls = bCloseWindowIfNoRecalls

        Me.GridCtlRecalls.BeginUpdate()

        Me.LoadControlLayout()

        ' Defaults to the whole current month. In a 30-day month the range runs from the 1st to
        ' the 30th, because DaysInMonth supplies the last day.
        Me.dtFrom.DateTime = New Date(Now.Year, Now.Month, 1)
        Me.dtUntil.DateTime = New Date(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))

        ' The two check boxes work as an opposite pair, and chTrexouses defaults to checked when
        ' the setting is absent. While chTrexouses is checked, LoadGridData ignores the date
        ' pickers.
        Me.chTrexouses.Checked = PubObjNINI.Configs.Item("Settings").GetBoolean("RecallsTrexousesEidop", True)
        Me.chPeriodos.Checked = Not Me.chTrexouses.Checked

        Me.LoadComboEidopoiiseisFilter()
        Me.cboEidopoiiseisFilter.SelectedIndex = PubObjNINI.Configs.Item("Settings").GetInt("RecallsCboEidopoiiseisFilterSelectedIndex", 0)

        Me.LoadGridData(True)

        ' PanelTop is kept clear of the grid's vertical scrollbar. The direct call positions the
        ' panel once for the scrollbar's current state.
        Dim VS As DevExpress.XtraEditors.VScrollBar = modPublicMethods.GetXtraGirdVScrollBar(Me.GridCtlRecalls)
        AddHandler VS.VisibleChanged, New System.EventHandler(AddressOf VScrollBar_VisibleChanged)
        VScrollBar_VisibleChanged(VS, Nothing)

        Me.GridCtlRecalls.EndUpdate()
    End Sub

    ''' <summary>
    ''' Items are added in a fixed order, so the index saved in settings maps back to the same item.
    ''' Id -1 falls through every Case in LoadGridData, so all sources stay; ids 0, 1 and 2 keep
    ''' only appointments, payments or recalls.
    ''' </summary>
    Private Sub LoadComboEidopoiiseisFilter()
        Me.cboEidopoiiseisFilter.Properties.BeginUpdate()

        Dim oNewType As New GenLib.cGeneralObject(-1, rm.GetString("ALL"))
        Me.cboEidopoiiseisFilter.Properties.Items.Add(oNewType)
        oNewType = New GenLib.cGeneralObject(0, rm.GetString("FROM_APPOINTMENTS"))
        Me.cboEidopoiiseisFilter.Properties.Items.Add(oNewType)
        oNewType = New GenLib.cGeneralObject(1, rm.GetString("FROM_PAYMENTS"))
        Me.cboEidopoiiseisFilter.Properties.Items.Add(oNewType)
        oNewType = New GenLib.cGeneralObject(2, rm.GetString("FROM_RECALLS"))
        Me.cboEidopoiiseisFilter.Properties.Items.Add(oNewType)

        Me.cboEidopoiiseisFilter.Properties.EndUpdate()
    End Sub

    Private Sub VScrollBar_VisibleChanged(sender As Object, e As System.EventArgs)
        Dim VS As DevExpress.XtraEditors.VScrollBar = sender
        ' Example: grid Right 800, panel width 200, visible scrollbar 17 wide gives Left = 800 -
        ' 200 - 22 = 578; with the scrollbar hidden, Left = 595.
        Me.PanelTop.Left = GridCtlRecalls.Right - Me.PanelTop.Width - IIf(VS.Visible, VS.Width + 5, 5)
    End Sub

    Public Property CloseWindowIfNoRecalls As Boolean = False
    ''' <summary>
    ''' Builds the reminder query from the current filters and starts it on another thread. The grid
    ''' is refilled later by onDatasetReturn, not by this method.
    ''' </summary>
    Public Sub LoadGridData(BeepIfStillLoading As Boolean)
        Try

            DataLoaded = True

            ' A request made while a fetch is pending is dropped, not queued. The optional beep is
            ' the only signal the user gets.
            If LoadingData Then
                If BeepIfStillLoading Then Beep()
                Exit Sub
            End If

            Dim oDateFuncs As New GenLib.cDateFuncs

            LoadingData = True

            Dim FromDate, UntilDate As Date
            ' With chTrexouses checked, the window runs from Date.MinValue to
            ' oDateFuncs.MaxDate(Now), whatever the pickers show.
            If chTrexouses.Checked Then
                FromDate = Date.MinValue
                UntilDate = oDateFuncs.MaxDate(Now)
            Else
                ' A reversed range is swapped. Example: From on the 20th and Until on the 5th
                ' gives FromDate = 5th and UntilDate = MaxDate(20th).
                If dtFrom.DateTime > dtUntil.DateTime Then
                    FromDate = dtUntil.DateTime
                    UntilDate = oDateFuncs.MaxDate(dtFrom.DateTime)
                Else
                    FromDate = dtFrom.DateTime
                    UntilDate = oDateFuncs.MaxDate(dtUntil.DateTime)
                End If
            End If

            ' Each excluded source gets "AND ID=-1", so it only matches rows whose ID is -1. For
            ' the ALL item (-1) all three strings stay empty.
            Dim strSQlAppWhere, strSQLPayWhere, strSQLRecallWhere As String
            strSQlAppWhere = ""
            strSQLPayWhere = ""
            strSQLRecallWhere = ""
            Select Case CInt(DirectCast(cboEidopoiiseisFilter.SelectedItem, GenLib.cGeneralObject).Id)
                Case 0       'just appointments
                    strSQLPayWhere = "AND ID=-1"
                    strSQLRecallWhere = "AND ID=-1"
                Case 1       'just payments
                    strSQlAppWhere = "AND ID=-1"
                    strSQLRecallWhere = "AND ID=-1"
                Case 2       'just recalls
                    strSQlAppWhere = "AND ID=-1"
                    strSQLPayWhere = "AND ID=-1"
            End Select

            ' Placeholders: {0} = FromDate, {1} = UntilDate, {2}/{3}/{4} = the source filters.
            ' Type 0 rows take the latest LIKSI of KATASTASI=1 appointments per IDASTHENI, and
            ' type 1 rows the latest payment per HOSTID. Payments are grouped by HOSTID and NOTES,
            ' so one host can yield several payment rows. Both types are left-joined to the latest
            ' RECALLED=1 RECALLDATE per host as MAX_RECALL_DATE. Type 2 rows are open recalls
            ' inside the window, with OBJECT_ID set to the recall's ID. The outer filter keeps
            ' type 0/1 rows only when reminders are enabled, the due date falls in the window, and
            ' no completed recall is on or after it. Example: last appointment March 1 plus 30
            ' REMINDDAYS is due March 31.
            Dim strSQL As String = "SELECT APR.ID, APR.OBJECT_ID, ASTHENEIS.EPONIMO, ASTHENEIS.ONOMA, ASTHENEIS.DIEFTINSI, ASTHENEIS.NOMOSPERIOXI, ASTHENEIS.POLI, ASTHENEIS.TK, ASTHENEIS.PERTIL1, ASTHENEIS.PERTIL2, ASTHENEIS.PERTIL3, ASTHENEIS.PERTIL4, ASTHENEIS.TIL1, ASTHENEIS.TIL2, ASTHENEIS.TIL3, ASTHENEIS.TIL4, ASTHENEIS.GENISI, ASTHENEIS.EMAIL, APR.REMIND_TYPE, ASTHENEIS.REMIND, " & _
                    " CASE APR.REMIND_TYPE WHEN 0 THEN ASTHENEIS.REMINDDAYS WHEN 1 THEN ASTHENEIS.PAYMENT_REMINDDAYS ELSE NULL END AS REMINDDAYS, " & _
                    " APR.TRANSACTIONDATE, " & _
                    " CASE WHEN APR.REMIND_TYPE=0 THEN DATEADD(day, ASTHENEIS.REMINDDAYS, APR.TRANSACTIONDATE) WHEN APR.REMIND_TYPE=1 THEN DATEADD(day, ASTHENEIS.PAYMENT_REMINDDAYS, APR.TRANSACTIONDATE) WHEN APR.REMIND_TYPE=2 THEN APR.TRANSACTIONDATE END AS REMINDDAYS_PLUS_TRANSACTIONDATE, " & _
                    " APR.MAX_RECALL_DATE, APR.NOTES FROM ASTHENEIS  RIGHT JOIN " & _
                    " ( " & _
                    "SELECT OBJECT_ID, ID, TRANSACTIONDATE, NOTES, REMIND_TYPE, MAX_RECALL_DATE " & _
                    " FROM ( " & _
                    " " & _
                    "SELECT * FROM ( " & _
                    "SELECT NULL AS OBJECT_ID, ASTHENWNRANDEVOU.IDASTHENI AS ID, MAX(ASTHENWNRANDEVOU.LIKSI) AS TRANSACTIONDATE, NULL AS NOTES, 0 AS REMIND_TYPE " & _
                    "FROM ASTHENWNRANDEVOU WHERE ASTHENWNRANDEVOU.KATASTASI=1 AND ASTHENWNRANDEVOU.LIKSI <= '{1}' {2} " & _
                    "GROUP BY ASTHENWNRANDEVOU.IDASTHENI " & _
                    " " & _
                    "UNION " & _
                    " " & _
                    "SELECT NULL AS OBJECT_ID, PAYMENTS.HOSTID as ID, MAX(PAYMENTS.TRANSACTIONDATE) AS TRANSACTIONDATE, NULL AS NOTES, 1 AS REMIND_TYPE " & _
                    "FROM PAYMENTS WHERE PAYMENTS.TRANSACTIONDATE <= '{1}' {3} " & _
                    "GROUP BY PAYMENTS.HOSTID, NOTES ) T1 " & _
                    " " & _
                    "LEFT JOIN ( " & _
                    "SELECT RECALLS.HOSTID, MAX(RECALLS.RECALLDATE) AS MAX_RECALL_DATE FROM RECALLS WHERE RECALLS.RECALLED=1 GROUP BY RECALLS.HOSTID ) AS RECALLS ON T1.ID = RECALLS.HOSTID ) " & _
                    "UNION " & _
                    " " & _
                    "SELECT RECALLS.ID AS OBJECT_ID, RECALLS.HOSTID AS ID, RECALLS.RECALLDATE AS TRANSACTIONDATE, RECALLS.RECALLNOTES AS NOTES, 2 AS REMIND_TYPE, NULL AS MAX_RECALL_DATE FROM RECALLS " & _
                    "WHERE RECALLS.RECALLED=0 AND RECALLS.RECALLDATE >= '{0}' AND RECALLS.RECALLDATE <= '{1}' {4} " & _
                    ") APR " & _
                    " " & _
                    "ON ASTHENEIS.ID=APR.ID " & _
                    " " & _
                    "WHERE  " & _
                    " " & _
                    "( REMIND = 1 AND REMIND_TYPE = 0 " & _
                    "AND ( DATEADD(day, ASTHENEIS.REMINDDAYS, APR.TRANSACTIONDATE) >= '{0}' AND DATEADD(day, ASTHENEIS.REMINDDAYS, APR.TRANSACTIONDATE) <= '{1}' ) " & _
                    "AND ( APR.MAX_RECALL_DATE IS NULL OR APR.MAX_RECALL_DATE < CAST(DATEADD(day, ASTHENEIS.REMINDDAYS, APR.TRANSACTIONDATE) AS DATE) ) " & _
                    ") " & _
                    "   OR    " & _
                    "( PAYMENT_REMIND = 1 AND REMIND_TYPE = 1 " & _
                    "AND ( DATEADD(day, ASTHENEIS.PAYMENT_REMINDDAYS, APR.TRANSACTIONDATE) >= '{0}' AND DATEADD(day, ASTHENEIS.PAYMENT_REMINDDAYS, APR.TRANSACTIONDATE) <= '{1}' ) " & _
                    "AND ( APR.MAX_RECALL_DATE IS NULL OR APR.MAX_RECALL_DATE < DATEADD(day, ASTHENEIS.PAYMENT_REMINDDAYS, APR.TRANSACTIONDATE) ) " & _
                    ") " & _
                    "  OR   " & _
                    "( REMIND_TYPE=2 ) "

            ' Both dates are formatted by getMySQLDateAndTime and placed inside the quoted
            ' literals of the SQL text.
            Dim strFinalSQL As String = String.Format(strSQL, DataWrk.DataFunctions.getMySQLDateAndTime(FromDate), DataWrk.DataFunctions.getMySQLDateAndTime(UntilDate), strSQlAppWhere, strSQLPayWhere, strSQLRecallWhere)

            ' These are reassigned on every load. PubFrmMain is passed as Ctl to the receiver.
            AsyncDataReciever.objDB = PubObjDB
            AsyncDataReciever.Ctl = PubFrmMain

            Dim dsRecalls As New MainWrk.dsRecalls
            ' A new dsRecalls is filled on the worker thread. The bound DsRecalls1 is touched only
            ' in onDatasetReturn.
            AsyncDataReciever.GetDatasetInNewThread(strFinalSQL, dsRecalls, dsRecalls.RECALLS.TableName, True, 0, False)

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the grid's rows with the fetched table, applies the startup close-or-show rule, and
    ''' restores focus.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatasetReturn(ByVal oDataset As DataSet) Handles AsyncDataReciever.onDatasetReturn
        Try

            GridCtlRecalls.BeginUpdate()

            Dim iPreviousFocusedRowID As Integer = 0
            ' Stores the focused row handle, not the ID. When no value is focused, the variable
            ' stays 0, so focus later moves to the first row handle.
            If Me.GridViewRecalls.GetFocusedRowCellValue(colID) IsNot Nothing Then iPreviousFocusedRowID = Me.GridViewRecalls.FocusedRowHandle

            ' Clear plus Merge refills the existing bound table, so the grid keeps the same data
            ' source object.
            Me.DsRecalls1.RECALLS.Clear()
            Me.DsRecalls1.RECALLS.Merge(TryCast(oDataset, MainWrk.dsRecalls).RECALLS)

            ' Only the first result after InitControl(True) decides this. With rows, the flag is
            ' cleared and the form shown, so later empty reloads never close it. With no rows, the
            ' form closes and the global PubFrmRecalls reference is released.
            If Me.CloseWindowIfNoRecalls Then
                If Me.DsRecalls1.RECALLS.Rows.Count > 0 Then
                    Me.CloseWindowIfNoRecalls = False
                    Me.ParentForm.Show()
                Else
                    Me.ParentForm.Close()
                    PubFrmRecalls = Nothing
                End If
            End If


            ' Focus returns to the same handle position, which may now hold a different record.
            ' The else branch runs only when a value was focused under a negative handle.
            If iPreviousFocusedRowID >= 0 Then
                Me.GridViewRecalls.FocusedRowHandle = iPreviousFocusedRowID
            Else
                If Me.GridViewRecalls.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                    Me.GridViewRecalls.FocusedRowHandle = DevExpress.XtraGrid.GridControl.InvalidRowHandle
                    Me.GridViewRecalls.FocusedColumn = colEPONIMO
                    Me.GridViewRecalls.ShowEditor()
                End If
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' Runs on every path, so a failed merge still ends the grid update and frees the
            ' LoadingData guard.
            GridCtlRecalls.EndUpdate()
            Me.LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to the shared connection-error handler. Retry is ByRef, so that handler decides
    ''' whether the receiver tries again.
    ''' </summary>
    Private Sub AsyncDataReciever_onConnectionRetry(ByVal ex As System.Exception, ByVal sSQL As String, ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry
        PubObjDB_onConnectionError(ex, sSQL, Retry)
    End Sub

    ''' <summary>
    ''' LoadingData is cleared before the error is shown, so the user can reload right after
    ''' dismissing it.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatabaseException(ByVal ex As System.Exception) Handles AsyncDataReciever.onDatabaseException
        Me.LoadingData = False
        PubObjErr.ShowBadError(ex, "")
    End Sub

    Private Sub GridViewRecalls_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridViewRecalls.CustomColumnDisplayText
        ' ListSourceRowIndex indexes DsRecalls1.RECALLS directly. Negative indexes are skipped
        ' because they have no data row.
        If e.Column Is Me.colREMIND_TYPE And e.ListSourceRowIndex >= 0 Then

            ' A NULL REMINDDAYS, which the query returns for type 2 rows, becomes 0.
            Dim Days As Integer = GenLib.modShared.ConvertDBNull(Of Integer)(Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)(Me.colREMINDDAYS.FieldName), 0)

            Dim DayStr As String
            If Days = 1 Then DayStr = rm.GetString("DAY") Else DayStr = rm.GetString("DAYS")

            ' Example: type 0 with 30 days shows "30" + DAYS + FROM_LAST_APPOINTMENT, and 1 day
            ' uses the singular DAY. btnRecalled_Click copies this text into the notes it writes.
            Select Case CInt(e.Value)
                Case 0
                    e.DisplayText = String.Format("{0} {1} {2}", Days.ToString, DayStr, rm.GetString("FROM_LAST_APPOINTMENT"))
                Case 1
                    e.DisplayText = String.Format("{0} {1} {2}", Days.ToString, DayStr, rm.GetString("FROM_LAST_PAYMENT"))
                Case 2
                    e.DisplayText = rm.GetString("FROM_RECALL")
            End Select


        End If
    End Sub

    Private Sub GridViewRecalls_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GridViewRecalls.CustomUnboundColumnData
        ' Joins EPONIMO and ONOMA with a space; LTrim drops the leading space when EPONIMO is NULL
        ' or empty, so only ONOMA remains.
        If e.Column Is Me.colUnboundAsthenis And e.IsGetData Then
            e.Value = LTrim(GenLib.modShared.ConvertDBNull(Of String)(Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)(Me.colEPONIMO.FieldName), "") & " " & GenLib.modShared.ConvertDBNull(Of String)(Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)(Me.colONOMA.FieldName), ""))

        ElseIf e.Column Is Me.colUnboundPhone AndAlso e.IsGetData Then
            ' Both arrays are read by column name from the underlying row, and MakeSearatedString
            ' combines them with " , ".
            Dim DataText1() As String = New String() {Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)("PerTil1").ToString, Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)("PerTil2").ToString, Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)("PerTil3").ToString, Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)("PerTil4").ToString}
            Dim DataText2() As String = New String() {Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)("Til1").ToString, Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)("Til2").ToString, Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)("Til3").ToString, Me.DsRecalls1.RECALLS.Rows.Item(e.ListSourceRowIndex)("Til4").ToString}
            e.Value = GenLib.modShared.MakeSearatedString(DataText2, DataText1, "", " , ")
        End If
    End Sub


    ''' <summary>
    ''' The cursor position is converted to grid coordinates and hit-tested, so double clicks on
    ''' headers or empty space open nothing. The ID comes from the focused row, which the click
    ''' itself has focused.
    ''' </summary>
    Private Sub GridViewRecalls_DoubleClick(sender As Object, e As EventArgs) Handles GridViewRecalls.DoubleClick
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim clickedRow As Integer = Me.getClickedRow(view, Me.GridCtlRecalls.PointToClient(System.Windows.Forms.Cursor.Position))
        If view.IsDataRow(clickedRow) Then
            modPublicMethods.LoadPatient(Me.GridViewRecalls.GetFocusedRowCellValue(colID), True, False, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Returns the hit row handle for a point in grid client coordinates; points off a row give a
    ''' handle that IsDataRow rejects.
    ''' </summary>
    Private Function getClickedRow(view As DevExpress.XtraGrid.Views.Grid.GridView, pt As Point) As Integer
        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(pt)
        Return info.RowHandle
    End Function

    Private Sub GridViewRecalls_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewRecalls.FocusedRowChanged
        Me.UpdateButtonStates()
    End Sub

    Private Sub GridViewRecalls_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridViewRecalls.KeyDown
        Try
            If e.KeyCode = Keys.Enter AndAlso GridViewRecalls.RowCount > 0 Then
                ' When no row is focused, Enter opens the first row instead of doing nothing.
                If GridViewRecalls.FocusedRowHandle < 0 Then GridViewRecalls.FocusedRowHandle = 0
                modPublicMethods.LoadPatient(Me.GridViewRecalls.GetFocusedRowCellValue(colID), True, False, Nothing)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub GridViewRecalls_RowCountChanged(sender As Object, e As System.EventArgs) Handles GridViewRecalls.RowCountChanged
        If Me.ParentForm IsNot Nothing Then
            ' Example: 12 of 40 rows left visible by a grid filter gives "RECALLS-text [12]*". The
            ' asterisk appears whenever the grid count differs from the table count.
            Me.ParentForm.Text = String.Format("{0} [{1}]{2}", rm.GetString("RECALLS"), String.Format("{0:n0}", GridViewRecalls.RowCount), IIf(GridViewRecalls.RowCount <> Me.DsRecalls1.RECALLS.Rows.Count, "*", ""))
            Me.UpdateButtonStates()
        End If
    End Sub

    Private Sub UpdateButtonStates()
        ' Both buttons act on the focused row, so they need a non-negative focused handle in a
        ' non-empty grid.
        Me.btnShow.Enabled = GridViewRecalls.RowCount > 0 And GridViewRecalls.FocusedRowHandle >= 0
        Me.btnRecalled.Enabled = GridViewRecalls.RowCount > 0 And GridViewRecalls.FocusedRowHandle >= 0
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Me.LoadGridData(True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Hidden columns are shown temporarily at a fixed width of 100 so they appear in the XLS file,
    ''' then hidden again. When the dialog is cancelled, the list is empty and nothing changes. Only
    ''' Visible is restored; FixedWidth and Width keep the values set here.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim oReportColumnWidthList As List(Of DevExpress.XtraGrid.Columns.GridColumn)
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            oReportColumnWidthList = New List(Of DevExpress.XtraGrid.Columns.GridColumn)

            Dim oXlsExportOptions1 As New DevExpress.XtraPrinting.XlsExportOptions
            oXlsExportOptions1.ShowGridLines = True
            oXlsExportOptions1.TextExportMode = DevExpress.XtraPrinting.TextExportMode.Text

            Dim dlg As New System.Windows.Forms.SaveFileDialog
            dlg.FileName = "Recalls.xls"

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK AndAlso dlg.FileName.Trim <> "" Then

                For Each Col As DevExpress.XtraGrid.Columns.GridColumn In Me.GridViewRecalls.Columns
                    If Col.Visible = False Then
                        oReportColumnWidthList.Add(Col)
                        Col.Visible = True
                        Col.OptionsColumn.FixedWidth = True
                        Col.Width = 100
                    End If
                Next

                Me.GridViewRecalls.ExportToXls(dlg.FileName, oXlsExportOptions1)
            End If

            oXlsExportOptions1 = Nothing

            For Each v As DevExpress.XtraGrid.Columns.GridColumn In oReportColumnWidthList
                v.Visible = False
            Next

            oReportColumnWidthList = Nothing

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Page setup is reapplied on every click before the document is built and previewed.
        PrintableComponentLink1.Landscape = True
        PrintableComponentLink1.Margins.Left = 39
        PrintableComponentLink1.Margins.Right = 39
        PrintableComponentLink1.Margins.Top = 59
        PrintableComponentLink1.Margins.Bottom = 59
        PrintableComponentLink1.PaperKind = Drawing.Printing.PaperKind.A4
        PrintableComponentLink1.PrintingSystem.ShowMarginsWarning = False
        PrintableComponentLink1.CreateDocument(PrintingSystem1)
        PrintableComponentLink1.ShowRibbonPreview(Me.LookAndFeel)
    End Sub

    ''' <summary>
    ''' Called by InitControl before the first load; SaveControlLayout is its counterpart for
    ''' storing the grid layout.
    ''' </summary>
    Public Sub LoadControlLayout()
        modPublicMethods.LoadGridLayout(Me.GridViewRecalls)
    End Sub

    Public Sub SaveControlLayout()
        modPublicMethods.SaveGridLayout(Me.GridViewRecalls)
    End Sub

    Private Sub chkStartup_Click(sender As System.Object, e As System.EventArgs) Handles chkStartup.CheckedChanged
        ' Saved at once, unlike the filter settings, which are only set in the config here.
        PubObjNINI.Configs.Item("Settings").Set("RecallsCheckAtStartup", chkStartup.Checked)
        PubObjNINI.Save()
    End Sub

    Private Sub btnShow_Click(sender As System.Object, e As System.EventArgs) Handles btnShow.Click
        modPublicMethods.LoadPatient(Me.GridViewRecalls.GetFocusedRowCellValue(colID), True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Only chPeriodos's event is handled. Because the pair toggles together, one handler covers
    ''' both boxes. The stored chTrexouses value is what InitControl reads back.
    ''' </summary>
    Private Sub chPeriodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chPeriodos.CheckedChanged
        If Me.DataLoaded Then Me.LoadGridData(True)
        lblApo.Enabled = chPeriodos.Checked
        lblEws.Enabled = chPeriodos.Checked
        dtFrom.Enabled = chPeriodos.Checked
        dtUntil.Enabled = chPeriodos.Checked
        PubObjNINI.Configs.Item("Settings").Set("RecallsTrexousesEidop", chTrexouses.Checked)
    End Sub

    ''' <summary>
    ''' Each edit reloads. An edit made while a fetch is pending beeps and is dropped by the
    ''' LoadingData guard.
    ''' </summary>
    Private Sub dtFrom_dtUntil_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles dtFrom.EditValueChanged, dtUntil.EditValueChanged
        If Me.DataLoaded Then Me.LoadGridData(True)
    End Sub

    Private Sub cboEidopoiiseisFilter_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cboEidopoiiseisFilter.EditValueChanged
        ' A cleared selection (-1) neither reloads nor overwrites the saved index.
        If cboEidopoiiseisFilter.SelectedIndex = -1 Then Exit Sub
        If Me.DataLoaded Then Me.LoadGridData(True)

        PubObjNINI.Configs.Item("Settings").Set("RecallsCboEidopoiiseisFilterSelectedIndex", cboEidopoiiseisFilter.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Type 2 rows already have a RECALLS row, found through OBJECT_ID, and it is updated to
    ''' recalled. Other rows get a new recalled RECALLS row for the host. That row becomes
    ''' MAX_RECALL_DATE, and the query then hides the reminder.
    ''' </summary>
    Private Sub btnRecalled_Click(sender As System.Object, e As System.EventArgs) Handles btnRecalled.Click
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim oRecall As New MainWrk.cRecall(PubObjDB)

            Dim sHostID As String = Me.GridViewRecalls.GetFocusedRowCellValue(colID)
            If CInt(Me.GridViewRecalls.GetFocusedRowCellValue(colREMIND_TYPE)) = 2 Then
                oRecall.LoadObjectWithData(Me.DsRecalls1.RECALLS(Me.GridViewRecalls.GetFocusedDataSourceRowIndex).OBJECT_ID)
                oRecall.RecallDate = DataWrk.DataFunctions.getMySQLDateAndTime(Now)
                oRecall.Recalled = True
                oRecall.Modify()
            Else
                oRecall.HostID = sHostID
                oRecall.Host = MainWrk.modEnums.Hosts.ASTHENIS
                ' The recall date is the later of now and the due date. Example: due April 10 and
                ' clicked April 3 gives April 10; clicked April 15 gives April 15. In both cases
                ' the due date is no longer after MAX_RECALL_DATE.
                If Now >= Me.DsRecalls1.RECALLS(Me.GridViewRecalls.GetFocusedDataSourceRowIndex).REMINDDAYS_PLUS_TRANSACTIONDATE Then
                    oRecall.RecallDate = DataWrk.DataFunctions.getMySQLDateAndTime(Now)
                Else
                    oRecall.RecallDate = DataWrk.DataFunctions.getMySQLDateAndTime(Me.DsRecalls1.RECALLS(Me.GridViewRecalls.GetFocusedDataSourceRowIndex).REMINDDAYS_PLUS_TRANSACTIONDATE)
                End If
                oRecall.Recalled = True
                ' The notes record the reminder text, the last transaction date and the due date,
                ' all as shown in the grid.
                oRecall.RecallNotes = String.Format("{0} [{1} > {2}]", GridViewRecalls.GetFocusedRowCellDisplayText(colREMIND_TYPE), GridViewRecalls.GetFocusedRowCellDisplayText(colTRANSACTIONDATE), GridViewRecalls.GetFocusedRowCellDisplayText(colREMINDDAYS_PLUS_TRANSACTIONDATE))
                oRecall.Insert()
            End If


            ' Refreshes the recalls of the first open frmAsthenis whose frmPatientID matches this
            ' host, then reloads this grid.
            For Each frm As frmAsthenis In PubFormsCollection
                If frm.frmPatientID = sHostID Then
                    frm.LoadRecalls(False)
                    Exit For
                End If
            Next

            LoadGridData(True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
