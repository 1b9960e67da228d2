' Adapts the shared database interface to Firebird: it builds Firebird connections, commands and
' adapters, supplies Firebird SQL fragments for callers that assemble SQL text, and runs server
' services for backup, restore, index statistics, shutdown and user listing. Service calls forward
' their progress lines through the ServiceOutput event. Operations that run SQL go through the
' cData object passed in, using its connection or its ExecuteSQL and GetDataReader methods.
' Restoring an embedded database is a multi-step file swap that keeps the previous file as a .bak
' copy.
Imports DataWrk
Imports System.IO
Imports FirebirdSql.Data.FirebirdClient
Imports FirebirdSql.Data.Isql
Imports FirebirdSql.Data.Services

Public Class Firebird_DBFace
   Implements IDBFace

   Public Event ServiceOutput(ByVal msg As String) Implements DataWrk.IDBFace.ServiceOutput

   ''' <summary>
   ''' Writes a backup of the database named by the cData connection string to TargetFile; database
   ''' triggers are not fired during the backup, and verbose mode makes the service report each step
   ''' through ServiceOutput.
   ''' </summary>
   Public Function BackupDatabase(ByVal ObjDB As cData, ByVal TargetFile As System.IO.FileInfo) As Boolean Implements DataWrk.IDBFace.BackupDatabase
      Dim Backup1 As New FbBackup
      Backup1.ConnectionString = ObjDB.Connection.ConnectionString
      Backup1.BackupFiles.Add(New FbBackupFile(TargetFile.FullName, 2048))
      Backup1.Verbose = True
      Backup1.Options = FbBackupFlags.NoDatabaseTriggers
      AddHandler Backup1.ServiceOutput, AddressOf ServiceOutputDlg
      Backup1.Execute()

      Return True

   End Function

   ''' <summary>
   ''' Restores SourceFile with Replace, so an existing database at the restore path is overwritten;
   ''' embedded databases are restored to a temporary file first and then swapped in.
   ''' </summary>
   Public Function RestoreDatabase(ByVal ObjDB As cData, ByVal SourceFile As System.IO.FileInfo) As Boolean Implements DataWrk.IDBFace.RestoreDatabase
      Dim Restore1 As New FbRestore
      Dim ConnStrBld As New FirebirdSql.Data.FirebirdClient.FbConnectionStringBuilder(ObjDB.Connection.ConnectionString)

      'Move DB to temp folder when localhost
      Dim TmpDB As System.IO.FileInfo
      ' Only embedded connections are redirected to the temporary file under the all-users
      ' application data folder; server connections restore straight to their configured path.
      If ConnStrBld.ServerType = FbServerType.Embedded Then
         TmpDB = New System.IO.FileInfo(My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, "DATABASE.FDB"))
         If TmpDB.Exists Then
            ' Any temporary file left from an earlier restore is removed first.
            TmpDB.Delete()
         End If
         ConnStrBld.Database = TmpDB.FullName
      End If


      Restore1.ConnectionString = ConnStrBld.ConnectionString
      Restore1.BackupFiles.Add(New FbBackupFile(SourceFile.FullName, 2048))
      Restore1.Verbose = True
      ' The restored database gets a page size of 8192.
      Restore1.PageSize = 8192

      'Specify Overwrite Restore when Localhost
      If Not TmpDB Is Nothing AndAlso ConnStrBld.ServerType = FbServerType.Embedded Then
         ' Replace is used for the temporary file and for a server database (the live one).
         Restore1.Options = FbRestoreFlags.Replace
      Else
         Restore1.Options = FbRestoreFlags.Replace
      End If

      AddHandler Restore1.ServiceOutput, AddressOf ServiceOutputDlg
      Restore1.Execute()

      'Specifiy TemporaryRestore Location by changing It Back
      If Not TmpDB Is Nothing AndAlso ConnStrBld.ServerType = FbServerType.Embedded Then
         ' The builder is rebuilt from the original connection string because ConnStrBld now
         ' points at the temporary file, and the final path is needed for the swap.
         Dim NewConnBld As New FbConnectionStringBuilder(ObjDB.Connection.ConnectionString)
         Dim FinalDB As New FileInfo(NewConnBld.Database)
         Dim FinalDBName As String = FinalDB.FullName

         ' The live file is renamed to .bak, replacing any older .bak, so the previous database
         ' survives; the restored temporary file then takes the live file's name, overwriting if
         ' needed.
         If File.Exists(Path.ChangeExtension(FinalDB.FullName, "bak")) Then
            File.Delete(Path.ChangeExtension(FinalDB.FullName, "bak"))
         End If
         FinalDB.MoveTo(Path.ChangeExtension(FinalDB.FullName, "bak"))

         My.Computer.FileSystem.MoveFile(ConnStrBld.Database, FinalDBName, True)

         If File.Exists(ConnStrBld.Database) Then
            My.Computer.FileSystem.DeleteFile(ConnStrBld.Database)
         End If

      End If

      Return True

   End Function

   ''' <summary>
   ''' Passes each service message on to subscribers of ServiceOutput.
   ''' </summary>
   Private Sub ServiceOutputDlg(ByVal sender As Object, ByVal e As ServiceOutputEventArgs)
      RaiseEvent ServiceOutput(e.Message)
   End Sub

   Public Function GetCommand() As IDbCommand Implements IDBFace.GetCommand
      Return New FbCommand
   End Function

   ''' <summary>
   ''' The Connection argument must hold an FbConnection, because it is assigned to an FbConnection
   ''' variable.
   ''' </summary>
   Public Function GetDataAdapter(ByVal strSQL As String, ByRef Connection As IDbConnection) As IDbDataAdapter Implements IDBFace.GetDataAdapter
      Dim cnnFirebird As FirebirdSql.Data.FirebirdClient.FbConnection
      cnnFirebird = Connection

      Dim mDataAdapter As IDbDataAdapter
      mDataAdapter = New FirebirdSql.Data.FirebirdClient.FbDataAdapter(strSQL, cnnFirebird)
      Return mDataAdapter
   End Function

   ''' <summary>
   ''' Creating the command builder over the adapter lets Update generate insert, update and delete
   ''' statements from the adapter's select command; the return value is the number of rows Update
   ''' processed.
   ''' </summary>
   Public Function UpdateDataset(ByRef Dataset As System.Data.DataSet, ByVal myDataAdapter As System.Data.IDataAdapter) As Integer Implements IDBFace.UpdateDataset
      'Build Insert, Update, and Delete Commands
      Dim objCommandBuilder As New FbCommandBuilder(myDataAdapter)

      Return myDataAdapter.Update(Dataset)
   End Function

   Public Function GetDateSQLChar() As String Implements IDBFace.GetDateSQLChar
      Return "'"	'Changed from CHAR(39) for Firebird
   End Function

   Public Function GetConnection(ByVal strConnectionString As String) As IDbConnection Implements IDBFace.GetConnection
      Return New FbConnection(strConnectionString)
   End Function

   ''' <summary>
   ''' Wraps the name in double quotes, for example USER becomes "USER", so Firebird reads it as an
   ''' identifier; quoted names are matched case sensitively.
   ''' </summary>
   Public Function UseReservedKeywordForSQL(ByVal strKeyword As String) As String Implements IDBFace.UseReservedKeywordForSQL
      'Use Quotes for values
      Return """" + strKeyword + """"
   End Function

   ''' <summary>
   ''' Booleans are written as the literals 1 and 0.
   ''' </summary>
   Public Function GetBool(ByVal Value As Boolean) As String Implements IDBFace.GetBool
      Dim strBool As String

      If Value = True Then
         strBool = "1"
      Else
         strBool = "0"
      End If

      Return strBool
   End Function

   Public Function GetClause(ByVal CLAUSE_ENUM As IDBFace.CLAUSE) As String Implements IDBFace.GetClause
      Select Case CLAUSE_ENUM
         Case IDBFace.CLAUSE.FIRST
            Return "FIRST"
         ' Clauses other than FIRST have no Firebird text here and yield an empty string.
         Case Else
            Return ""
      End Select
   End Function

   Public Function GetFunc(ByVal FUNC_ENUM As IDBFace.FUNC, ByVal sField As String) As String Implements IDBFace.GetFunc
      'Syntax Extract(vDate from vDatum) 
      Select Case FUNC_ENUM
         ' For example, Year with the field ORDERDATE gives EXTRACT(YEAR FROM ORDERDATE);
         ' unhandled functions return an empty string.
         Case IDBFace.FUNC.Year
            Return String.Format("EXTRACT(YEAR FROM {0})", sField)
         Case IDBFace.FUNC.Month
            Return String.Format("EXTRACT(MONTH FROM {0})", sField)
         Case IDBFace.FUNC.Day
            Return String.Format("EXTRACT(DAY FROM {0})", sField)
         Case Else
            Return ""
      End Select
   End Function


   Public Sub PackDatabase(ByVal sourceDB As String, ByVal CompactedDB As String, ByVal callerApp As String, ByRef ObjDB As DataWrk.cData) Implements IDBFace.PackDatabase
      Try
         ' The block loops over every index in RDB$INDICES and runs SET STATISTICS for each one,
         ' recomputing index selectivity.
         Dim sSql As String = "EXECUTE BLOCK AS " & vbNewLine &
         "declare variable index_name VARCHAR(31);" & vbNewLine &
         "BEGIN " & vbNewLine &
         "for select RDB$INDEX_NAME from RDB$INDICES into :index_name do " & vbNewLine &
         "execute statement 'SET statistics INDEX ' || :index_name || ';';" & vbNewLine &
         "END;"

         ObjDB.ExecuteSQL(sSql, Nothing)
      Catch ex As Exception
         Throw ex
      End Try
   End Sub

   'Firebird Specific Commands
   Public Sub DatabaseShutdown(ByVal ObjDB As cData) Implements IDBFace.DatabaseShutdown
      Dim fbDatabase As New FbConfiguration
      fbDatabase.ConnectionString = ObjDB.Connection.ConnectionString

      Try
         ' Brings the database online first; any failure here, such as the database already being
         ' online, is ignored so the shutdown still runs.
         fbDatabase.DatabaseOnline()
      Catch ex As Exception
      End Try

      Dim oConn As New FbValidation
      oConn.ConnectionString = ObjDB.Connection.ConnectionString

      ' Shuts the database down in a mode that refuses new connections, waiting up to 5 seconds.
      fbDatabase.DatabaseShutdown(FbShutdownMode.DenyConnection, 5)
   End Sub

   Public Function GetNewIdentity(ByRef ObjDB As cData, Optional ByVal Generator As String = "") As Integer Implements IDBFace.GetNewIdentity
      Dim svrCommand As IDbCommand
      ' GEN_ID with a step of 1 increments the named generator and returns its new value;
      ' RDB$DATABASE has a single row, so the query returns one value. The generator name is
      ' placed into the SQL as given.
      Dim sSql As String = String.Format("SELECT GEN_ID({0}, 1) AS NewID FROM RDB$DATABASE", Generator)
      Try
         Using dr As IDataReader = ObjDB.GetDataReader(sSql, svrCommand)
            If dr.Read() Then
               Return dr.Item("NewID")
            Else
               ' Returns 0 when the query gives no row.
               Return 0
            End If
         End Using
      Catch ex As Exception
         Throw ex
      Finally
         svrCommand.Dispose()
      End Try

   End Function

   Public Function ActiveUsers(ByVal ObjDB As cData) As System.Collections.ArrayList Implements IDBFace.ActiveUsers
      Dim fbDatabaseInfo As New FbDatabaseInfo(ObjDB.Connection)
      ' Copies the user list from the server into an ArrayList.
      Return New ArrayList(fbDatabaseInfo.GetActiveUsers())
   End Function

   ''' <summary>
   ''' Returns a new cData bound to a fresh Firebird_DBFace; no connection or other state is copied
   ''' from the current object.
   ''' </summary>
   Public Function Clone() As cData Implements IDBFace.Clone
      Dim ObjDB As New cData
      ObjDB.DBFace = New Firebird_DBFace
      Return ObjDB
   End Function

   Public Sub ExecuteScript(ByVal FileName As String, ByRef ObjDB As cData) Implements IDBFace.ExecuteScript
      Dim myFbScript As FbScript
      myFbScript = FbScript.LoadFromFile(FileName)
      ' Parse returns the number of statements found; an empty script runs nothing, and otherwise
      ' the batch runs with automatic commits.
      If myFbScript.Parse > 0 Then
         Dim fbBatch As FbBatchExecution
         fbBatch = New FbBatchExecution(ObjDB.Connection)
         fbBatch.AppendSqlStatements(myFbScript)
         fbBatch.Execute(True)
      End If
   End Sub

   Public Sub AddParameter(ByRef Command As System.Data.IDbCommand, ByVal ParameterName As String, ByVal ParameterValue As Object) Implements IDBFace.AddParameter
      'Create Parameter
      Dim Parameter As IDataParameter = Command.CreateParameter
      'Set Parameter
      Parameter.ParameterName = ParameterName
      Parameter.Value = ParameterValue
      'Add Parameter to Command
      Command.Parameters.Add(Parameter)
   End Sub

   Public Function IsDBNull(ByRef dr As System.Data.IDataReader, ByVal ColumnName As String) As Boolean Implements IDBFace.IsDBNull
      ' GetOrdinal fails when ColumnName is not a column of the reader.
      Return dr.IsDBNull(dr.GetOrdinal(ColumnName))
   End Function

End Class
