''' <summary>
''' Declares the engine-specific operations that cData hands off to, so the same data class can run
''' against different database engines by swapping the implementation. Implementations build
''' connections, commands and data adapters. They also produce SQL fragments that differ between
''' engines: date literal delimiters, escaped reserved words, boolean literals, date-part
''' expressions selected by FUNC and clauses selected by CLAUSE. In CLAUSE, TOP and NO_LOCK share
''' FIRST's value 0, so GetClause receives the same argument for all three. Database-level tasks
''' such as backup, restore, identity generation and script execution take the cData instance as a
''' parameter.
''' </summary>
Public Interface IDBFace
    Enum FUNC
        [YEAR] = 0
        [MONTH] = 1
        [DAY] = 2
    End Enum
    Enum CLAUSE
        [FIRST] = 0
        TOP = FIRST : NO_LOCK = FIRST
    End Enum
    Event ServiceOutput(ByVal Message As String)

    'General Programming 
    Function GetConnection(ByVal strConnectionString As String) As System.Data.IDbConnection
    Function GetCommand() As IDbCommand
    Function GetDataAdapter(ByVal strSQL As String, ByRef Connection As IDbConnection) As IDbDataAdapter
    Function GetDateSQLChar() As String
    Function UseReservedKeywordForSQL(ByVal strKeyword As String) As String
    Function GetBool(ByVal Value As Boolean) As String
    'Generates Clause for Operations
    Function GetClause(ByVal CLAUSE_ENUM As CLAUSE) As String
    Function GetFunc(ByVal FUNC_ENUM As FUNC, ByVal sField As String) As String

    Function BackupDatabase(ByVal ObjDB As cData, ByVal TargetFile As System.IO.FileInfo) As Boolean
    Function RestoreDatabase(ByVal ObjDB As cData, ByVal SourceFile As System.IO.FileInfo) As Boolean
    Function ActiveUsers(ByVal ObjDB As cData) As ArrayList
    Function GetNewIdentity(ByRef ObjDB As cData, Optional ByVal Generator As String = "") As Integer
    Sub DatabaseShutdown(ByVal ObjDB As cData)
    Function UpdateDataset(ByRef Dataset As DataSet, ByVal myDataAdapter As IDataAdapter) As Integer
    Sub PackDatabase(ByVal sourceDB As String, ByVal CompactedDB As String, ByVal callerApp As String, ByRef ObjDB As cData)
    Function Clone() As cData
    Sub ExecuteScript(ByVal FileName As String, ByRef ObjDB As cData)
    Sub AddParameter(ByRef Command As System.Data.IDbCommand, ByVal ParameterName As String, ByVal ParameterValue As Object)
    Function IsDBNull(ByRef dr As IDataReader, ByVal ColumnName As String) As Boolean
End Interface
