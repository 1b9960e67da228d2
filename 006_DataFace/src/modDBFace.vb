' Supplies two interchangeable IDBFace implementations, one over OleDb for Access and one over the
' VistaDB provider, so callers can get commands, connections and adapters and build SQL without
' naming a provider. A caller gets a connection from GetConnection, passes it to GetDataAdapter of
' the same class, and later hands that adapter to UpdateDataset. Mixing objects from the two
' classes fails at their casts. Date delimiters, keyword quoting and packing differ per engine.
Imports VistaDB.DDA
Imports System.Data.OleDb
Imports DataWrk

Public Class MSAccessDB_DBFace
    Implements IDBFace

    Public Function GetCommand() As System.Data.IDbCommand Implements DataWrk.IDBFace.GetCommand
        Dim CommandFace As System.Data.IDbCommand
        CommandFace = New System.Data.OleDb.OleDbCommand
        Return CommandFace
    End Function

    Public Function GetConnection(ByVal strConnectionString As String) As System.Data.IDbConnection Implements DataWrk.IDBFace.GetConnection
        Dim ConnectionFace As System.Data.IDbConnection
        ConnectionFace = New OleDbConnection(strConnectionString)
        Return ConnectionFace
    End Function

    Public Function GetDataAdapter(ByVal strSQL As String, ByRef Connection As System.Data.IDbConnection) As System.Data.IDbDataAdapter Implements DataWrk.IDBFace.GetDataAdapter
        ' The cast throws InvalidCastException unless the connection came from this class's
        ' GetConnection.
        Dim myOleDbConnection As OleDbConnection = CType(Connection, OleDbConnection)
        Dim DataAdapterFace As System.Data.IDbDataAdapter
        DataAdapterFace = New OleDbDataAdapter(strSQL, myOleDbConnection)
        Return DataAdapterFace
    End Function

    ''' <summary>
    ''' Returns the number of rows Update changed in the database.
    ''' </summary>
    Public Function UpdateDataset(ByRef Dataset As System.Data.DataSet, ByVal myDataAdapter As System.Data.IDataAdapter) As Integer Implements DataWrk.IDBFace.UpdateDataset
        ' Creating the builder over the adapter lets it generate the insert, update and delete
        ' commands that Update needs from the adapter's select statement, so the construction
        ' itself matters even though the variable is not read again.
        Dim MyCmdBuilder As OleDbCommandBuilder = New System.Data.OleDb.OleDbCommandBuilder(CType(myDataAdapter, OleDbDataAdapter))
        'this reloads the MSAccessDB build-in indexes that otherwise go missing after an sql delete statement with 'where in' syntax
        Return myDataAdapter.Update(Dataset)
    End Function

    Public Function GetDateSQLChar() As String Implements DataWrk.IDBFace.GetDateSQLChar
        'Used for queries as in "Where entryDate=#10/31/2008#"
        Return "#"
    End Function

    ''' <summary>
    ''' Access keeps keywords as given, so a reserved word used as a column name goes into the SQL
    ''' bare.
    ''' </summary>
    Public Function UseReservedKeywordForSQL(ByVal strKeyword As String) As String Implements DataWrk.IDBFace.UseReservedKeywordForSQL
        Return strKeyword
    End Function

    Public Sub PackDatabase(ByVal sourceDB As String, ByVal CompactedDB As String, ByVal callerApp As String, ByRef ObjDB As DataWrk.cData) Implements DataWrk.IDBFace.PackDatabase

    End Sub
End Class

Public Class VistaDB_DBFace
    Implements IDBFace

    Public Function GetCommand() As System.Data.IDbCommand Implements DataWrk.IDBFace.GetCommand
        Dim CommandFace As System.Data.IDbCommand
        CommandFace = New VistaDB.Provider.VistaDBCommand
        Return CommandFace
    End Function

    Public Function GetConnection(ByVal strConnectionString As String) As System.Data.IDbConnection Implements DataWrk.IDBFace.GetConnection
        Dim ConnectionFace As System.Data.IDbConnection
        ConnectionFace = New VistaDB.Provider.VistaDBConnection(strConnectionString)
        Return ConnectionFace
    End Function

    Public Function GetDataAdapter(ByVal strSQL As String, ByRef Connection As System.Data.IDbConnection) As System.Data.IDbDataAdapter Implements DataWrk.IDBFace.GetDataAdapter
        ' Like the Access version, this cast needs a connection from this same class, otherwise it
        ' throws.
        Dim myVistaDBConnection As VistaDB.Provider.VistaDBConnection = CType(Connection, VistaDB.Provider.VistaDBConnection)
        Dim DataAdapterFace As System.Data.IDbDataAdapter
        DataAdapterFace = New VistaDB.Provider.VistaDBDataAdapter(strSQL, myVistaDBConnection)
        Return DataAdapterFace
    End Function

    Public Function UpdateDataset(ByRef Dataset As System.Data.DataSet, ByVal myDataAdapter As System.Data.IDataAdapter) As Integer Implements DataWrk.IDBFace.UpdateDataset
        ' As with OleDb, the builder supplies the change commands Update runs, and the cast needs
        ' an adapter from this class.
        Dim MyCmdBuilder As VistaDB.Provider.VistaDBCommandBuilder = New VistaDB.Provider.VistaDBCommandBuilder(CType(myDataAdapter, VistaDB.Provider.VistaDBDataAdapter))
        Return myDataAdapter.Update(Dataset)
    End Function

    Public Function GetDateSQLChar() As String Implements DataWrk.IDBFace.GetDateSQLChar
        ' VistaDB date literals are quoted like strings, so the Access example becomes
        ' entryDate='10/31/2008'.
        Return "'"
    End Function

    Public Function UseReservedKeywordForSQL(ByVal strKeyword As String) As String Implements DataWrk.IDBFace.UseReservedKeywordForSQL
        ' For example "Date" becomes "[Date]", so the engine reads it as an identifier.
        Return "[" & strKeyword & "]"
    End Function

    Public Sub PackDatabase(ByVal sourceDB As String, ByVal CompactedDB As String, ByVal callerApp As String, ByRef ObjDB As DataWrk.cData) Implements DataWrk.IDBFace.PackDatabase

        Try

            Dim ddaObj As IVistaDBDDA
            ' OpenDDA gives direct file access through the engine, separate from any
            ' VistaDBConnection, and the pack runs on sourceDB.
            ddaObj = VistaDB.DDA.VistaDBEngine.Connections.OpenDDA

            ddaObj.PackDatabase(sourceDB, "<database-password>", True, Nothing)

        Catch ex As Exception
            ' A failure while opening or packing reaches the caller as an exception.
            Throw ex
        End Try

    End Sub
End Class
