''' <summary>
''' Runs a query on a pool thread and marshals the DataSet, or the exception, back to the thread
''' that owns Ctl through Control.Invoke. Ctl must be set before any load starts.
''' </summary>
Public Class cAsyncDataReceiver
    'Runs a query in a new thread, and Invoke'ses the result back
    'to callers UI (the control received by the Ctl property).
    Public Ctl As Windows.Forms.Control 'Consumer sets this control

    Private _objDB As DataWrk.cData
    Public Event onDatabaseException(ByVal ex As Exception)
    Delegate Sub Err(ByVal ex As Exception)
    Public Event onConnectionRetry(ByVal ex As Exception, ByVal sSQL As String, ByRef Retry As Boolean)
    Public Event onDatasetReturn(ByVal oDataset As DataSet)
    Public Property objDB() As DataWrk.cData
        Get
            'given how thread safety is achieved in cData
            'between the tow operations : GetDatasetInNewThread and FillDataset
            'it is not necessary to synchronize this property. So we just
            'pass through 
            Return Me._objDB
        End Get
        Set(ByVal NewValue As DataWrk.cData)
            Me._objDB = NewValue
        End Set
    End Property

    Delegate Sub dlgFillDataset(ByVal sSQL As String, ByVal oDataset As DataSet, ByVal TableName As String, ByVal clearTable As Boolean, ByVal Delay As Integer)
    Delegate Sub dlgDatasetReturned(ByVal oDataset As DataSet)
    Delegate Function dlgUI_onConnectionError(ByVal ex As Exception, ByVal sSQL As String, ByRef Retry As Boolean) As Boolean
    '**************************************************************************************************
    '*     Method called by the UI thread start a new thread for querying the database.
    '*
    '*
    Public Sub GetDatasetInNewThread(ByVal sSQL As String, ByVal oDataset As DataSet, ByVal TableName As String, ByVal ClearTable As Boolean, Optional ByVal ForceDelay As Integer = 0, Optional ByVal LoadInSameThread As Boolean = False)
        Dim FillDS As New dlgFillDataset(AddressOf FillDataset)
        '
        'By calling the asynchronous delegate begininvoke, the macro is started in a new thread.
        '
        If Not LoadInSameThread Then
            ' Returns at once. The result then arrives only through onDatasetReturn, and a failure
            ' only through onDatabaseException.
            FillDS.BeginInvoke(sSQL, oDataset, TableName, ClearTable, ForceDelay, Nothing, Nothing)
        Else
            ' Runs on the caller's thread. If that is Ctl's own thread, Control.Invoke calls the
            ' handlers directly.
            FillDS.Invoke(sSQL, oDataset, TableName, ClearTable, ForceDelay)
        End If
    End Sub
    '**************************************************************************************************
    '*     The macro that is executed in a new thread.
    '*
    '*
    Private Sub FillDataset(ByVal sSQL As String, ByVal oDataset As DataSet, ByVal TableName As String, ByVal clearTable As Boolean, ByVal ForceDelay As Integer)
        'To prevent thread-thunder, allow a forced delay
        Dim AsyncDB As DataWrk.cData = Nothing
        ' Staggers several loads started together, so they do not all query at the same instant.
        If ForceDelay > 0 Then System.Threading.Thread.Sleep(ForceDelay)
        Try
            Dim strConnection As String
            Dim oInvoker As dlgDatasetReturned
            ' The lock covers only reading the connection string and cloning DBFace. The query
            ' then runs on the clone's own connection, never on the shared objDB connection.
            SyncLock objDB
                strConnection = objDB.Connection.ConnectionString
                AsyncDB = objDB.DBFace.Clone()
            End SyncLock
            ' Attached before connecting and querying, so any onConnectionError that AsyncDB
            ' raises during those calls is forwarded to the UI.
            AddHandler AsyncDB.onConnectionError, AddressOf Me.PubObjDB_onConnectionError
            AsyncDB.CreateConnection(strConnection, False)
            AsyncDB.FillDataset(sSQL, oDataset, TableName, clearTable)
            RemoveHandler AsyncDB.onConnectionError, AddressOf Me.PubObjDB_onConnectionError
            AsyncDB.Connection.Close()
            AsyncDB.Connection.Dispose()
            AsyncDB = Nothing

            'update the UI laying on the UI thread, accessing the UI members
            If Me.Ctl.IsHandleCreated Then
                ' With no window handle (not yet created or already destroyed), the result is
                ' dropped and no event is raised.
                oInvoker = New dlgDatasetReturned(AddressOf DatasetReturned)
                Me.Ctl.Invoke(oInvoker, New Object() {oDataset})
            End If
        Catch ex As Exception
            If AsyncDB IsNot Nothing Then
                RemoveHandler AsyncDB.onConnectionError, AddressOf Me.PubObjDB_onConnectionError
                If AsyncDB.Connection IsNot Nothing Then
                    AsyncDB.Connection.Close()
                    AsyncDB.Connection.Dispose()
                End If
                AsyncDB = Nothing
            End If
            ' This also catches exceptions thrown inside onDatasetReturn handlers, because
            ' Control.Invoke rethrows them on this thread.
            If Me.Ctl.IsHandleCreated Then
                Me.Ctl.Invoke(New Err(AddressOf dErr), New Object() {ex})
            End If
        End Try
    End Sub
    '**************************************************************************************************
    '*      The handler of the completed event from the background thread. This macro runs in UI thread.
    '*
    '*
    Private Sub DatasetReturned(ByVal oDataset As DataSet)
        RaiseEvent onDatasetReturn(oDataset)
    End Sub
    Private Sub dErr(ByVal ex As Exception)
        RaiseEvent onDatabaseException(ex)
    End Sub

    ''' <summary>
    ''' Runs on the background thread and blocks it until the UI handlers decide. The decision is
    ''' taken from the return value, not from Args. With no handle, Retry keeps its incoming value.
    ''' </summary>
    Private Sub PubObjDB_onConnectionError(ByVal ex As Exception, ByVal sSQL As String, ByRef Retry As Boolean)
        Dim oInvoker As New dlgUI_onConnectionError(AddressOf UI_onConnectionError)
        Dim Args(2) As Object
        Args(0) = ex
        Args(1) = sSQL
        Args(2) = Retry
        If Me.Ctl.IsHandleCreated Then
            Dim obj As Object = Me.Ctl.Invoke(oInvoker, Args)
            Retry = CBool(obj)
        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. Whatever the onConnectionRetry handlers leave in Retry is returned to
    ''' the waiting thread.
    ''' </summary>
    Private Function UI_onConnectionError(ByVal ex As Exception, ByVal sSQL As String, ByRef Retry As Boolean) As Boolean
        RaiseEvent onConnectionRetry(ex, sSQL, Retry)
        UI_onConnectionError = Retry
    End Function
End Class
