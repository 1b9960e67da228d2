Imports DataWrk
Imports GenLib.cDataWrksString
Imports GenLib.datafunc

Public Class cOdontotexnitiParageliaParalavi
    Inherits InheritedParageliaParalavi
    Implements IObjectDataWorks

    ''' <summary>
    ''' Insert takes a fresh key from objDB.GetNewID before building the statement, so the object
    ''' and the new row share the same ID afterwards. ChargeOdontotexniti reads that ID, so Insert
    ''' has to run before it.
    ''' </summary>
    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim dtwr As New DataWrk.DataFunctions
        ID = objDB.GetNewID()
        Dim strSQL As String

        ' Both date strings go into the statement without quotes around them. The text from
        ' GetDateForUseInSQLStatements therefore has to be a complete SQL literal on its own.
        Dim strImerominiaParagelias As String = dtwr.GetDateForUseInSQLStatements(Me.ImerominiaParagelias)
        Dim strImerominiaParalavis As String = dtwr.GetDateForUseInSQLStatements(Me.ImerominiaParalavis)

        ' ID and IDPromithefti are wrapped in quotes, but IDYlikou is not. Numbers pass through
        ' GetDblForSQL, the notes pass through GetStrForSQL inside quotes, and the flag is
        ' rendered by DBFace.GetBool in whatever form the database expects.
        strSQL = "INSERT INTO OdontotexnitiParageliesParalave(ID,IDPromithefti,ImerominiaParagelias,ImerominiaParalavis,IDYlikou,Posotita,Price,Simioseis,EgineParalavi,Synolo) VALUES ('" & _
                 ID & "','" & IDPromithefti & "'," & strImerominiaParagelias & "," & strImerominiaParalavis & "," & _
                 IDYlikou & "," & dtwr.GetDblForSQL(Posotita) & "," & dtwr.GetDblForSQL(Price) & ",'" & DataWrk.DataFunctions.GetStrForSQL(Simioseis) & "'," & objDB.DBFace.GetBool(EgineParalavi) & "," & dtwr.GetDblForSQL(Synolo) & ")"
        ExecuteSQL(strSQL)
    End Sub

    ''' <summary>
    ''' Modify rewrites every column except ID for the row matching the current ID. No new key is
    ''' generated here, so the object must already hold an ID from Insert or LoadObjectWithData.
    ''' </summary>
    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim dtwr As New DataWrk.DataFunctions
        Dim strSQL As String

        Dim strImerominiaParagelias As String = dtwr.GetDateForUseInSQLStatements(Me.ImerominiaParagelias)
        Dim strImerominiaParalavis As String = dtwr.GetDateForUseInSQLStatements(Me.ImerominiaParalavis)

        strSQL = "Update OdontotexnitiParageliesParalave SET IDPromithefti=" & IDPromithefti & ",ImerominiaParagelias=" & strImerominiaParagelias & ",ImerominiaParalavis=" & strImerominiaParalavis & ",IDYlikou=" & IDYlikou & _
                 ",Posotita=" & dtwr.GetDblForSQL(Posotita) & ",Price=" & dtwr.GetDblForSQL(Price) & ",Simioseis='" & DataWrk.DataFunctions.GetStrForSQL(Simioseis) & "',EgineParalavi=" & _
                 objDB.DBFace.GetBool(EgineParalavi) & ",Synolo=" & dtwr.GetDblForSQL(Synolo) & " WHERE ID=" & ID
        ExecuteSQL(strSQL)
    End Sub

    ''' <summary>
    ''' SqlId parses strID as a Long before it reaches the statement. Non-numeric text therefore
    ''' throws before any SQL is sent.
    ''' </summary>
    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim strSQL As String = "DELETE FROM OdontotexnitiParageliesParalave WHERE ID = " & SqlId(strID)
        ExecuteSQL(strSQL)
    End Sub

    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData
        Dim strSQL As String = "SELECT * FROM OdontotexnitiParageliesParalave WHERE ID = " & SqlId(strID)
        Dim dtrData As IDataReader
        Try
            dtrData = objDB.GetDataReader(strSQL, Nothing)
            dtrData.Read()
            ' Appending "" turns a DBNull column value into an empty string, so nullable text
            ' columns load as "" rather than failing.
            Me.ID = dtrData.Item("ID") & ""
            Me.IDPromithefti = dtrData.Item("IDPromithefti") & ""
            Me.ImerominiaParagelias = dtrData.Item("ImerominiaParagelias") & ""
            ' A non-empty stored date goes through CDate and then getMySQLDate. A null date stays
            ' "" and skips the conversion.
            If Me.ImerominiaParagelias <> "" Then
                Me.ImerominiaParagelias = DataWrk.DataFunctions.getMySQLDate(CDate(Me.ImerominiaParagelias))
            End If
            Me.ImerominiaParalavis = dtrData.Item("ImerominiaParalavis") & ""
            If Me.ImerominiaParalavis <> "" Then
                Me.ImerominiaParalavis = DataWrk.DataFunctions.getMySQLDate(CDate(Me.ImerominiaParalavis))
            End If
            Me.IDYlikou = dtrData.Item("IDYlikou") & ""
            Me.Posotita = dtrData.Item("Posotita") & ""
            Me.Price = dtrData.Item("Price") & ""
            Me.Simioseis = dtrData.Item("Simioseis") & ""
            Me.Synolo = dtrData.Item("Synolo") & ""
            ' This is the only field read without the "" step. A null in EgineParalavi reaches
            ' CBool directly and raises an error instead of defaulting.
            Me.EgineParalavi = CBool(dtrData.Item("EgineParalavi"))
        Catch exc As Exception
            Throw exc
        Finally
            ' The Finally block closes the reader on both the normal path and the rethrow path.
            ' The null check covers GetDataReader failing before assignment.
            If dtrData IsNot Nothing Then dtrData.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a charge row that is linked back to this record through ParalaviID and shares the
    ''' same objDB. The charge's HostID comes from IDPromithefti, its amount from Synolo, its notes
    ''' from Simioseis, and its registration date from the current time. ID must already be set, so
    ''' this runs after Insert or a load.
    ''' </summary>
    Public Sub ChargeOdontotexniti()
        Dim objOdontotexnitiXrewsi As New cOdontotexnitiXrewsi
        objOdontotexnitiXrewsi.objDB = Me.objDB
        objOdontotexnitiXrewsi.ParalaviID = ID
        objOdontotexnitiXrewsi.HostID = Me.IDPromithefti
        objOdontotexnitiXrewsi.ImerominiaKataxwrisis = DataWrk.DataFunctions.getMySQLDate(Now())
        objOdontotexnitiXrewsi.Poso = Me.Synolo
        objOdontotexnitiXrewsi.Notes = Me.Simioseis
        objOdontotexnitiXrewsi.Insert()
    End Sub

    ''' <summary>
    ''' Finds the charge that ChargeOdontotexniti created for this ID and copies only the current
    ''' Synolo into Poso. The charge's notes, date and host keep their earlier values.
    ''' </summary>
    Public Sub ChargeOdontotexnitiModify()
        Dim objOdontotexnitiXrewsi As New cOdontotexnitiXrewsi
        objOdontotexnitiXrewsi.objDB = Me.objDB
        objOdontotexnitiXrewsi.LoadObjectWithDataFromParalaviID(ID)
        objOdontotexnitiXrewsi.Poso = Me.Synolo
        objOdontotexnitiXrewsi.Modify()
    End Sub

    Private Sub ExecuteSQL(ByVal strSQL As String) Implements IObjectDataWorks.ExecuteSQL
        Try
            objDB.ExecuteSQL(strSQL, Nothing)
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    ''' <summary>
    ''' Parses with NumberStyles.Integer, which allows surrounding whitespace and a leading sign,
    ''' then reformats invariantly. For example, " 0042 " becomes "42" and "-7" stays "-7". "4.2" or
    ''' a value beyond the Long range throws.
    ''' </summary>
    Private Shared Function SqlId(ByVal Value As String) As String
        Return Long.Parse(Value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Totals Synolo for one IDPromithefti, restricted to rows whose EgineParalavi matches the
    ''' flag. The result comes back as text.
    ''' </summary>
    Public Function Sum(ByVal blnEgineParalavi As Boolean, ByVal strIDPromithefti As String) As String
        Dim strSQL As String = "SELECT SUM(Synolo) FROM OdontotexnitiParageliesParalave WHERE IDPromithefti = " & SqlId(strIDPromithefti) & " AND EgineParalavi = " & objDB.DBFace.GetBool(blnEgineParalavi)
        Dim dtrData As IDataReader
        Dim strSum As String
        Try
            dtrData = objDB.GetDataReader(strSQL, Nothing)
            dtrData.Read()
            ' SUM over zero matching rows gives NULL rather than 0, so that case is returned as
            ' "0".
            If IsDBNull(dtrData.Item(0)) Then
                ' Assigning to the function name and then calling Exit Function returns "0". The
                ' Finally block still closes the reader.
                Sum = "0"
                Exit Function
            End If
            ' CStr formats the total with the current culture, so the decimal separator depends on
            ' the machine settings.
            strSum = CStr(dtrData.Item(0))
        Catch exc As Exception
            Throw exc
        Finally
            If dtrData IsNot Nothing Then dtrData.Close()
        End Try
        Return strSum
    End Function

End Class

''' <summary>
''' Handles rows of OdontotexnitiPlirwmes using the same pattern of statement building and objDB
''' calls as the class above. Payments are tied to their owner by HostID.
''' </summary>
Public Class cOdontotexnitiPlirwmi
    Inherits InheritedPlirwmes
    Implements IObjectDataWorks

    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim dtwr As New DataWrk.DataFunctions
        Dim strSQL As String

        ' ImerominiaKataxwrisis must be text that CDate accepts; an empty value throws. Because
        ' this line runs before GetNewID, a bad date fails before a key is taken. Unlike the order
        ' dates above, this result is placed inside quotes.
        Dim strImerominia As String = DataWrk.DataFunctions.getMySQLDate(CDate(Me.ImerominiaKataxwrisis))

        ID = objDB.GetNewID()

        strSQL = "INSERT INTO OdontotexnitiPlirwmes(ID,ImerominiaKataxwrisis,Poso,Notes,HostID) VALUES ('" & _
                 ID & "','" & strImerominia & "'," & dtwr.GetDblForSQL(Poso) & ",'" & DataWrk.DataFunctions.GetStrForSQL(Notes) & _
                 "','" & Me.HostID & "')"
        ExecuteSQL(strSQL)
    End Sub

    ''' <summary>
    ''' Only the date, Poso and Notes change. HostID stays as it was at insert time.
    ''' </summary>
    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim dtwr As New DataWrk.DataFunctions
        Dim strSQL As String

        Dim strImerominia As String = DataWrk.DataFunctions.getMySQLDate(CDate(Me.ImerominiaKataxwrisis))

        strSQL = "Update OdontotexnitiPlirwmes SET ImerominiaKataxwrisis='" & strImerominia & "',Poso=" & dtwr.GetDblForSQL(Poso) & ",Notes='" & _
                 DataWrk.DataFunctions.GetStrForSQL(Notes) & "' WHERE ID=" & ID
        ExecuteSQL(strSQL)
    End Sub

    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim strSQL As String = "DELETE FROM OdontotexnitiPlirwmes WHERE ID = " & SqlId(strID)
        ExecuteSQL(strSQL)
    End Sub

    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData
        Dim strSQL As String = "SELECT * FROM OdontotexnitiPlirwmes WHERE ID = " & SqlId(strID)
        Dim dtrData As IDataReader
        Try
            dtrData = objDB.GetDataReader(strSQL, Nothing)
            dtrData.Read()
            Me.ID = dtrData.Item("ID") & ""
            Me.HostID = dtrData.Item("HostID") & ""
            ' The date is kept as raw text from the reader. Insert and Modify reparse it with
            ' CDate, so it has to stay in a CDate-readable form.
            Me.ImerominiaKataxwrisis = dtrData.Item("ImerominiaKataxwrisis") & ""
            Me.Poso = dtrData.Item("Poso") & ""
            Me.Notes = dtrData.Item("Notes") & ""
        Catch exc As Exception
            Throw exc
        Finally
            If dtrData IsNot Nothing Then dtrData.Close()
        End Try
    End Sub

    Private Sub ExecuteSQL(ByVal strSQL As String) Implements IObjectDataWorks.ExecuteSQL
        Try
            objDB.ExecuteSQL(strSQL, Nothing)
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    Private Shared Function SqlId(ByVal Value As String) As String
        Return Long.Parse(Value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Sums Poso over every payment whose HostID matches. It returns "0" when there are none,
    ''' because SUM then yields NULL.
    ''' </summary>
    Public Function Sum(ByVal strIDPromithefti As String) As String
        Dim strSQL As String = "SELECT SUM(Poso) FROM OdontotexnitiPlirwmes WHERE HostID = " & SqlId(strIDPromithefti)
        Dim dtrData As IDataReader
        Dim strSum As String
        Try
            dtrData = objDB.GetDataReader(strSQL, Nothing)
            dtrData.Read()
            If IsDBNull(dtrData.Item(0)) Then
                Sum = "0"
                Exit Function
            End If
            strSum = CStr(dtrData.Item(0))
        Catch exc As Exception
            Throw exc
        Finally
            If dtrData IsNot Nothing Then dtrData.Close()
        End Try
        Return strSum
    End Function

End Class
