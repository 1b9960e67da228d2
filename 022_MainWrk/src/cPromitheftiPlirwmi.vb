Imports DataWrk

''' <summary>
''' Payment records for a supplier are kept in PromitheftiPlirwmes and tied to the supplier through
''' HostID. objDB must be set before any method is used.
''' </summary>
Public Class cPromitheftiPlirwmi
    Inherits InheritedPlirwmes
    Implements IObjectDataWorks

    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim objDataFunctions As New DataFunctions
        Dim strSQL As String
        Dim strImerominia As String

        strImerominia = objDataFunctions.GetDateForUseInSQLStatements(ImerominiaKataxwrisis)

        ' A new ID is taken from objDB on each Insert and kept in ID, so a later Modify on the
        ' same object updates the row just written.
        ID = objDB.GetNewID

        strSQL = "INSERT INTO PromitheftiPlirwmes(ID,ImerominiaKataxwrisis,Poso,Notes,HostID) VALUES ('" & ID & "'," & strImerominia & "," & objDataFunctions.GetDblForSQL(Poso) & ",'" & DataFunctions.GetStrForSQL(Notes) & "','" & HostID & "')"

        ExecuteSQL(strSQL)
    End Sub

    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim objDataFunctions As New DataFunctions
        Dim strSQL As String
        Dim strImerominia As String

        strImerominia = objDataFunctions.GetDateForUseInSQLStatements(ImerominiaKataxwrisis)

        ' HostID is not in the SET list, so Modify cannot move a payment to another supplier. The
        ' row is found by the current ID.
        strSQL = "Update PromitheftiPlirwmes SET ImerominiaKataxwrisis=" & strImerominia & ",Poso=" & objDataFunctions.GetDblForSQL(Poso) & ",Notes='" & DataFunctions.GetStrForSQL(Notes) & "' WHERE ID=" & ID

        ExecuteSQL(strSQL)
    End Sub

    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim strSQL As String

        ' SqlId throws on non-integer text, so no statement runs for a bad strID.
        strSQL = "DELETE FROM PromitheftiPlirwmes WHERE ID = " & SqlId(strID)

        ExecuteSQL(strSQL)
    End Sub

    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData
        Dim objDataReader As IDataReader = Nothing
        Dim strSQL As String

        strSQL = "SELECT * FROM PromitheftiPlirwmes WHERE ID = " & SqlId(strID)

        Try
            objDataReader = objDB.GetDataReader(strSQL)
            ' Expects strID to match an existing row, since the columns are read right after Read.
            objDataReader.Read()
            ID = objDataReader("ID") & ""
            HostID = objDataReader("HostID") & ""
            ' Unlike the order records, the date is kept as the reader's text without
            ' reformatting. Appending an empty string turns NULL columns into empty strings.
            ImerominiaKataxwrisis = objDataReader("ImerominiaKataxwrisis") & ""
            Poso = objDataReader("Poso") & ""
            Notes = objDataReader("Notes") & ""
        Catch ex As Exception
            Throw ex
        Finally
            If objDataReader IsNot Nothing Then objDataReader.Close()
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

    Public Function Sum(ByVal strIDPromithefti As String) As String
        Dim objDataReader As IDataReader = Nothing
        Dim strSQL As String

        ' Totals every payment stored under one supplier's HostID.
        strSQL = "SELECT SUM(Poso) FROM PromitheftiPlirwmes WHERE HostID = " & SqlId(strIDPromithefti)

        Try
            objDataReader = objDB.GetDataReader(strSQL)
            objDataReader.Read()
            ' SUM over no rows yields NULL, which is returned as "0". Otherwise CStr formats the
            ' total using the current culture.
            If IsDBNull(objDataReader.Item(0)) Then
                Sum = "0"
                Exit Function
            End If
            Sum = CStr(objDataReader.Item(0))
        Catch ex As Exception
            Throw ex
        Finally
            If objDataReader IsNot Nothing Then objDataReader.Close()
        End Try
    End Function

End Class
