''' <summary>
''' Wraps one database connection and runs SQL through it, handing provider-specific work
''' (connections, commands, adapters, identities) to the IDBFace object in DBFace. DBFace must be
''' assigned before CreateConnection or any query runs. CreateConnection opens the shared Conn that
''' every later call uses. Most operations follow one pattern: on success they reset the attempt
''' counter, and on failure they call RetryAndRepairConnection, which either throws or replaces the
''' connection, after which the operation calls itself again. Calls given an outer transaction, the
''' batch without a transaction, GetDataAdapter and GetNewIdentity rethrow instead of retrying.
''' </summary>
<Serializable()> Public Class cData
#Region " Properties "
    Public DBFace As IDBFace
#End Region

#Region " Variables - Private "
    ''' <summary>
    ''' The single connection shared by every command, adapter and reader this instance creates;
    ''' RetryAndRepairConnection disposes and replaces it.
    ''' </summary>
    Private Conn As IDbConnection
#End Region

#Region " Events / Delegates "
    ''' <summary>
    ''' Raised only after the consecutive failure count passes CONNECTION_ATTEMPTS; a handler sets
    ''' Retry to True to keep retrying, otherwise the original exception is thrown.
    ''' </summary>
    Public Event onConnectionError(ByVal ex As System.Exception, ByVal sSQL As String, ByRef Retry As Boolean)
#End Region

#Region " Variables - Private "
    Private mObjectCreationTime As Date
#End Region

#Region " Variables "
    Private _TryToReconnect As Boolean = True
    ''' <summary>
    ''' Counts consecutive failed attempts; every successful operation sets it back to 0, so only an
    ''' unbroken run of failures can reach the limit.
    ''' </summary>
    Private _ConnectionAttemptsCounter As Integer = 0
    ''' <summary>
    ''' With 4, failures one to four each retry silently; the fifth pushes the counter to 5, which
    ''' is above 4 and triggers onConnectionError.
    ''' </summary>
    Private CONNECTION_ATTEMPTS As Integer = 4
#End Region

#Region " Properties "
    ''' <summary>
    ''' Time that object was created
    ''' </summary>
    ''' <value>Date and Time</value>
    ''' <returns>Date and Time</returns>
    ''' <remarks></remarks>
    Public Property ObjectCreationTime() As Date
        Get
            ObjectCreationTime = mObjectCreationTime
        End Get
        Set(ByVal Value As Date)
            mObjectCreationTime = Value
        End Set
    End Property
    ''' <summary>
    ''' Try to reconnect on communication errors
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>Boolean</returns>
    ''' <remarks>Basically used to protect connection heartbeat exhaustion on client - server applications.</remarks>
    Public Property TryToReconnect() As Boolean
        Get
            TryToReconnect = _TryToReconnect
        End Get
        Set(ByVal Value As Boolean)
            _TryToReconnect = Value
        End Set
    End Property

#End Region


