Imports DataWrk

''' <summary>
''' Each public data method builds one SQL statement by string concatenation and sends it through
''' objDB, which must be set before any call. ChargePromithefti and ChargePromitheftiModify then
''' copy Synolo into a cPromitheftiXrewsi row that is linked by this record's ID.
''' </summary>
Public Class cPromitheftiParageliaParalavi
    Inherits InheritedParageliaParalavi
    Implements IObjectDataWorks

    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim objDataFN As New DataFunctions
        Dim strSQL As String
        Dim strImerominiaParagelias As String
        Dim strImerominiaParalavis As String

        ' A fresh ID is taken before the statement is built and stays in ID afterwards, so
        ' ChargePromithefti can link the charge to this row only when it is called after Insert.
        ID = objDB.GetNewID
        strImerominiaParagelias = objDataFN.GetDateForUseInSQLStatements(ImerominiaParagelias)
        strImerominiaParalavis = objDataFN.GetDateForUseInSQLStatements(ImerominiaParalavis)

        ' Simioseis is escaped with GetStrForSQL and quoted, and the three IDs are quoted as
        ' given. The dates, numbers and boolean are placed exactly as their helpers return them.
        strSQL = "INSERT INTO PromitheftiParageliesParalaves(ID,IDPromithefti,ImerominiaParagelias,ImerominiaParalavis,IDYlikou,Posotita,Price,Simioseis,EgineParalavi,Synolo) VALUES ('" & ID & "','" & IDPromithefti & "'," & strImerominiaParagelias & "," & strImerominiaParalavis & ",'" & IDYlikou & "'," & objDataFN.GetDblForSQL(Posotita) & "," & objDataFN.GetDblForSQL(Price) & _
            ",'" & DataFunctions.GetStrForSQL(Simioseis) & "'," & objDB.DBFace.GetBool(EgineParalavi) & "," & objDataFN.GetDblForSQL(Synolo) & ")"

        ExecuteSQL(strSQL)

    End Sub

    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim objDataFN As New DataFunctions
        Dim strSQL As String
        Dim strImerominiaParagelias As String
        Dim strImerominiaParalavis As String

        strImerominiaParagelias = objDataFN.GetDateForUseInSQLStatements(ImerominiaParagelias)
        strImerominiaParalavis = objDataFN.GetDateForUseInSQLStatements(ImerominiaParalavis)

        ' The row is found by the current ID, which this statement never changes. IDPromithefti
        ' and IDYlikou go in unquoted here, so they need to hold numeric text.
        strSQL = "Update PromitheftiParageliesParalaves SET IDPromithefti=" & IDPromithefti & ",ImerominiaParagelias=" & strImerominiaParagelias & ",ImerominiaParalavis=" & strImerominiaParalavis & ",IDYlikou=" & IDYlikou & ",Posotita=" & objDataFN.GetDblForSQL(Posotita) & ",Price=" & objDataFN.GetDblForSQL(Price) & ",Simioseis='" & DataFunctions.GetStrForSQL(Simioseis) & "',EgineParalavi=" & objDB.DBFace.GetBool(EgineParalavi) & ",Synolo=" & objDataFN.GetDblForSQL(Synolo) & " WHERE ID=" & ID

        ExecuteSQL(strSQL)
    End Sub

    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim strSQL As String

        ' SqlId throws on text that is not a whole number, so a bad strID stops before any
        ' statement runs.
        strSQL = "DELETE FROM PromitheftiParageliesParalaves WHERE ID = " & SqlId(strID)

        ExecuteSQL(strSQL)
    End Sub

    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData
        Dim objDataReader As IDataReader = Nothing
        Dim strSQL As String

        strSQL = "SELECT * FROM PromitheftiParageliesParalaves WHERE ID = " & SqlId(strID)

        Try
            objDataReader = objDB.GetDataReader(strSQL)
            ' Expects strID to match an existing row, since the columns are read right after Read.
            objDataReader.Read()
            ' Appending an empty string turns a DBNull column into an empty string, so the string
            ' properties never receive DBNull.
            ID = objDataReader("ID") & ""
            IDPromithefti = objDataReader("IDPromithefti") & ""
            ImerominiaParagelias = objDataReader("ImerominiaParagelias") & ""
            ' Only non-empty dates are parsed with CDate and passed through getMySQLDate, so a
            ' NULL date stays empty instead of failing the conversion.
            If ImerominiaParagelias <> "" Then
                ImerominiaParagelias = DataFunctions.getMySQLDate(CDate(ImerominiaParagelias))
            End If
            ImerominiaParalavis = objDataReader("ImerominiaParalavis") & ""
            If ImerominiaParalavis <> "" Then
                ImerominiaParalavis = DataFunctions.getMySQLDate(CDate(ImerominiaParalavis))
            End If
            IDYlikou = objDataReader("IDYlikou") & ""
            Posotita = objDataReader("Posotita") & ""
            Price = objDataReader("Price") & ""
            Simioseis = objDataReader("Simioseis") & ""
            Synolo = objDataReader("Synolo") & ""
            ' This is assigned without the empty-string append, so the property gets the column
            ' value exactly as the reader returns it.
            EgineParalavi = objDataReader("EgineParalavi")
        Catch ex As Exception
            Throw ex
        Finally
            If Not objDataReader Is Nothing Then objDataReader.Close()
        End Try
    End Sub

    Public Sub ChargePromithefti()
        Dim objPromitheftiXrewsi As New cPromitheftiXrewsi

        With objPromitheftiXrewsi
            .objDB = objDB
            ' ParalaviID ties the charge to this record, and ChargePromitheftiModify uses it to
            ' find the charge again. The charge date is today's date, not the order or receipt
            ' date.
            .ParalaviID = ID
            .HostID = IDPromithefti
            .ImerominiaKataxwrisis = DataFunctions.getMySQLDate(Now.Date)
            .Poso = Synolo
            .Notes = Simioseis
            .Insert()
        End With

    End Sub

    Public Sub ChargePromitheftiModify()
        Dim objPromitheftiXrewsi As New cPromitheftiXrewsi

        With objPromitheftiXrewsi
            .objDB = objDB
            ' Only Poso is replaced. The charge's date, notes and other fields keep the values
            ' loaded from its stored row.
            .LoadObjectWithDataFromParalaviID(ID)
            .Poso = Synolo
            .Modify()
        End With
    End Sub

    Private Sub ExecuteSQL(ByVal strSQL As String) Implements IObjectDataWorks.ExecuteSQL
        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Shared Function SqlId(ByVal Value As String) As String
        ' NumberStyles.Integer allows surrounding spaces and a leading sign, so " 42 " becomes
        ' "42" and "+5" becomes "5". Text that is not an integer, or is outside the Long range,
        ' throws.
        Return Long.Parse(Value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function Sum(ByVal blnEgineParalavi As Boolean, ByVal strIDPromithefti As String) As String
        Dim objDataReader As IDataReader = Nothing
        Dim strSQL As String

        ' Sums Synolo over one supplier's rows that have the given EgineParalavi flag.
        strSQL = "SELECT SUM(Synolo) FROM PromitheftiParageliesParalaves WHERE IDPromithefti = " & SqlId(strIDPromithefti) & " AND EgineParalavi = " & objDB.DBFace.GetBool(blnEgineParalavi)


        Try
            objDataReader = objDB.GetDataReader(strSQL)
            objDataReader.Read()
            ' SUM over no matching rows gives NULL, which is reported as "0". Otherwise the total
            ' is converted with CStr, so its decimal separator follows the current culture.
            If IsDBNull(objDataReader.Item(0)) Then
                Sum = "0"
                Exit Function
            End If
            Sum = CStr(objDataReader.Item(0))
        Catch ex As Exception
            Throw ex
        Finally
            If Not objDataReader Is Nothing Then objDataReader.Close()
        End Try
    End Function

End Class
