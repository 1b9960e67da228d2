' Represents one row of the AsfalistikaTameia table, keyed by a string ID, and does its own
' inserts, updates, deletes and loads through the IObjectDataWorks members. Every database method
' uses objDB, which must be set first. Writes are built as SQL text and passed to the private
' ExecuteSQL, while reads go through a data reader.
Option Strict On
Public Class cAsfalistikoTameio
    Implements IObjectDataWorks

    Private mstrID As String
    Public Property ID() As String
        Get
            Return mstrID
        End Get
        Set(ByVal Value As String)
            mstrID = Value
        End Set
    End Property

    Private mstrDescription As String
    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            mstrDescription = Value
        End Set
    End Property

    Private mstrSxolia As String
    Public Property Sxolia() As String
        Get
            Return mstrSxolia
        End Get
        Set(ByVal Value As String)
            mstrSxolia = Value
        End Set
    End Property

    Private mobjDB As DataWrk.cData
    Public Property objDB() As DataWrk.cData
        Get
            Return mobjDB
        End Get
        Set(ByVal Value As DataWrk.cData)
            mobjDB = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the description, so the object shows its Description wherever it is converted to a
    ''' string.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mstrDescription
    End Function

    ''' <summary>
    ''' Returns True once the first Astheneis row with that AsfalistikoTameioID is read. The
    ''' argument is checked, not this object's ID.
    ''' </summary>
    Public Function BelongsInAstheni(ByVal asfalistikoID As String) As Boolean
        Dim strSQL As String = "SELECT AsfalistikoTameioID FROM Astheneis WHERE AsfalistikoTameioID = '" & DataWrk.DataFunctions.GetStrForSQL(asfalistikoID) & "'"
        Dim readerRes As IDataReader
        Try
            readerRes = objDB.GetDataReader(strSQL)
            Return readerRes.Read
        Catch ex As Exception
            Throw ex
        Finally
            readerRes.Close()
        End Try
    End Function

    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim dataFunctions As New DataWrk.DataFunctions
        Dim strSQL As String
        ' A new ID is taken from the connection before the SQL is built. It overwrites any earlier
        ' ID, so the object refers to the inserted row afterwards.
        ID = objDB.GetNewID

        strSQL = "INSERT INTO AsfalistikaTameia(ID,Description,Sxolia) VALUES ('" & Me.ID & "','" & DataWrk.DataFunctions.GetStrForSQL((Description)) & _
        "','" & DataWrk.DataFunctions.GetStrForSQL(Me.Sxolia) & "')"
        Me.ExecuteSQL(strSQL)
    End Sub

    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim dataFunctions As New DataWrk.DataFunctions
        Dim strSQL As String
        strSQL = "Update AsfalistikaTameia SET Description='" & DataWrk.DataFunctions.GetStrForSQL((Description)) & _
        "',Sxolia='" & DataWrk.DataFunctions.GetStrForSQL(Me.Sxolia) & "' WHERE ID='" & DataWrk.DataFunctions.GetStrForSQL(Me.ID) & "'"
        Me.ExecuteSQL(strSQL)
    End Sub

    ''' <summary>
    ''' Deletes the row whose ID is passed in; this object's own ID and fields are neither used nor
    ''' changed.
    ''' </summary>
    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim strSQL As String
        strSQL = "DELETE FROM AsfalistikaTameia WHERE ID = '" & DataWrk.DataFunctions.GetStrForSQL(strID) & "'"
        Me.ExecuteSQL(strSQL)

    End Sub

    ''' <summary>
    ''' Removes every row of the table, whatever this object holds.
    ''' </summary>
    Public Sub DeleteALL()
        Dim strSQL As String
        strSQL = "DELETE FROM AsfalistikaTameia"
        Me.ExecuteSQL(strSQL)
    End Sub

    ''' <summary>
    ''' Fields stay as they were when no row matches, and if several rows matched, the last one read
    ''' would win. String.Concat turns a DBNull column into an empty string.
    ''' </summary>
    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData
        Dim strSQL As String
        Dim readerRes As IDataReader
        strSQL = "SELECT * FROM AsfalistikaTameia WHERE ID = '" & DataWrk.DataFunctions.GetStrForSQL(strID) & "'"
        Try
            readerRes = objDB.GetDataReader(strSQL)
            While readerRes.Read
                Me.ID = String.Concat(readerRes.Item("ID"))
                Me.Sxolia = String.Concat(readerRes.Item("Sxolia"))
                Me.Description = String.Concat(readerRes.Item("Description"))
            End While
        Catch ex As Exception
            Throw ex
        Finally
            readerRes.Close()
        End Try


    End Sub


    Private Sub ExecuteSQL(ByVal strSQL As String) Implements IObjectDataWorks.ExecuteSQL
        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
