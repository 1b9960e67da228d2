''' <summary>
''' Maps one row of the Recalls table onto properties and writes it back as SQL text built from
''' those properties, sent through the cData object given to the constructor. Insert takes a new ID
''' from cData and then writes all six fields. Modify and the parameterless Delete address the row
''' by the current ID, so an ID must already be set by Insert, LoadObjectWithData or the caller.
''' LastRecall does not use the loaded row: it queries the latest recalled date for any HostID. ID
''' and HostID pass through IntegerLiteral, so a non-integer value raises an exception before any
''' SQL is sent.
''' </summary>
Public Class cRecall
    Implements IObjectDataWorks
    Private mstrID As String
    Private mintHost As Hosts
    Private objDB As DataWrk.cData
    Private mstrHostID As String
    Private mstrRecallDate As String
    Private mstrRecallNotes As String
    Private mblnRecalled As Boolean
    Public Property ID As String
        Get
            ID = mstrID
        End Get
        Set(value As String)
            mstrID = value
        End Set
    End Property
    Public Property Host As Hosts
        Get
            Host = mintHost
        End Get
        Set(value As Hosts)
            mintHost = value
        End Set
    End Property
    Public Property HostID As String
        Get
            HostID = mstrHostID
        End Get
        Set(value As String)
            mstrHostID = value
        End Set
    End Property
    Public Property RecallDate As String
        Get
            RecallDate = mstrRecallDate
        End Get
        Set(value As String)
            mstrRecallDate = value
        End Set
    End Property
    Public Property RecallNotes As String
        Get
            RecallNotes = mstrRecallNotes
        End Get
        Set(value As String)
            mstrRecallNotes = value
        End Set
    End Property
    Public Property Recalled As Boolean
        Get
            Recalled = mblnRecalled
        End Get
        Set(value As Boolean)
            mblnRecalled = value
        End Set
    End Property
    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim lo_date As New DataWrk.DataFunctions

        ' ID is replaced before the statement is built, so after Insert the object carries the new
        ' key and a later Modify or Delete targets the inserted row.
        ID = objDB.GetNewID()

        ' DBFace supplies the Host column name through UseReservedKeywordForSQL and the Recalled
        ' literal through GetBool, so the text follows the current backend's quoting and boolean
        ' syntax. Notes go through GetStrForSQL inside single quotes.
        Dim theSQLStatementAsString As String = "INSERT INTO Recalls(ID," & objDB.DBFace.UseReservedKeywordForSQL("HOST") & ",HostID,RecallDate,RecallNotes,Recalled) " & _
        "VALUES (" & IntegerLiteral(ID) & "," & Host & "," & IntegerLiteral(HostID) & "," & lo_date.GetDateForUseInSQLStatements(RecallDate) & ",'" & DataWrk.DataFunctions.GetStrForSQL(RecallNotes) & "'," & objDB.DBFace.GetBool(Recalled) & ")"
        ExecuteSQL(theSQLStatementAsString)
    End Sub
    ''' <summary>
    ''' Removes the row with this object's own ID. The overload below takes the key as an argument
    ''' and leaves the object's fields untouched.
    ''' </summary>
    Public Sub Delete()
        Dim theSQLStatementAsString As String = "DELETE FROM Recalls WHERE ID = " & IntegerLiteral(ID)
        ExecuteSQL(theSQLStatementAsString)
    End Sub
    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim theSQLStatementAsString As String = "DELETE FROM Recalls WHERE ID = " & IntegerLiteral(strID)
        ExecuteSQL(theSQLStatementAsString)
    End Sub
    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim lo_date As New DataWrk.DataFunctions
        ' Every column except ID is rewritten from the current properties, so any property not
        ' loaded or set first overwrites the stored value.
        Dim theSQLStatementAsString As String = "UPDATE Recalls SET " & objDB.DBFace.UseReservedKeywordForSQL("HOST") & "=" & Host & ",HostID=" & IntegerLiteral(HostID) & ",RecallDate=" & lo_date.GetDateForUseInSQLStatements(RecallDate) & ",RecallNotes='" & DataWrk.DataFunctions.GetStrForSQL(RecallNotes) & "',Recalled=" & objDB.DBFace.GetBool(Recalled) & " WHERE ID=" & IntegerLiteral(ID)
        ExecuteSQL(theSQLStatementAsString)

    End Sub
    Public Sub New(ByVal PubObjDB As DataWrk.cData)
        objDB = PubObjDB
    End Sub
    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData
        Dim datareader As IDataReader
        Dim objCARecs As IDbCommand
        Dim theSQLStatementAsString As String

        theSQLStatementAsString = "SELECT * FROM Recalls WHERE ID = " & IntegerLiteral(strID)
        ' Only the first row returned is read into the properties. Finally closes the reader and
        ' disposes the command that comes back through objCARecs, whether or not a read fails.
        Try
            datareader = objDB.GetDataReader(theSQLStatementAsString, objCARecs)
            datareader.Read()
            ID = datareader.Item("ID")
            RecallDate = datareader.Item("RecallDate")
            RecallNotes = datareader.Item("RecallNotes")
            Recalled = datareader.Item("Recalled")
            Host = datareader.Item("Host")
            HostID = datareader.Item("HostID")
        Catch ex As Exception
            Throw ex
        Finally
            If datareader IsNot Nothing Then
                datareader.Close()
                datareader.Dispose()
            End If
            If objCARecs IsNot Nothing Then objCARecs.Dispose()
        End Try

    End Sub
    Public Sub ExecuteSQL(ByVal strSQL As String) Implements IObjectDataWorks.ExecuteSQL
        Try
            objDB.ExecuteSQL(strSQL, Nothing)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Function LastRecall(ByVal IDAstheni As String) As String
        Dim strSQL As String
        Dim datareader As IDataReader
        Dim objCARecs As IDbCommand
        Dim strRecallDate As String

        ' MAX is taken only over rows for this HostID whose Recalled flag is true.
        strSQL = "SELECT MAX(RecallDate) as MAX_Recall FROM Recalls WHERE HostID = " & IntegerLiteral(IDAstheni) & " AND Recalled = " & objDB.DBFace.GetBool(True)

        Try
            datareader = objDB.GetDataReader(strSQL, objCARecs)
            datareader.Read()
            Dim lo_date As Date
            ' String.Concat turns the DBNull that MAX yields when no row matches into an empty
            ' string, which is returned without formatting.
            strRecallDate = String.Concat(datareader.Item("MAX_Recall"))
            If strRecallDate = "" Then Return strRecallDate
            ' CDate parses with the current culture. The output has an abbreviated day, the day
            ' without a leading zero, an abbreviated month, the year (yyy prints at least three
            ' digits, so a four-digit year prints whole) and 24-hour time.
            lo_date = CDate(strRecallDate)
            Return Format(lo_date, "ddd, d MMM yyy, HH:mm")
        Catch ex As Exception
            Throw ex
        Finally
            If datareader IsNot Nothing Then
                datareader.Close()
                datareader.Dispose()
            End If
            If objCARecs IsNot Nothing Then objCARecs.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Parses the text as a 64-bit integer under invariant culture and prints it back, so " 42" or
    ''' "+0042" becomes 42. Text with letters throws FormatException, and Nothing throws
    ''' ArgumentNullException.
    ''' </summary>
    Private Shared Function IntegerLiteral(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
