' A user control that lists appointment labels (ID, name, color) in a grid, loads them on a
' background query and writes edits and deletions back through a table adapter. InitControl
' restores the grid layout, starts the load and focuses the new-item row. The LoadingData flag
' stops loads from overlapping: LoadGridData sets it, and the dataset-return and
' database-exception handlers clear it. After a save or delete, the scheduler on the appointments
' form reloads whenever that form exists. Mouse-click tracking and ShowingEditor work together so
' a single left click on an existing label's name does not start editing.
Imports MainWrk
Imports FirebirdSql.Data
Imports FirebirdSql.Data.FirebirdClient
Imports System.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

Public Class ctlListAppointmentLabels

    ''' <summary>
    ''' Raises onDatasetReturn, onConnectionRetry and onDatabaseException, which the handlers below
    ''' process.
    ''' </summary>
    Private WithEvents AsyncDataReciever As New MainWrk.cAsyncDataReceiver

    Public Property CtlReady As Boolean = False

    Private _LoadingData As Boolean = False
    ''' <summary>
    ''' The setter also shows or hides lblLoadingData, so the indicator always follows the flag.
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

    Public Sub InitControl()
        ' Only the layout restore and the query start sit inside this update block; the rows are
        ' filled later in onDatasetReturn, so CtlReady becomes True before data arrives.
        GridCtlListAptLabels.BeginUpdate()
        LoadControlLayout()
        LoadGridData(False)
        CtlReady = True
        GridCtlListAptLabels.EndUpdate()
        FocusNewRow(OnlyIfSelected:=False)

    End Sub
    ''' <summary>
    ''' With OnlyIfSelected True it opens the editor only if the new-item row already has focus.
    ''' Otherwise it forces the grid to initialize, then focuses the name cell of the new-item row.
    ''' </summary>
    Public Sub FocusNewRow(OnlyIfSelected As Boolean)

        If OnlyIfSelected Then
            If GridViewListAptLabels.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                GridViewListAptLabels.ShowEditor()
            End If
            Return
        End If
        GridCtlListAptLabels.ForceInitialize()
        GridViewListAptLabels.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
        GridViewListAptLabels.FocusedColumn = Me.colNAME
        GridViewListAptLabels.ShowEditor()
    End Sub
    ''' <summary>
    ''' InitControl passes False so the first load never beeps. If a load is still running, the call
    ''' just returns without starting another.
    ''' </summary>
    Public Sub LoadGridData(Optional ByVal BeepIfStillLoading As Boolean = True)

        Try

            If LoadingData Then
                If BeepIfStillLoading Then
                    Beep()
                End If


                Return
            End If
            LoadingData = True
            Dim sSQL As String = "SELECT ID, NAME, COLOR FROM APPOINTMENT_LABELS"

            AsyncDataReciever.objDB = PubObjDB
            AsyncDataReciever.Ctl = Me
            ' A fresh typed dataset receives the results each time; the displayed data is only
            ' replaced when the query returns.
            Dim oDs As New dsAppointmentLabels
            AsyncDataReciever.GetDatasetInNewThread(sSQL, oDs, oDs.APPOINTMENT_LABELS.TableName, True, 0, False)


        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' Clear before Merge replaces the rows instead of appending to them. If the returned dataset
    ''' is not a dsAppointmentLabels, TryCast gives Nothing and the resulting exception goes to
    ''' Catch. Finally always ends the grid update and clears LoadingData.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatasetReturn(ByVal oDataset As System.Data.DataSet) Handles AsyncDataReciever.onDatasetReturn
        Try
            GridCtlListAptLabels.BeginUpdate()

            DsAppointmentLabels.APPOINTMENT_LABELS.Clear()

            DsAppointmentLabels.APPOINTMENT_LABELS.Merge(TryCast(oDataset, MainWrk.dsAppointmentLabels).APPOINTMENT_LABELS)



            ' Moves focus to the name cell of the auto-filter row. The editor opens only when the
            ' parent form holds focus, so a background load does not take input from another
            ' window.
            If GridViewListAptLabels.FocusedRowHandle <> GridControl.AutoFilterRowHandle Then
                GridViewListAptLabels.FocusedRowHandle = GridControl.AutoFilterRowHandle
                GridViewListAptLabels.FocusedColumn = colNAME
                If Me.ParentForm.ContainsFocus Then GridViewListAptLabels.ShowEditor()
            End If


        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Me.GridCtlListAptLabels.EndUpdate()
            LoadingData = False

        End Try
    End Sub
    Private Sub AsyncDataReciever_onConnectionRetry(ByVal ex As System.Exception, ByVal sSQL As String, ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry

        ' Retry is ByRef, so the shared handler decides whether the receiver tries the query
        ' again.
        PubObjDB_onConnectionError(ex, sSQL, Retry)


    End Sub
    Private Sub AsyncDataReciever_onDatabaseException(ByVal ex As System.Exception) Handles AsyncDataReciever.onDatabaseException
        ' Clearing the flag here lets a later LoadGridData start after a failed query.
        LoadingData = False
        PubObjErr.ShowBadError(ex, "")
    End Sub

    Public Sub LoadControlLayout()
        LoadGridLayout(GridViewListAptLabels)
    End Sub
    Public Sub SaveControlLayout()
        SaveGridLayout(GridViewListAptLabels)
    End Sub

    Private Sub GridViewListAptLabels_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewListAptLabels.InvalidRowException
        ' Suppresses the grid's own invalid-row message; ValidateRow already sets column errors
        ' and beeps.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub GridViewListAptLabels_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewListAptLabels.KeyDown
        ' Any key resets the click record, so editing started from the keyboard is never cancelled
        ' by ShowingEditor.
        ClickCount = -1
        If e.KeyCode = Keys.Escape Then
            ' Escape discards the pending edits of the current row.
            GridViewListAptLabels.CancelUpdateCurrentRow()

        End If

    End Sub

    ''' <summary>
    ''' Once a row is committed, the whole label table is sent through the adapter on the shared
    ''' connection. The scheduler then reloads both appointments and labels.
    ''' </summary>
    Private Sub GridViewListAptLabels_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridViewListAptLabels.RowUpdated

        Try
            Cursor.Current = Cursors.WaitCursor
            Me.AppointmenT_LABELS_FIREBIRD_TableAdapter1.Connection = PubObjDB.Connection
            Me.AppointmenT_LABELS_FIREBIRD_TableAdapter1.Update(DsAppointmentLabels.APPOINTMENT_LABELS)
            ShowSaved()
            If PubFrmAsthenisRandevou IsNot Nothing Then PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.AppointmentsAndLabels, True, False)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' tmrSaved hides the label again; ShowDeleted uses the same timer.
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
    ''' Hides both labels and stops the timer, so each message shows for one interval.
    ''' </summary>
    Private Sub tmrSaved_Tick(sender As Object, e As System.EventArgs) Handles tmrSaved.Tick

        lblSaved.Visible = False
        lblDeleteted.Visible = False
        tmrSaved.Enabled = False
    End Sub

    ''' <summary>
    ''' -1 means no left click has been recorded. Left-button MouseDown sets ClickCount and a key press clears it.
    ''' </summary>
    Private ClickCount As Integer = -1
    Private Sub GridViewListAptLabels_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridViewListAptLabels.MouseDown
        ' e.Clicks is 1 for a single click and 2 for a double click.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then ClickCount = e.Clicks
    End Sub

    Private Sub GridViewListAptLabels_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewListAptLabels.ShowingEditor
        ' Cancel editing while the row is "focused but not selected". 
        ' When clicking on a row that is neither selected nor focused, the click will move focus to it and make it selected. 
        ' In this case, the EditorShowMode.MouseDownFocused doesn't provide what is needed, as it acts on a cell, not a row.
        ' In this context, any mouse click initiates editing, not just a single left mouse click. This should prevent editng after an initial click.
        If GridViewListAptLabels.FocusedRowHandle <> GridControl.NewItemRowHandle Then
            ' Example: a single left click on an existing row's name gives ClickCount 1, so
            ' editing is cancelled and ClickCount stays 1 until the next mouse-down or key press.
            ' A double click gives 2, so the editor opens and ClickCount resets to -1. The
            ' new-item row is never cancelled.
            e.Cancel = ClickCount = 1 And GridViewListAptLabels.FocusedColumn Is colNAME
            If (Not e.Cancel) Then
                ClickCount = -1
            End If
        End If
    End Sub

    Private Sub GridViewListAptLabels_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewListAptLabels.ValidateRow
        ' e.Valid starts True; each failed check below sets it to False. Every error message ends
        ' with a line break and the press-Esc hint.
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim sString As String = vbCrLf & rm.GetString("PRESS_ESC_TO_CANCEL_ENTRY")
        Try

            ' A name is missing when it is DBNull or its display text is blank after trimming.
            If View.GetRowCellValue(e.RowHandle, Me.colNAME) Is DBNull.Value OrElse View.GetRowCellDisplayText(e.RowHandle, Me.colNAME).Trim = "" Then
                View.SetColumnError(Me.colNAME, rm.GetString("LABEL_REQUIRED_TO_SAVE") & sString)
                e.Valid = False
            Else
                ' Setting an empty error removes one left from an earlier failed attempt.
                View.SetColumnError(Me.colNAME, "")

            End If

            If View.GetRowCellValue(e.RowHandle, Me.colCOLOR) Is DBNull.Value Then
                View.SetColumnError(Me.colCOLOR, rm.GetString("COLOR_REQUIRED_TO_SAVE") & sString)
                e.Valid = False
            Else
                View.SetColumnError(Me.colCOLOR, "")
            End If

            If e.Valid Then
                Return
            Else
                ' On failure it beeps and moves focus to a column that has an error.
                Beep()
                SetFocusOnColumnError(GridViewListAptLabels, Nothing)
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Attached in New. For Remove, it asks for confirmation, deletes the focused row and sends the
    ''' table to the database. e.Handled is set whatever the answer, so the navigator does not
    ''' remove the row on its own. For Append, it adds a row with the name column focused and opens
    ''' the editor.
    ''' </summary>
    Private Sub GridControl_Datanavigator_ButtonClick(sender As Object, e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs)

        Dim DRow As DataRow = Nothing

        Try

            If e.Button.ButtonType = NavigatorButtonType.Remove Then
                If e.Button.ButtonType = NavigatorButtonType.Remove Then
                    If XtraMessageBox.Show(rm.GetString("Q_DELETE_LABEL"), rm.GetString("DELETE"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                        DRow = Me.GridViewListAptLabels.GetDataRow(Me.GridViewListAptLabels.FocusedRowHandle)
                        DRow.Delete()

                        Me.AppointmenT_LABELS_FIREBIRD_TableAdapter1.Connection = PubObjDB.Connection
                        Me.AppointmenT_LABELS_FIREBIRD_TableAdapter1.Update(DsAppointmentLabels.APPOINTMENT_LABELS)
                        ShowDeleted()
                        ' After a delete, only the labels are reloaded in the scheduler, not the
                        ' appointments.
                        If PubFrmAsthenisRandevou IsNot Nothing Then PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.Labels, True, False)
                    End If

                    e.Handled = True
                End If
            ElseIf e.Button.ButtonType = NavigatorButtonType.Append Then

                'ADD
                GridViewListAptLabels.FocusedColumn = colNAME
                GridViewListAptLabels.AddNewRow()
                GridViewListAptLabels.ShowEditor()
                e.Handled = True
            End If


        Catch ex As Exception
            e.Handled = True
            ' If the delete fails, RejectChanges restores the row to the grid and its errors are
            ' cleared before the message is shown.
            If DRow IsNot Nothing Then
                DRow.RejectChanges()
                DRow.ClearErrors()
            End If
            ShowError(rm.GetString("CANNOT_DELETE"), rm.GetString("CANNOT_DELETE_LABEL"), ex.ToString)
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' The handler is attached after InitializeComponent, which creates the grid.
        AddHandler GridCtlListAptLabels.EmbeddedNavigator.ButtonClick, AddressOf Me.GridControl_Datanavigator_ButtonClick
        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
