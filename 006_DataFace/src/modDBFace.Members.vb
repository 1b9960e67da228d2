Imports DataWrk

' IDBFace members that the Access and VistaDB faces lacked. Neither engine is used by the current
' program (its database is Firebird): the server jobs (backup, restore, users, shutdown, scripts,
' generators) are not supported there; the SQL helpers give each engine's own syntax.

Partial Public Class MSAccessDB_DBFace
    Public Event ServiceOutput(ByVal Message As String) Implements IDBFace.ServiceOutput

    ''' <summary>
    ''' Access takes the words True and False as boolean literals in SQL text, so GetBool(True)
    ''' gives "True".
    ''' </summary>
    Public Function GetBool(ByVal Value As Boolean) As String Implements IDBFace.GetBool
        Return If(Value, "True", "False")
    End Function

    Public Function GetClause(ByVal CLAUSE_ENUM As IDBFace.CLAUSE) As String Implements IDBFace.GetClause
        ' Only CLAUSE.FIRST maps to a keyword ("TOP"). Any other clause gives an empty string, so
        ' a caller that splices the result into SQL text adds nothing for it.
        Return If(CLAUSE_ENUM = IDBFace.CLAUSE.FIRST, "TOP", "")
    End Function

    Public Function GetFunc(ByVal FUNC_ENUM As IDBFace.FUNC, ByVal sField As String) As String Implements IDBFace.GetFunc
        ' The enum member's own name becomes the SQL function name. With member name N and field F
        ' the result is "N(F)", so the FUNC names must match the engine's function names.
        Return String.Format("{0}({1})", FUNC_ENUM.ToString, sField)
    End Function

    Public Function BackupDatabase(ByVal ObjDB As cData, ByVal TargetFile As System.IO.FileInfo) As Boolean Implements IDBFace.BackupDatabase
        ' Throws instead of returning False, so a caller that only checks the Boolean result
        ' cannot handle this case; it has to catch the exception.
        Throw New NotSupportedException()
    End Function

    Public Function RestoreDatabase(ByVal ObjDB As cData, ByVal SourceFile As System.IO.FileInfo) As Boolean Implements IDBFace.RestoreDatabase
        Throw New NotSupportedException()
    End Function

    Public Function ActiveUsers(ByVal ObjDB As cData) As ArrayList Implements IDBFace.ActiveUsers
        Throw New NotSupportedException()
    End Function

    Public Function GetNewIdentity(ByRef ObjDB As cData, Optional ByVal Generator As String = "") As Integer Implements IDBFace.GetNewIdentity
        Throw New NotSupportedException()
    End Function

    Public Sub DatabaseShutdown(ByVal ObjDB As cData) Implements IDBFace.DatabaseShutdown
        Throw New NotSupportedException()
    End Sub

    Public Function Clone() As cData Implements IDBFace.Clone
        ' Only DBFace is set on the new cData. Nothing else of the object being cloned is passed
        ' over.
        Return New cData With {.DBFace = New MSAccessDB_DBFace}
    End Function

    Public Sub ExecuteScript(ByVal FileName As String, ByRef ObjDB As cData) Implements IDBFace.ExecuteScript
        Throw New NotSupportedException()
    End Sub

    Public Sub AddParameter(ByRef Command As IDbCommand, ByVal ParameterName As String, ByVal ParameterValue As Object) Implements IDBFace.AddParameter
        ' The parameter comes from the command itself, so it is the provider's own parameter type.
        ' Direction keeps its default (input), and the database type is left to the provider to
        ' infer from Value.
        Dim Parameter As IDataParameter = Command.CreateParameter
        Parameter.ParameterName = ParameterName
        Parameter.Value = ParameterValue
        Command.Parameters.Add(Parameter)
    End Sub

    Public Function IsDBNull(ByRef dr As IDataReader, ByVal ColumnName As String) As Boolean Implements IDBFace.IsDBNull
        ' An unknown column name makes GetOrdinal throw rather than this returning False.
        Return dr.IsDBNull(dr.GetOrdinal(ColumnName))
    End Function
End Class

Partial Public Class VistaDB_DBFace
    Public Event ServiceOutput(ByVal Message As String) Implements IDBFace.ServiceOutput

    Public Function GetBool(ByVal Value As Boolean) As String Implements IDBFace.GetBool
        ' VistaDB takes the numbers 1 and 0 here, where the Access face writes True and False.
        Return If(Value, "1", "0")
    End Function

    Public Function GetClause(ByVal CLAUSE_ENUM As IDBFace.CLAUSE) As String Implements IDBFace.GetClause
        Return If(CLAUSE_ENUM = IDBFace.CLAUSE.FIRST, "TOP", "")
    End Function

    Public Function GetFunc(ByVal FUNC_ENUM As IDBFace.FUNC, ByVal sField As String) As String Implements IDBFace.GetFunc
        Return String.Format("{0}({1})", FUNC_ENUM.ToString, sField)
    End Function

    Public Function BackupDatabase(ByVal ObjDB As cData, ByVal TargetFile As System.IO.FileInfo) As Boolean Implements IDBFace.BackupDatabase
        Throw New NotSupportedException()
    End Function

    Public Function RestoreDatabase(ByVal ObjDB As cData, ByVal SourceFile As System.IO.FileInfo) As Boolean Implements IDBFace.RestoreDatabase
        Throw New NotSupportedException()
    End Function

    Public Function ActiveUsers(ByVal ObjDB As cData) As ArrayList Implements IDBFace.ActiveUsers
        Throw New NotSupportedException()
    End Function

    Public Function GetNewIdentity(ByRef ObjDB As cData, Optional ByVal Generator As String = "") As Integer Implements IDBFace.GetNewIdentity
        Throw New NotSupportedException()
    End Function

    Public Sub DatabaseShutdown(ByVal ObjDB As cData) Implements IDBFace.DatabaseShutdown
        Throw New NotSupportedException()
    End Sub

    Public Function Clone() As cData Implements IDBFace.Clone
        ' Like the Access face, only DBFace is set on the returned object.
        Return New cData With {.DBFace = New VistaDB_DBFace}
    End Function

    Public Sub ExecuteScript(ByVal FileName As String, ByRef ObjDB As cData) Implements IDBFace.ExecuteScript
        Throw New NotSupportedException()
    End Sub

    Public Sub AddParameter(ByRef Command As IDbCommand, ByVal ParameterName As String, ByVal ParameterValue As Object) Implements IDBFace.AddParameter
        ' Same parameter building as the Access face: name and value only, default direction, type
        ' inferred from Value.
        Dim Parameter As IDataParameter = Command.CreateParameter
        Parameter.ParameterName = ParameterName
        Parameter.Value = ParameterValue
        Command.Parameters.Add(Parameter)
    End Sub

    Public Function IsDBNull(ByRef dr As IDataReader, ByVal ColumnName As String) As Boolean Implements IDBFace.IsDBNull
        Return dr.IsDBNull(dr.GetOrdinal(ColumnName))
    End Function
End Class
