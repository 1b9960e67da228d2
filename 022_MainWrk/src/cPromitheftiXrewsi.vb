' Stores charge records of the PromitheftiXrewseis table, each tied to a ParalaviID and grouped
' under a HostID. Insert, Modify and Delete build SQL text and pass it to the inherited objDB
' through the private ExecuteSQL. The two load methods copy one row's columns into the inherited
' properties, keyed either by ID or by ParalaviID. Sum totals Poso per HostID, and
' LipsiDescriptionYlikou follows a ParalaviID through PromitheftiParageliesParalaves to an item
' description in PromitheftiYlika. Every key passes through SqlId before it is put into a
' statement.
Imports DataWrk

Public Class cPromitheftiXrewsi
    Inherits InheritedXrewseis
    Implements IObjectDataWorks

    ''' <summary>
    ''' Backing field for ParalaviID, the one column this class adds to what it inherits.
    ''' </summary>
    Private mstrParalaviID As String


    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim objDtF As New DataFunctions
        Dim strImerominiaKataxwrisis As String
        Dim strSQL As String

        ' The formatted date goes into the VALUES list without added quotes, so any quoting must
        ' come from GetDateForUseInSQLStatements itself.
        strImerominiaKataxwrisis = objDtF.GetDateForUseInSQLStatements(Me.ImerominiaKataxwrisis)

        ' The ID is assigned before the statement is built, so the object keeps the new key after
        ' the insert.
        Me.ID = objDB.GetNewID

        strSQL = "INSERT INTO PromitheftiXrewseis(ID,ParalaviID,ImerominiaKataxwrisis,Poso,Notes,HostID) VALUES (" & _
                 "'" & Me.ID & "'," & _
                 "'" & DataFunctions.GetStrForSQL(Me.ParalaviID) & "'," & _
                 strImerominiaKataxwrisis & "," & _
                 objDtF.GetDblForSQL(Me.Poso) & "," & _
                 "'" & DataFunctions.GetStrForSQL(Notes) & "','" & DataFunctions.GetStrForSQL(Me.HostID) & "')"

        ExecuteSQL(strSQL)
    End Sub

    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim objDtF As New DataFunctions
        Dim strImerominiaKataxwrisis As String
        Dim strSQL As String

        ' Here the statement itself wraps the date text in quotes, around the result of
        ' getMySQLDate.
        strImerominiaKataxwrisis = DataFunctions.getMySQLDate(Me.ImerominiaKataxwrisis)

        ' ParalaviID goes through SqlId here, so Modify throws if it is empty or not a whole
        ' number, while Insert stores it as quoted text. HostID is not part of the update and
        ' keeps its stored value.
        strSQL = "Update PromitheftiXrewseis SET " & _
                 "ImerominiaKataxwrisis='" & strImerominiaKataxwrisis & "',Poso=" & _
                 objDtF.GetDblForSQL(Me.Poso) & ",Notes='" & DataFunctions.GetStrForSQL(Me.Notes) & "',ParalaviID=" & SqlId(ParalaviID) & " WHERE ID=" & SqlId(Me.ID)

        ExecuteSQL(strSQL)
    End Sub

    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim strSQL As String

        strSQL = "DELETE FROM PromitheftiXrewseis WHERE ID = " & SqlId(strID)

        ExecuteSQL(strSQL)
    End Sub

    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData
        Dim strSQL As String
        Dim rd As IDataReader

        strSQL = "SELECT * FROM PromitheftiXrewseis WHERE ID = " & SqlId(strID)

        Try
            rd = objDB.GetDataReader(strSQL)
            rd.Read()


            ' Appending "" maps DBNull columns to empty strings, so nullable columns such as Notes
            ' load as "".
            Me.ID = rd.Item("ID") & ""
            Me.HostID = rd.Item("HostID") & ""
            Me.ParalaviID = rd.Item("ParalaviID") & ""
            Me.ImerominiaKataxwrisis = rd.Item("ImerominiaKataxwrisis") & ""
            Me.Poso = rd.Item("Poso") & ""
            Me.Notes = rd.Item("Notes") & ""

        Catch ex As Exception
            Throw ex
        Finally
            If rd IsNot Nothing Then rd.Close()
        End Try
    End Sub

    Public Sub LoadObjectWithDataFromParalaviID(ByVal strParalaviID As String)
        Dim strSQL As String
        Dim rd As IDataReader

        ' Matches on ParalaviID rather than on the record's own ID.
        strSQL = "SELECT * FROM PromitheftiXrewseis WHERE ParalaviID = " & SqlId(strParalaviID)

        Try
            rd = objDB.GetDataReader(strSQL)
            ' Only the first row the reader returns is used, so further charges with the same
            ' ParalaviID are ignored.
            rd.Read()

            Me.ID = rd.Item("ID") & ""
            Me.HostID = rd.Item("HostID") & ""
            Me.ParalaviID = rd.Item("ParalaviID") & ""
            Me.ImerominiaKataxwrisis = rd.Item("ImerominiaKataxwrisis") & ""
            Me.Poso = rd.Item("Poso") & ""
            Me.Notes = rd.Item("Notes") & ""

        Catch ex As Exception
            Throw ex
        Finally
            If rd IsNot Nothing Then rd.Close()
        End Try
    End Sub

    Public Property ParalaviID() As String
        Get
            Return mstrParalaviID
        End Get
        Set(ByVal Value As String)
            mstrParalaviID = Value
        End Set
    End Property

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

    Public Function Sum(ByVal strIDPromithefti As String) As String
        Dim strSQL As String
        Dim rd As IDataReader

        ' Totals by HostID. The parameter holds that HostID value, normalised by SqlId like the
        ' other keys.
        strSQL = "SELECT SUM(Poso) FROM PromitheftiXrewseis WHERE HostID = " & SqlId(strIDPromithefti)

        Try
            rd = objDB.GetDataReader(strSQL)
            rd.Read()

            ' SUM over no matching rows yields NULL, which is reported as "0". A HostID with no
            ' charges therefore returns "0" rather than an empty value.
            If IsDBNull(rd.Item(0)) = True Then Return "0"

            ' Assigning to the function name converts the total to a String with default
            ' formatting. The Finally block still closes the reader.
            Sum = rd.Item(0)

        Catch ex As Exception
            Throw ex
        Finally
            If rd IsNot Nothing Then rd.Close()
        End Try
    End Function


    ''' <summary>
    ''' Works on the objDB argument instead of the inherited connection.
    ''' </summary>
    Public Function LipsiDescriptionYlikou(ByVal strParalaviID As String, ByVal objDB As cData) As String
        Dim rd As IDataReader
        Dim strSQL As String

        ' The inner SELECT takes the IDYlikou of the PromitheftiParageliesParalaves row whose ID
        ' is strParalaviID. The outer SELECT returns that item's Description.
        strSQL = "SELECT Description FROM PromitheftiYlika WHERE ID = (SELECT IDYlikou FROM PromitheftiParageliesParalaves WHERE ID = " & SqlId(strParalaviID) & ")"

        Try
            rd = objDB.GetDataReader(strSQL)

            rd.Read()

            Return rd.Item("Description") & ""
        Catch ex As Exception
            Throw ex
        Finally
            If rd IsNot Nothing Then rd.Close()
        End Try
    End Function

End Class