#Region " Functions & Subs "
    ''' <summary>
    ''' Creates connection to DB
    ''' </summary>
    ''' <param name="strConnectionString">Connection String</param>
    ''' <param name="ForceNoRetry">Optional parameter to force retry mechanism bypass - used when a connection component instructs to try to resolve errors/self-heal the application</param>
    ''' <remarks></remarks>
    Public Sub CreateConnection(ByVal strConnectionString As String, Optional ByVal ForceNoRetry As Boolean = False)
        ' ForceNoRetry is True only when called from RetryAndRepairConnection, which keeps the
        ' repair step from starting a nested retry chain.
        Try
            Me.Connection = Me.DBFace.GetConnection(strConnectionString)
            Me.Connection.Open()
            If Not ForceNoRetry Then
                Me.ConnectionAttemptsCounter = 0
            End If

        Catch ex As System.Exception
            ' On a normal open failure the repair routine may throw; if it returns and the new
            ' connection is still closed, the open is attempted again, which counts toward the
            ' same attempt limit.
            If Not ForceNoRetry Then
                Me.RetryAndRepairConnection(ex, strConnectionString)
                If Me.Connection.State <> ConnectionState.Open Then
                    CreateConnection(strConnectionString)
                Else
                    Me.ConnectionAttemptsCounter = 0
                End If
            Else
                Throw ex
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Close connection to DB
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CloseConnection()
        ' Closes but keeps the connection object, so its connection string stays available for
        ' reuse.
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Connection to DB
    ''' </summary>
    ''' <value>Connection</value>
    ''' <returns>DB Connection</returns>
    ''' <remarks></remarks>
    Public Property Connection() As IDbConnection
        Get
            Connection = Conn
        End Get
        Set(ByVal Value As IDbConnection)
            Conn = Value
        End Set
    End Property
    ''' <summary>
    ''' Execute a single SQL Command
    ''' </summary>
    ''' <param name="strSQL">SQL Command</param>
    ''' <param name="transaction">Optional transaction</param>
    ''' <remarks></remarks>
    Public Sub ExecuteSQL(ByVal strSQL As String, Optional ByVal transaction As IDbTransaction = Nothing)
        Try
            Using sqlCommand As IDbCommand = Me.DBFace.GetCommand
                sqlCommand.Connection = Me.Conn
                sqlCommand.CommandText = strSQL
                sqlCommand.Transaction = transaction
                sqlCommand.ExecuteNonQuery()
                Me.ConnectionAttemptsCounter = 0
            End Using
        Catch ex As System.Exception
            ' A connection replaced mid-transaction would not carry the caller's transaction, so
            ' failures inside one are rethrown for the caller to roll back.
            If transaction IsNot Nothing Then Throw
            Me.RetryAndRepairConnection(ex, strSQL)
            ' The retry runs without the transaction argument, which is safe because this line is
            ' reached only when none was given.
            ExecuteSQL(strSQL)
        End Try
    End Sub
    ''' <summary>
    ''' Execute multiple sql commands using transaction
    ''' </summary>
    ''' <param name="strSQLArray">array of commands</param>
    ''' <remarks></remarks>
    Public Sub ExecuteSQLArray(ByVal strSQLArray() As String)
        Dim i As Integer
        Dim iUbound As Integer
        Dim sqlCommand As IDbCommand
        Dim ex As System.Exception
        Try
            ' All statements share one transaction and one command object; Commit runs only after
            ' every statement succeeds, so a failure leaves the transaction uncommitted when the
            ' Using block disposes it.
            Using IdbTrans As IDbTransaction = Conn.BeginTransaction
                ' For an empty array the upper bound is -1, the loop body never runs, and an empty
                ' transaction is committed.
                iUbound = strSQLArray.GetUpperBound(0)
                sqlCommand = Me.DBFace.GetCommand
                Try
                    For i = 0 To iUbound
                        sqlCommand.Connection = Me.Conn
                        sqlCommand.Transaction = IdbTrans
                        sqlCommand.CommandText = strSQLArray(i)
                        sqlCommand.ExecuteNonQuery()
                    Next
                Finally
                    If sqlCommand IsNot Nothing Then sqlCommand.Dispose()
                End Try
                IdbTrans.Commit()
                Me.ConnectionAttemptsCounter = 0
            End Using
        Catch ex
            Me.RetryAndRepairConnection(ex, String.Join(Environment.NewLine, strSQLArray))
            ' The whole batch is replayed from the first statement, since nothing from the failed
            ' attempt was committed.
            ExecuteSQLArray(strSQLArray)
        End Try
    End Sub
    ''' <summary>
    ''' Execute multiple sql commands without transaction
    ''' </summary>
    ''' <param name="strSQLArray">array of commands</param>
    ''' <remarks></remarks>
    Public Sub ExecuteSQLArrayWithoutTransaction(ByVal strSQLArray() As String)
        Dim i As Integer
        Dim iUbound As Integer
        Dim ex As System.Exception
        Try
            ' Each statement commits on its own, so if statement three fails, statements one and
            ' two stay applied; no retry is attempted here.
            Using DBcommand As IDbCommand = Me.DBFace.GetCommand
                iUbound = strSQLArray.GetUpperBound(0)
                For i = 0 To iUbound
                    DBcommand.Connection = Me.Conn
                    DBcommand.CommandText = strSQLArray(i)
                    DBcommand.ExecuteNonQuery()
                Next
            End Using
        Catch ex
            Throw ex
        End Try
    End Sub

    Public Function GetDataSet(ByVal strSQL As String) As DataSet
        Dim DBDataAdapter As IDbDataAdapter
        Dim myDataset As New DataSet
        Try
            DBDataAdapter = Me.DBFace.GetDataAdapter(strSQL, Conn)
            DBDataAdapter.Fill(myDataset)
            ' Fill has already copied all rows into the dataset, so the adapter's commands are no
            ' longer needed and are disposed here.
            If DBDataAdapter.DeleteCommand IsNot Nothing Then DBDataAdapter.DeleteCommand.Dispose()
            If DBDataAdapter.InsertCommand IsNot Nothing Then DBDataAdapter.InsertCommand.Dispose()
            If DBDataAdapter.SelectCommand IsNot Nothing Then DBDataAdapter.SelectCommand.Dispose()
            If DBDataAdapter.UpdateCommand IsNot Nothing Then DBDataAdapter.UpdateCommand.Dispose()
            Me.ConnectionAttemptsCounter = 0
            GetDataSet = myDataset
        Catch ex As System.Exception
            Me.RetryAndRepairConnection(ex, strSQL)
            GetDataSet = GetDataSet(strSQL)
        Finally
            myDataset.Dispose()
            DBDataAdapter = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the adapter unfilled and without retry; FillDataset relies on it and supplies its
    ''' own retry.
    ''' </summary>
    Public Function GetDataAdapter(ByVal strSQL As String) As IDbDataAdapter
        Dim DBDataAdapter As IDbDataAdapter
        Try
            DBDataAdapter = Me.DBFace.GetDataAdapter(strSQL, Conn)
            GetDataAdapter = DBDataAdapter
        Catch ex As System.Exception
            Throw ex
        End Try
    End Function
    Private Property ConnectionAttemptsCounter() As Integer
        Get
            ConnectionAttemptsCounter = _ConnectionAttemptsCounter
        End Get
        Set(ByVal Value As Integer)
            _ConnectionAttemptsCounter = Value
        End Set
    End Property

    Public Sub FillDataset(ByVal sSQL As String, ByRef oDataset As DataSet, ByVal TableName As String, ByVal ClearTable As Boolean)
        Dim DatasetAdapter As IDbDataAdapter

        Try
            DatasetAdapter = Me.GetDataAdapter(sSQL)
            If ClearTable Then
                ' When ClearTable is False, or the table does not exist yet, Fill adds the new
                ' rows to whatever the table already holds.
                If Not oDataset.Tables(TableName) Is Nothing Then
                    oDataset.Tables(TableName).Clear()
                End If
            End If
            ' Maps the adapter's default result name "Table" to TableName, so the first result set
            ' lands in the named table instead of a new one called "Table".
            DatasetAdapter.TableMappings.Add("Table", TableName)
            DatasetAdapter.Fill(oDataset)
            Me.ConnectionAttemptsCounter = 0
        Catch ex As System.Exception
            Me.RetryAndRepairConnection(ex, sSQL)
            FillDataset(sSQL, oDataset, TableName, ClearTable)
        Finally
            DatasetAdapter = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Fills a datatable using a datareader
    ''' </summary>
    ''' <param name="sSQL"></param>
    ''' <param name="dataTable"></param>
    ''' <param name="ClearTable"></param>
    ''' <remarks></remarks>
    Public Sub FillTableUsingDataReader(ByVal sSQL As String, ByRef dataTable As DataTable, ByVal ClearTable As Boolean)
        Dim dataReader As IDataReader
        Dim readerCmd As IDbCommand = Nothing

        Try
            If ClearTable Then
                dataTable.Clear()
            End If

            'Load the data into the table
            dataReader = Me.GetDataReader(sSQL, readerCmd)
            Using dataReader
                dataTable.Load(dataReader)
                dataReader.Close()
            End Using
            Me.ConnectionAttemptsCounter = 0

        Catch ex As System.Exception
            Me.RetryAndRepairConnection(ex, sSQL)
            FillTableUsingDataReader(sSQL, dataTable, ClearTable)
        Finally
            If readerCmd IsNot Nothing Then readerCmd.Dispose()
        End Try

    End Sub
    Private Sub RetryAndRepairConnection(ByVal ex As System.Exception, ByVal sSQL As String)
        Dim strConnStr As String
        Dim bThrowEx As Boolean = False

        ' When reconnection is turned off, every failure surfaces immediately to the caller.
        If Not Me.TryToReconnect Then
            Throw ex
        End If

        Me.ConnectionAttemptsCounter += 1
        If Me.ConnectionAttemptsCounter > CONNECTION_ATTEMPTS Then
            ' Reset before raising the event, so a handler that chooses to continue gets another
            ' full run of four silent retries.
            Me.ConnectionAttemptsCounter = 0
            Dim cancel As Boolean
            RaiseEvent onConnectionError(ex, sSQL, cancel)
            '-- Error Handling --
            If cancel = False Then
                bThrowEx = True
                Throw ex
            End If
        End If
        ' A short pause before reconnecting, so repeated failures do not retry in a tight loop.
        System.Threading.Thread.Sleep(300)
        If Conn Is Nothing Then Throw ex
        ' The connection string is read before Dispose, because the replacement connection is
        ' built from it.
        strConnStr = Conn.ConnectionString
        Conn.Dispose()
        Try
            ' ForceNoRetry makes CreateConnection throw instead of recursing; that failure is
            ' caught here and the calling operation's own retry decides what happens next.
            CreateConnection(strConnStr, True)
        Catch exc As System.Exception
            If bThrowEx Then
                Throw ex
            End If
        End Try
    End Sub
    Public Function GetNewIdentity(Optional ByVal Generator As String = "") As Integer
        Try
            ' Passes this instance so the IDBFace implementation can work through it; any failure
            ' is rethrown without retry.
            Return Me.DBFace.GetNewIdentity(Me, Generator)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns a data reader
    ''' </summary>
    ''' <param name="strSQL">SQL Command</param>
    ''' <param name="Cmd">Returns the command that was used to get this reader for proper disposal</param>
    ''' <returns>IDataReader</returns>
    ''' <remarks></remarks>
    Public Function GetDataReader(ByVal strSQL As String, Optional ByRef Cmd As IDbCommand = Nothing) As IDataReader
        Dim DataReader As IDataReader
        ' The command comes straight from the connection rather than from DBFace; the caller owns
        ' both the returned reader and Cmd and must dispose them.
        Cmd = Conn.CreateCommand
        Try
            With Cmd
                .CommandText = strSQL
                DataReader = .ExecuteReader
            End With
            Me.ConnectionAttemptsCounter = 0
            Return DataReader
        Catch ex As System.Exception
            ' The failed command is disposed first, and the recursive call assigns its own new
            ' command to Cmd, so the caller receives only the one behind the returned reader.
            Cmd.Dispose()
            Me.RetryAndRepairConnection(ex, strSQL)
            Return GetDataReader(strSQL, Cmd)
        End Try

    End Function
    Public Function GetNewID(Optional ByVal transaction As IDbTransaction = Nothing) As String
        ' Raises the single counter in IDGenerator by one and reads the new value back through the
        ' output parameter named ID in the same statement; for example, a stored 41 becomes 42 and
        ' "42" is returned.
        Dim strSQL As String = "UPDATE IDGenerator SET ID = ID + 1 RETURNING ID"
        Try
            Using DBcommand As IDbCommand = Me.Conn.CreateCommand
                DBcommand.CommandText = strSQL
                DBcommand.Transaction = transaction
                Dim P As IDbDataParameter = DBcommand.CreateParameter
                P.Direction = ParameterDirection.Output
                P.ParameterName = "ID"
                DBcommand.Parameters.Add(P)
                DBcommand.ExecuteNonQuery()
                Me.ConnectionAttemptsCounter = 0
                Return CType(P.Value, String)
            End Using
        Catch ex As System.Exception
            ' As in ExecuteSQL, a failure inside the caller's transaction is rethrown rather than
            ' retried on a replaced connection.
            If transaction IsNot Nothing Then Throw
            Me.RetryAndRepairConnection(ex, strSQL)
            Return GetNewID()
        End Try
    End Function
    Public Sub New()
        ' Stamps the creation time once; ObjectCreationTime can still be overwritten through its
        ' setter.
        ObjectCreationTime = Now
    End Sub
#End Region

End Class
