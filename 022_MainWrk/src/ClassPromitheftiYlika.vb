' Loads and saves the item rows of the PromitheftiYlika table that belong to one IDPromithefti.
' The collection fills itself through a data reader. cPromitheftiYliko builds INSERT, UPDATE,
' DELETE and SELECT text for a single row and runs it through the inherited objDB. Both classes
' need their cData connection assigned before any database call. Each numeric key placed into SQL
' first goes through SqlId, which re-parses it as a 64-bit integer, so only digits and an optional
' minus sign reach the statement.
Imports DataWrk

Public Class cPromitheftiYlikaCollection
    Inherits CollectionBase

    ''' <summary>
    ''' Connection used by LoadYlikaInCollection. It stays Nothing until the oDB property is set,
    ''' and loading cannot work before then.
    ''' </summary>
    Dim ObjDB As cData

    Sub Add(ByVal oYliko As cPromitheftiYliko)
        Me.List.Add(oYliko)
    End Sub

    Default Property Item(ByVal iIndex As Integer) As cPromitheftiYliko
        Get
            Item = CType(Me.List.Item(iIndex), cPromitheftiYliko)
        End Get
        Set(ByVal Value As cPromitheftiYliko)
            Me.List.Item(iIndex) = Value
        End Set
    End Property

    Property oDB() As cData
        Get
            Return ObjDB
        End Get
        Set(ByVal Value As cData)
            ObjDB = Value
        End Set
    End Property


    Public Sub LoadYlikaInCollection(ByVal IDPromithefti As String)
        Dim strSQL As String
        Dim rd As IDataReader
        Dim objYliko As cPromitheftiYliko

        ' Clearing first makes each call replace the previous contents instead of appending, so
        ' reloading for another IDPromithefti leaves no items from the last one.
        Me.List.Clear()

        strSQL = "SELECT * FROM PromitheftiYlika WHERE IDPromithefti=" & SqlId(IDPromithefti) & " " & _
                 "ORDER BY Description ASC"

        Try
            rd = ObjDB.GetDataReader(strSQL)

            Do While rd.Read
                objYliko = New cPromitheftiYliko

                ' Only ID, Description and Price are copied. IDPromithefti on each item stays
                ' unset even though every row matched it.
                objYliko.ID = rd.Item("ID")
                objYliko.Description = rd.Item("Description")
                objYliko.Price = rd.Item("Price")

                Me.Add(objYliko)
            Loop
        Catch ex As Exception
            Throw ex
        Finally
            ' rd is still Nothing when GetDataReader itself threw, so it is checked before
            ' closing.
            If rd IsNot Nothing AndAlso rd.IsClosed = False Then rd.Close()
        End Try
    End Sub

    Private Shared Function SqlId(ByVal Value As String) As String
        ' Accepts surrounding whitespace and a leading sign under invariant culture, so " +007 "
        ' becomes "7". Text that is not a whole number, or that lies outside the Int64 range,
        ' throws before any SQL is built.
        Return Long.Parse(Value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class

Public Class cPromitheftiYliko
    Inherits InheritedYliko
    Implements IObjectDataWorks

    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim objDtF As New DataFunctions
        Dim strSQL As String

        ' A fresh ID comes from the connection before the statement is built, so after Insert the
        ' object carries the key it was stored under.
        Me.ID = objDB.GetNewID

        strSQL = "INSERT INTO PromitheftiYlika(ID,IDPromithefti,Description,Price) VALUES (" & _
                 "'" & Me.ID & "','" & DataFunctions.GetStrForSQL(Me.IDPromithefti) & "','" & DataFunctions.GetStrForSQL(Me.Description) & "'," & _
                 objDtF.GetDblForSQL(Me.Price) & ")"

        ExecuteSQL(strSQL)
    End Sub

    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim objDtF As New DataFunctions
        Dim strSQL As String

        ' Rewrites every column except ID, keyed by the current ID, so ID must already hold a
        ' whole number or SqlId throws.
        strSQL = "Update PromitheftiYlika SET " & _
                 "IDPromithefti='" & DataFunctions.GetStrForSQL(Me.IDPromithefti) & "',Description='" & DataFunctions.GetStrForSQL(Me.Description) & "',Price=" & _
                 objDtF.GetDblForSQL(Me.Price) & " WHERE ID=" & SqlId(Me.ID)

        ExecuteSQL(strSQL)
    End Sub

    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim strSQL As String

        strSQL = "DELETE FROM PromitheftiYlika WHERE ID = " & SqlId(strID)

        ExecuteSQL(strSQL)
    End Sub

    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData
        Dim strSQL As String
        Dim rd As IDataReader

        strSQL = "SELECT * FROM PromitheftiYlika WHERE ID = " & SqlId(strID)

        Try
            rd = objDB.GetDataReader(strSQL)
            rd.Read()


            ' Concatenating with "" turns a DBNull column into an empty string instead of failing
            ' the assignment.
            Me.ID = rd.Item("ID") & ""
            Me.IDPromithefti = rd.Item("IDPromithefti") & ""
            Me.Description = rd.Item("Description") & ""
            Me.Price = rd.Item("Price") & ""
        Catch ex As Exception
            Throw ex
        Finally
            If rd IsNot Nothing Then rd.Close()
        End Try
    End Sub

    Private Sub ExecuteSQL(ByVal strSQL As String) Implements IObjectDataWorks.ExecuteSQL
        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Shared Function SqlId(ByVal Value As String) As String
        Return Long.Parse(Value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Uses the objDB passed in rather than the inherited one, so it works on an instance whose own
    ''' connection was never set.
    ''' </summary>
    Public Function GetYlikoyDescription(ByVal strYlikouID As String, ByVal objDB As cData) As String
        Dim rd As IDataReader
        Dim strSQL As String

        strSQL = "SELECT Description FROM PromitheftiYlika WHERE ID = " & SqlId(strYlikouID)

        Try
            rd = objDB.GetDataReader(strSQL)
            ' An ID with no matching row gives an empty string rather than an exception.
            If Not rd.Read() Then
                Return String.Empty
            End If

            Return rd.Item("Description") & ""
        Catch ex As Exception
            Throw ex
        Finally
            If rd IsNot Nothing Then rd.Close()
        End Try

    End Function

End Class
