Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraGrid.Columns
Imports System.ComponentModel
Imports MainWrk
Imports FirebirdSql.Data.FirebirdClient
Imports DevExpress.Utils.Menu


Public Class ctlListContacts

    '*** Async reciever
    Private WithEvents AsyncDataReciever As New cAsyncDataReceiver
    Public Property CtlReady As Boolean = False
    Private _LoadingData As Boolean = False
    Public Property LoadingData As Boolean
        Get
            Return _LoadingData
        End Get
        Set(value As Boolean)
            _LoadingData = value
            ' Always set the flag through this property so the loading label stays in step with
            ' it.
            lblLoadingData.Visible = value
        End Set
    End Property
    '*** Grid click counter for editor control
    Private ClickCount As Integer = -1


    ''' <summary>
    ''' Loads control layout and grid data
    ''' </summary>
    Public Sub InitControl()
        GridCtlListContacts.BeginUpdate()
        LoadControlLayout()

        ' The load is asynchronous, so this returns before any rows arrive.
        LoadGridData(False)

        Dim VScrollBar As DevExpress.XtraEditors.VScrollBar = GetXtraGirdVScrollBar(GridCtlListContacts)
        AddHandler VScrollBar.VisibleChanged, AddressOf VScrollBar_VisibleChanged
        ' This runs once now so the panel is placed for the current scroll bar state before the
        ' first change event.
        VScrollBar_VisibleChanged(VScrollBar, Nothing)

        CtlReady = True
        GridCtlListContacts.EndUpdate()

        FocusNewRow(False)
    End Sub

    ''' <summary>
    ''' Focuses on new row in grid and shows editor control for first cell
    ''' </summary>
    ''' <param name="OnlyIfSelected"></param>
    ''' <remarks></remarks>
    Public Sub FocusNewRow(ByVal OnlyIfSelected As Boolean)
        If OnlyIfSelected Then
            If GridViewListContacts.FocusedRowHandle = GridControl.NewItemRowHandle Then
                GridViewListContacts.ShowEditor()
            End If
        Else
            ' This makes sure the view exists before the focused row is set, even if the control
            ' has not been shown yet.
            GridCtlListContacts.ForceInitialize()
            ' When the find panel is visible, focus is left where it is instead of moving to the
            ' new row.
            If GridViewListContacts.IsFindPanelVisible Then
                Exit Sub
            End If
            GridViewListContacts.FocusedRowHandle = GridControl.NewItemRowHandle
            GridViewListContacts.FocusedColumn = colLASTNAME
            GridViewListContacts.ShowEditor()
        End If
    End Sub

    ''' <summary>
    ''' Loads data into datatable CONTACTS
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadGridData(ByVal BeepIfStillLoading As Boolean)
        Try

            '*** If already loading do not load again. Beep to try to inform.
            If LoadingData Then
                If BeepIfStillLoading Then
                    Beep()
                End If
                Exit Sub
            End If
            LoadingData = True


            '*** Change sql to be used depending on your needs and speed (Normally speed depends on your indexes)
            Dim SQL As String = "SELECT " _
                                & " ID, FIRSTNAME, LASTNAME, MIDDLENAME, COMPANY," _
                                & " ADDRESS, STATEREGION, CITY, POSTALCODE, COUNTRY," _
                                & " MOBILEPHONE, HOMEPHONE, WORKPHONE, OTHERPHONE, FAX," _
                                & " EMAIL, WEBPAGE, BIRTHDATE, PROFESSION, DATECREATED," _
                                & " NOTES" _
                                & " FROM CONTACTS"

            AsyncDataReciever.objDB = PubObjDB
            AsyncDataReciever.Ctl = Me
            Dim ds As New dsContacts
            ' The rows are filled into a new dataset away from the grid. The bound DsContacts is
            ' only touched in the return handler.
            AsyncDataReciever.GetDatasetInNewThread(SQL, ds, ds.CONTACTS.TableName, True, 0, False)

            '*** LoadingData = False will be executed at completed event from the reciever

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the new datatable and the old is cleared
    ''' </summary>
    ''' <param name="oDataset"></param>
    ''' <remarks></remarks>
    Private Sub AsyncDataReciever_onDatasetReturn(ByVal oDataset As System.Data.DataSet) Handles AsyncDataReciever.onDatasetReturn
        Try
            GridCtlListContacts.BeginUpdate()
            ' The fresh rows are merged into the designer dataset so the binding source keeps the
            ' same table. Clearing first drops rows that no longer come back from the database.
            DsContacts.CONTACTS.Clear()
            ' The handler expects a dsContacts. Any other dataset gives Nothing here, and the
            ' error is shown through the catch below.
            DsContacts.CONTACTS.Merge(TryCast(oDataset, dsContacts).CONTACTS)

            If GridViewListContacts.FocusedRowHandle <> GridControl.AutoFilterRowHandle Then
                GridViewListContacts.FocusedRowHandle = GridControl.AutoFilterRowHandle
                GridViewListContacts.FocusedColumn = colLASTNAME
                ' The editor is opened only when focus lies within the parent form, so a background load
                ' does not open a cell for editing while the user is elsewhere.
                If Me.ParentForm.ContainsFocus Then
                    GridViewListContacts.ShowEditor()
                End If
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            GridCtlListContacts.EndUpdate()
            ' This is reset in Finally because LoadGridData refuses to start while the flag is
            ' set. A failed merge would otherwise block every later refresh.
            LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' Async connection retry response
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <param name="sSQL"></param>
    ''' <param name="Retry"></param>
    ''' <remarks></remarks>
    Private Sub AsyncDataReciever_onConnectionRetry(ByVal ex As System.Exception, ByVal sSQL As String, ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry
        PubObjDB_onConnectionError(ex, sSQL, Retry)
    End Sub

    ''' <summary>
    ''' Async exception occured
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <remarks></remarks>
    Private Sub AsyncDataReciever_onDatabaseException(ByVal ex As Exception) Handles AsyncDataReciever.onDatabaseException
        ' The flag is also cleared on a database error, or refresh would stay blocked.
        LoadingData = False
        PubObjErr.ShowBadError(ex, "")
    End Sub


    ''' <summary>
    ''' Loads control view settings
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadControlLayout()
        LoadGridLayout(GridViewListContacts)
    End Sub

    ''' <summary>
    ''' Saves control layout settings
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveControlLayout()
        SaveGridLayout(GridViewListContacts)
    End Sub

    ''' <summary>
    ''' Prevents unwanted invalid row exceptions
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewListContacts_InvalidRowException(sender As Object, e As InvalidRowExceptionEventArgs) Handles GridViewListContacts.InvalidRowException, GridViewListContacts.InvalidRowException
        ' NoAction stops the grid's own message box. The user sees the column error set in
        ' ValidateRow instead, and the row stays open until it is fixed or ESC is pressed.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' Undo changes on current row if ESC is pressed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewListContacts_KeyDown(sender As Object, e As KeyEventArgs) Handles GridViewListContacts.KeyDown
        ClickCount = -1
        If e.KeyCode = Keys.Escape Then
            ' This discards the edits on the current row, which the validation message tells the
            ' user to do with ESC.
            GridViewListContacts.CancelUpdateCurrentRow()
        End If
    End Sub

    ''' <summary>
    ''' Triggers data update action if a changed row is left and valid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewListContacts_RowUpdated(sender As Object, e As RowObjectEventArgs) Handles GridViewListContacts.RowUpdated
        Try

            Cursor.Current = Cursors.WaitCursor
            ContactS_Firebird_TableAdapter.Connection = PubObjDB.Connection
            ' Update writes every pending change in CONTACTS, not only the row just left. The
            ' connection is set again before each call so the shared connection is always used.
            ContactS_Firebird_TableAdapter.Update(DsContacts.CONTACTS)
            ShowSaved()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows indicator for update
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowSaved()
        lblSaved.Visible = True
        ' Both indicators share one timer. The tick hides them and stops it after the 3000 ms
        ' interval.
        tmrSaved.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows indicator for deletion
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowDeleted()
        lblDeleteted.Visible = True
        tmrSaved.Enabled = True
    End Sub

    ''' <summary>
    ''' Hides indicator
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tmrSaved_Tick(sender As Object, e As EventArgs) Handles tmrSaved.Tick
        lblSaved.Visible = False
        lblDeleteted.Visible = False
        tmrSaved.Enabled = False
    End Sub


    ''' <summary>
    ''' Counts if mouse button is clicked once (not double click)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewListContacts_MouseDown(sender As Object, e As MouseEventArgs) Handles GridViewListContacts.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ClickCount = e.Clicks
        End If
    End Sub

    ''' <summary>
    ''' Prevents opening of cell editor control if single click on non edit view
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewListContacts_ShowingEditor(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles GridViewListContacts.ShowingEditor
        ' The new item row is left out of the click check, so typing a new contact starts at once.
        If Not (GridViewListContacts.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle) Then
            ' A single left click leaves ClickCount at 1 and cancels the editor, so one click only
            ' selects the row. A double click sets it to 2 and lets the editor open, and the count
            ' is then reset to -1.
            e.Cancel = ClickCount = 1
            If Not e.Cancel Then
                ClickCount = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' This event checks validation of current row values and updates data
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewListContacts_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewListContacts.ValidateRow

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim message As String = vbNewLine + rm.GetString("PRESS_ESC_TO_CANCEL_ENTRY")
        Try

            ' A row is valid when at least one of last name, first name or company has a value.
            ' The error is shown on the last name column.
            If IsGridColumnNullOrEmpty(GridViewListContacts, e.RowHandle, colLASTNAME) AndAlso _
                IsGridColumnNullOrEmpty(GridViewListContacts, e.RowHandle, colFIRSTNAME) AndAlso _
                IsGridColumnNullOrEmpty(GridViewListContacts, e.RowHandle, colCOMPANY) Then
                View.SetColumnError(colLASTNAME, rm.GetString("UPDATE_CONTACT_VALIDATION_ERROR") + message)
                e.Valid = False
            Else
                ' Clearing the error with an empty string removes an error left over from an
                ' earlier failed check.
                View.SetColumnError(colLASTNAME, "")
            End If

            If e.Valid Then
            Else
                Beep()
                SetFocusOnColumnError(GridViewListContacts, Nothing)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Overrides buttonclick event of gridcontrol datanavigator
    ''' We do this becouse in client server mode datanavigator deletes
    ''' control and does not update DB
    ''' We add new row by our self
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridControl_Datanavigator_ButtonClick(sender As Object, e As NavigatorButtonClickEventArgs)
        Dim dr As DataRow = Nothing
        Try
            If e.Button.ButtonType = NavigatorButtonType.Remove Then
                If e.Button.ButtonType = NavigatorButtonType.Remove Then
                    If XtraMessageBox.Show(rm.GetString("Q_DELETE_CONTACT"), rm.GetString("DELETE"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        dr = GridViewListContacts.GetDataRow(GridViewListContacts.FocusedRowHandle)
                        ' The row is deleted and saved at once. If the save fails, the catch
                        ' restores the row with RejectChanges.
                        dr.Delete()
                        ContactS_Firebird_TableAdapter.Connection = PubObjDB.Connection
                        ContactS_Firebird_TableAdapter.Update(DsContacts.CONTACTS)
                        ShowDeleted()
                    End If
                    ' The navigator's own delete is always suppressed, whether or not the user
                    ' confirms.
                    e.Handled = True
                End If
            ElseIf e.Button.ButtonType = NavigatorButtonType.Append Then
                ' The column is focused before the row is added so the editor opens in the last
                ' name cell.
                GridViewListContacts.FocusedColumn = colLASTNAME
                GridViewListContacts.AddNewRow()
                GridViewListContacts.ShowEditor()
                e.Handled = True
            End If
        Catch ex As Exception
            e.Handled = True
            If Not dr Is Nothing Then
                dr.RejectChanges()
                dr.ClearErrors()
            End If

            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler GridCtlListContacts.EmbeddedNavigator.ButtonClick, AddressOf GridControl_Datanavigator_ButtonClick
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            LoadGridData(True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim opts As New DevExpress.XtraPrinting.XlsExportOptions()
            opts.ShowGridLines = True
            ' Text mode exports the displayed cell text rather than the raw values.
            opts.TextExportMode = DevExpress.XtraPrinting.TextExportMode.Text
            Dim sfdXls As New SaveFileDialog
            sfdXls.FileName = "Contacts.xls"
            If sfdXls.ShowDialog() = DialogResult.OK Then
                ' A blank file name is skipped so no export is attempted.
                If sfdXls.FileName.Trim <> "" Then
                    GridViewListContacts.ExportToXls(sfdXls.FileName, opts)
                End If
            End If
            sfdXls.Dispose()
            opts = Nothing

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        PrintableComponentLink1.Landscape = True
        PrintableComponentLink1.Margins.Left = 39
        PrintableComponentLink1.Margins.Right = 39
        PrintableComponentLink1.Margins.Top = 59
        PrintableComponentLink1.Margins.Bottom = 59
        PrintableComponentLink1.PaperKind = System.Drawing.Printing.PaperKind.A4
        PrintableComponentLink1.PrintingSystem.ShowMarginsWarning = False
        ' Page settings are applied before the document is built so the preview uses them.
        PrintableComponentLink1.CreateDocument(PrintingSystem1)
        PrintableComponentLink1.ShowRibbonPreview(Me.LookAndFeel)
    End Sub

    Private Sub VScrollBar_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim VScrollBar As DevExpress.XtraEditors.VScrollBar = CType(sender, DevExpress.XtraEditors.VScrollBar)
        ' For example, with the grid's right edge at 800 and a 200-wide panel, a visible 17-wide
        ' scroll bar gives 800 - 200 - 22 = 578, and a hidden one gives 595.
        PanelTop.Left = GridCtlListContacts.Right - PanelTop.Width - IIf(VScrollBar.Visible, (VScrollBar.Width + 5), 5)
    End Sub

    ''' <summary>
    ''' Show items count on parent form text
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewListContacts_RowCountChanged(sender As Object, e As EventArgs) Handles GridViewListContacts.RowCountChanged
        If Not Me.ParentForm Is Nothing Then
            Me.ParentForm.Text = String.Format("{0} [{1}]{2}", _
                                               rm.GetString("CONTACTS"), _
                                                String.Format("{0:n0}", GridViewListContacts.RowCount), _
                                               IIf(GridViewListContacts.RowCount = DsContacts.CONTACTS.Rows.Count, "", "*"))
        End If
    End Sub
End Class
