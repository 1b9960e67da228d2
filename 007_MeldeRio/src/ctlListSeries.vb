' Shows a grid of document series, lets the user add, edit and delete them, and saves each change
' to the database as soon as it is made. Loading runs in the background: LoadGridData starts a
' query through cAsyncDataReceiver, and the onDatasetReturn handler fills DsSeries1. The
' LoadingData flag blocks a second load while one is still running. Grid events handle the rest:
' they fill in defaults and the abbreviation, check required columns, open editors only on double
' click or keyboard, and save rows through SeriesTableAdapter1. When a row is marked as default,
' the flag is cleared on every other series.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports FirebirdSql.Data.FirebirdClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports MainWrk.dsSeries
Imports MainWrk

Public Class ctlListSeries

#Region "Δηλώσεις"
    ''' <summary>
    ''' Runs the SELECT off the UI thread and raises onDatasetReturn, onConnectionRetry or
    ''' onDatabaseException back to this control.
    ''' </summary>
    Private WithEvents AsyncDataReciever As New cAsyncDataReceiver
    ''' <summary>
    ''' Set only once InitControl has finished its first load and layout.
    ''' </summary>
    Private _CtlReady As Boolean = False
    Private _LoadingData As Boolean = False
    ''' <summary>
    ''' Holds the click count of the last left mouse press, or -1 after a key press or once an
    ''' editor has opened; ShowingEditor reads it.
    ''' </summary>
    Private ClickCount As Integer = -1
#End Region

#Region "Properties"
    Public Property CtlReady() As Boolean
        Get
            Return _CtlReady
        End Get
        Set(ByVal value As Boolean)
            _CtlReady = value
        End Set
    End Property

    ''' <summary>
    ''' Besides storing the flag, the setter shows or hides lblLoadingData, so the label stays
    ''' visible from the start of a load until its result or error arrives.
    ''' </summary>
    Public Property LoadingData() As Boolean
        Get
            Return _LoadingData
        End Get
        Set(ByVal value As Boolean)
            _LoadingData = value
            lblLoadingData.Visible = value
        End Set
    End Property
#End Region

#Region "Interface"
    ''' <summary>
    ''' The layout and the async load are requested inside BeginUpdate/EndUpdate so the grid redraws
    ''' only once.
    ''' </summary>
    Public Sub InitControl()

        'Θα ξεκινησει η προετοιμασια με τα δεδομενα που δεν φαινονται
        GridCtlList.BeginUpdate()
        'Οριζουμε τον τροπο εμφανισης της φορμας
        LoadControlLayout()
        'Φορτωση αρχικων δεδομενων
        LoadGridData(BeepIfStillLoading:=False)

        Dim vScrollBar As DevExpress.XtraEditors.VScrollBar
        vScrollBar = GetXtraGirdVScrollBar(GridCtlList)
        AddHandler vScrollBar.VisibleChanged, AddressOf VScrollBar_VisibleChanged
        ' The handler is called once by hand so PanelTop is placed for the scroll bar's current
        ' visibility, not only after its next change.
        VScrollBar_VisibleChanged(vScrollBar, Nothing)

        'Τα δεδομενα εχουν μπει σημαια οτι το _CtlReady = true
        CtlReady = True

        GridCtlList.EndUpdate()

        'H φοκαση να ειναι στην πρωτη εγγραφη
        FocusNewRow(OnlyIfSelected:=False)
    End Sub
    ''' <summary>
    ''' With OnlyIfSelected True, the editor opens only if the new-item row already has focus.
    ''' Otherwise the grid is initialized and focus moves to the NAME cell of the new-item row,
    ''' unless the find panel is open, so a search in progress keeps its focus.
    ''' </summary>
    Public Sub FocusNewRow(ByVal OnlyIfSelected As Boolean)
        If OnlyIfSelected Then
            If GridViewListData.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                GridViewListData.ShowEditor()
            End If
        Else
            GridCtlList.ForceInitialize()
            If GridViewListData.IsFindPanelVisible = False Then
                GridViewListData.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
                GridViewListData.FocusedColumn = colNAME
                GridViewListData.ShowEditor()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns at once if a load is already running, beeping first when BeepIfStillLoading is True.
    ''' Otherwise it sets LoadingData and starts the async query. The result arrives later in
    ''' AsyncDataReciever_onDatasetReturn, so nothing is loaded yet when this method returns.
    ''' </summary>
    Public Sub LoadGridData(BeepIfStillLoading As Boolean)

        Dim sSQL As String
        Try
            'Αν τα στοιχεια μου φορτωνουν τωρα, ανέφερε το.
            If LoadingData = True Then
                If BeepIfStillLoading = True Then
                    Beep()
                End If
                Exit Sub
            End If

            LoadingData = True
            'We create a new DB call not in the PubDB so as to avoid to stop SQL execution in the main connection
            'when closing the form.

            sSQL = "SELECT ID, NAME, ABBREVIATION, SERIAL_NUMBER, SERIES_TYPE, E_INVOICE_TYPE, ""DEFAULT"" FROM SERIES"

            AsyncDataReciever.objDB = PubObjDB
            AsyncDataReciever.Ctl = Me
            Dim DsContacts1 As New dsContacts
            AsyncDataReciever.GetDatasetInNewThread(sSQL, DsContacts1, DsContacts1.CONTACTS.TableName, True, 0, False)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the grid rows with the returned table: the table is cleared, then the CONTACTS
    ''' table of the returned dataset is merged in. Any exception is reported, and the Finally still
    ''' ends the grid update and clears LoadingData, so a later refresh is possible.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatasetReturn(ByVal oDataset As System.Data.DataSet) Handles AsyncDataReciever.onDatasetReturn
        Dim dsContacts As MainWrk.dsContacts
        Try
            GridCtlList.BeginUpdate()

            'We Clear and load the ds with a non ideal way
            'This quick load is just an aproximation of the
            'result that we expect
            DsSeries1.SERIES.Clear()

            dsContacts = TryCast(oDataset, MainWrk.dsContacts)
            DsSeries1.SERIES.Merge(dsContacts.CONTACTS)

            ' Focus moves to the NAME cell of the auto-filter row, so the user can type a filter
            ' straight after a refresh.
            If GridViewListData.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.AutoFilterRowHandle Then
                GridViewListData.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
                GridViewListData.FocusedColumn = colNAME
                ' The editor is opened only when the parent form or one of its controls has focus,
                ' so a background load does not pull input into the grid.
                If Me.ParentForm.ContainsFocus = True Then
                    GridViewListData.ShowEditor()
                End If
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            GridCtlList.EndUpdate()
            LoadingData = False
        End Try
    End Sub
    ''' <summary>
    ''' The retry decision is passed to the shared connection-error handler, which sets Retry by
    ''' reference.
    ''' </summary>
    Private Sub AsyncDataReciever_onConnectionRetry(ByVal ex As System.Exception, ByVal sSQL As String, ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry
        PubObjDB_onConnectionError(ex, sSQL, Retry)
    End Sub
    Private Sub AsyncDataReciever_onDatabaseException(ByVal ex As System.Exception) Handles AsyncDataReciever.onDatabaseException
        ' Clears the flag first, because no dataset event will follow to reset it.
        LoadingData = False
        PubObjErr.ShowBadError(ex, "")
    End Sub
    Public Sub LoadControlLayout()
        LoadGridLayout(GridViewListData)
    End Sub
    Public Sub SaveControlLayout()
        SaveGridLayout(GridViewListData)
    End Sub
    ''' <summary>
    ''' When NAME is edited and ABBREVIATION is still DBNull, the abbreviation is filled from the
    ''' name in upper case. Names longer than four characters give their first five characters, so
    ''' "Invoices" gives "INVOI"; shorter names are used whole, so "Rec" gives "REC". An
    ''' abbreviation that already exists is never overwritten.
    ''' </summary>
    Private Sub GridViewListData_CellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs) Handles GridViewListData.CellValueChanged
        If e.Column Is colNAME Then
            If GridViewListData.GetRowCellValue(e.RowHandle, colABBREVIATION) Is DBNull.Value Then
                Dim sName As String
                sName = CStr(e.Value)
                If Not String.IsNullOrEmpty(sName) Then
                    Dim sAbr As String
                    If sName.Length > 4 Then
                        sAbr = sName.Substring(0, 5).ToUpper
                    Else
                        sAbr = sName.ToUpper
                    End If
                    GridViewListData.SetRowCellValue(e.RowHandle, colABBREVIATION, sAbr)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives a new row its starting values before the user types: zero serial number, invoice type
    ''' and default flag, and series type 1. SERIES_TYPE is set as Short, so the value has the same
    ''' type as that column.
    ''' </summary>
    Private Sub GridViewListData_InitNewRow(ByVal sender As Object, ByVal e As InitNewRowEventArgs) Handles GridViewListData.InitNewRow
        GridViewListData.SetRowCellValue(e.RowHandle, colE_INVOICE_TYPE, 0)
        GridViewListData.SetRowCellValue(e.RowHandle, colSERIAL_NUMBER, 0)
        GridViewListData.SetRowCellValue(e.RowHandle, colSERIES_TYPE, CShort(1))
        GridViewListData.SetRowCellValue(e.RowHandle, colE_INVOICE_TYPE, 0)
        GridViewListData.SetRowCellValue(e.RowHandle, colDEFAULT, 0)
    End Sub
    Private Sub GridViewListData_InvalidRowException(ByVal sender As Object, ByVal e As InvalidRowExceptionEventArgs) Handles GridViewListData.InvalidRowException, GridViewListData.InvalidRowException, GridViewListData.InvalidRowException
        ' NoAction stops the grid from showing its own error dialog. The row stays in edit mode
        ' with the column errors set in ValidateRow, until it is corrected or Escape cancels it.
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub
    Private Sub GridViewListData_KeyDown(ByVal sender As Object, ByVal e As Windows.Forms.KeyEventArgs) Handles GridViewListData.KeyDown
        ' Any key press resets the click state, so the keyboard can open an editor on an existing
        ' row.
        ClickCount = -1
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            GridViewListData.CancelUpdateCurrentRow()
        End If
    End Sub
    ''' <summary>
    ''' Runs after the grid commits a row. The whole SERIES table is saved first, then the default
    ''' rule is applied, then the saved label is shown.
    ''' </summary>
    Private Sub GridViewListData_RowUpdated(ByVal sender As Object, ByVal e As RowObjectEventArgs) Handles GridViewListData.RowUpdated
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            UpdateDataset()
            Dim currentSeries As SERIESRow = CType(CType(e.Row, DataRowView).Row, SERIESRow)

            If currentSeries._DEFAULT = 1 Then
                'If the current record is setted as default remove default from the other records.
                RemoveDefault(currentSeries.ID)
            End If

            ShowSaved()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Clears DEFAULT on every loaded row except excludeSeriesID and saves. The UPDATE statement
    ''' then clears it in the database for all other IDs too. For example, if series 1 was default
    ''' and series 3 is saved as default, row 1 becomes 0 in memory and in the table.
    ''' </summary>
    Private Sub RemoveDefault(excludeSeriesID As Integer)
        For Each senderRow As SERIESRow In Me.DsSeries1.SERIES.Rows
            If senderRow.ID <> excludeSeriesID Then
                If senderRow._DEFAULT = 1 Then senderRow._DEFAULT = 0
            End If
        Next
        UpdateDataset()
        PubObjDB.ExecuteSQL(String.Format("UPDATE {0} SET ""DEFAULT"" = 0 WHERE {1} <> {2}", Me.DsSeries1.SERIES.TableName, Me.DsSeries1.SERIES.IDColumn.ColumnName, excludeSeriesID.ToString), Nothing)
    End Sub
    ''' <summary>
    ''' The adapter connection is set to the shared connection before each save, so it always writes
    ''' through PubObjDB.
    ''' </summary>
    Private Sub UpdateDataset()
        SeriesTableAdapter1.Connection = PubObjDB.Connection
        SeriesTableAdapter1.Update(DsSeries1.SERIES)
    End Sub
    ''' <summary>
    ''' Shows the label; tmrSaved hides it on its next tick.
    ''' </summary>
    Private Sub ShowSaved()
        lblSaved.Visible = True
        tmrSaved.Enabled = True
    End Sub
    Private Sub ShowDeleted()
        lblDeleteted.Visible = True
        tmrSaved.Enabled = True
    End Sub
    ''' <summary>
    ''' Works as a one-shot timer: it hides both status labels and disables itself.
    ''' </summary>
    Private Sub tmrSaved_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrSaved.Tick
        lblSaved.Visible = False
        lblDeleteted.Visible = False
        tmrSaved.Enabled = False
    End Sub
    Private Sub GridViewListData_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridViewListData.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ClickCount = e.Clicks
        End If
    End Sub

    ''' <summary>
    ''' On existing rows, a single left click (ClickCount 1) cancels the editor, so one click only
    ''' selects the row. A double click, or any case after a key press, lets the editor open and
    ''' resets ClickCount to -1. The new-item row always opens its editor.
    ''' </summary>
    Private Sub GridViewListData_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewListData.ShowingEditor
        If GridViewListData.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
            If ClickCount = 1 Then
                e.Cancel = True
            Else
                e.Cancel = False
                ClickCount = -1
            End If
        End If
    End Sub
    ''' <summary>
    ''' NAME and ABBREVIATION are checked separately, so both errors can show at once. Each message
    ''' ends with a hint to press Escape, which KeyDown handles with CancelUpdateCurrentRow. On
    ''' failure the control beeps and focus moves to the column with the error.
    ''' </summary>
    Private Sub GridViewListData_ValidateRow(ByVal sender As Object, ByVal e As ValidateRowEventArgs) Handles GridViewListData.ValidateRow
        Dim view As GridView = CType(sender, GridView)
        Dim sPressESC As String = vbNewLine & rm.GetString("PRESS_ESC_TO_CANCEL_ENTRY")
        Try
            If IsGridColumnNullOrEmpty(GridViewListData, e.RowHandle, colNAME) Then
                view.SetColumnError(colNAME, rm.GetString("UPDATE_CONTACT_VALIDATION_ERROR") & sPressESC)
                e.Valid = False
            Else
                view.SetColumnError(colNAME, "")
            End If

            If IsGridColumnNullOrEmpty(GridViewListData, e.RowHandle, colABBREVIATION) Then
                view.SetColumnError(colABBREVIATION, rm.GetString("UPDATE_CONTACT_VALIDATION_ERROR") & sPressESC)
                e.Valid = False
            Else
                view.SetColumnError(colABBREVIATION, "")
            End If

            If e.Valid = True Then
                'Εδώ έχει γίνει επιτυχώς το validation
            Else
                Beep()
                SetFocusOnColumnError(GridViewListData, Nothing)
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Attached in New. It takes over the Remove and Append buttons, and e.Handled = True stops the
    ''' navigator's built-in action. Remove asks for confirmation, deletes the focused row and saves
    ''' at once. Append focuses NAME on a new row and opens its editor.
    ''' </summary>
    Private Sub GridControl_Datanavigator_ButtonClick(ByVal sender As Object, ByVal e As NavigatorButtonClickEventArgs)

        Dim currentRow As DataRow
        Try
            If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
                If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
                    If XtraMessageBox.Show(rm.GetString("Q_DELETE"), rm.GetString("DELETE"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) <> DialogResult.Yes Then
                    Else
                        currentRow = GridViewListData.GetDataRow(GridViewListData.FocusedRowHandle)
                        currentRow.Delete()
                        SeriesTableAdapter1.Connection = PubObjDB.Connection
                        SeriesTableAdapter1.Update(DsSeries1.SERIES)
                        ShowDeleted()
                    End If
                    e.Handled = True
                End If
            ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Append Then
                GridViewListData.FocusedColumn = colNAME
                GridViewListData.AddNewRow()
                GridViewListData.ShowEditor()
                e.Handled = True
            End If
        Catch ex As Exception
            ' A failed delete is rolled back on the row so the grid shows it again. An error text
            ' containing "FOREIGN" is shown as the message that the series is linked to an
            ' invoice.
            e.Handled = True
            If currentRow Is Nothing = False Then
                currentRow.RejectChanges()
                currentRow.ClearErrors()
            End If

            If ex.ToString.Contains("FOREIGN") = True Then
                XtraMessageBox.Show(rm.GetString("CANNOT_DELETE_SERIES_RELATED_WITH_INVOICE"), rm.GetString("CANNOT_DELETE"))
            Else
                PubObjErr.ShowBadError(ex, "")
            End If

        End Try
    End Sub
#End Region

#Region "Constractors & Distractor"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        If rm Is Nothing Then Exit Sub
        ' When rm is Nothing, the constructor returns before this point, so the navigator handler,
        ' invoice-type source and record text are not set up.
        AddHandler GridCtlList.EmbeddedNavigator.ButtonClick, AddressOf GridControl_Datanavigator_ButtonClick
        'Δουλευει μονο όταν υπαρχει update
        InvoiceTypesListBindingSource.DataSource = New InvoiceTypesList
        GridCtlList.EmbeddedNavigator.TextStringFormat = rm.GetString("RECORD_X_OF_TOTAL")
    End Sub
#End Region

#Region "EventHandlers"

#End Region

    ''' <summary>
    ''' The wait cursor shows only while the load starts, because the data arrives later on the
    ''' async callback. Passing True makes a click during a running load beep instead of starting a
    ''' second load.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            LoadGridData(BeepIfStillLoading:=True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Exports the visible grid to an XLS file with grid lines, writing cell values as text. An
    ''' empty or blank file name is skipped.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


            Dim options As XlsExportOptions = New XlsExportOptions()
            options.ShowGridLines = True
            options.TextExportMode = TextExportMode.Text

            Dim dlgSave As New Windows.Forms.SaveFileDialog
            dlgSave.FileName = "DataExport.xls"
            If dlgSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                If dlgSave.FileName.Trim <> "" Then
                    GridViewListData.ExportToXls(dlgSave.FileName, options)
                End If
            End If
            options = Nothing
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds a landscape A4 document from the grid with fixed margins and opens it in the ribbon
    ''' preview window.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        PrintableComponentLink1.Landscape = True

        ' Set margins.
        PrintableComponentLink1.Margins.Left = 39
        PrintableComponentLink1.Margins.Right = 39
        PrintableComponentLink1.Margins.Top = 59
        PrintableComponentLink1.Margins.Bottom = 59
        PrintableComponentLink1.PaperKind = System.Drawing.Printing.PaperKind.A4
        ' Disallow margin modification.
        PrintableComponentLink1.PrintingSystem.ShowMarginsWarning = False
        ' Create the grid's document.
        PrintableComponentLink1.CreateDocument(PrintingSystem1)
        ' Show the document in the Document Preview window.
        PrintableComponentLink1.ShowRibbonPreview(Me.LookAndFeel)

    End Sub
    ''' <summary>
    ''' Keeps PanelTop aligned to the grid's right edge, leaving room for the scroll bar when it is
    ''' shown. With a grid right edge of 800, a panel width of 200 and a visible 17-pixel bar, Left
    ''' = 800 - 200 - 22 = 578; with the bar hidden it is 595.
    ''' </summary>
    Private Sub VScrollBar_VisibleChanged(sender As Object, e As EventArgs)
        Dim bar As DevExpress.XtraEditors.VScrollBar = CType(sender, DevExpress.XtraEditors.VScrollBar)
        PanelTop.Left = GridCtlList.Right - PanelTop.Width - CInt(IIf(bar.Visible, bar.Width + 5, 5))
    End Sub

    Private Sub GridViewListData_RowCountChanged(sender As Object, e As EventArgs) Handles GridViewListData.RowCountChanged
        If Me.ParentForm IsNot Nothing Then
        End If
    End Sub
End Class
