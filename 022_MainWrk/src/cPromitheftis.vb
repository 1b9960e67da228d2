Imports DataWrk

''' <summary>
''' Supplier master data is stored in the Promitheftes table, with most contact fields inherited
''' from cPerson. Every database call goes through the objDB passed to the constructor.
''' </summary>
Public Class cPromitheftis
    Inherits cPerson
    Private mstrPromitheftis As String

    ''' <summary>
    ''' Set only by the constructor; nothing in this class replaces it afterwards.
    ''' </summary>
    Dim objDB As cData

    ''' <summary>
    ''' Supplier name, written to and read from the Promitheftis column.
    ''' </summary>
    Public Property Promitheftis() As String
        Get
            Promitheftis = mstrPromitheftis
        End Get
        Set(ByVal Value As String)
            mstrPromitheftis = Value
        End Set
    End Property

    Public Sub Prosthiki()
        Dim objDataFunctions As New DataFunctions
        Dim strSQL As String

        ' The new ID is kept in ID, so the same object can be passed straight to Metavoli or
        ' diagrafi afterwards.
        ID = objDB.GetNewID

        ' Every text field is escaped with GetStrForSQL and quoted. VImerominiaKataxorisis alone
        ' is placed without quotes, exactly as that property returns it. AFM and
        ' LogariasmosTrapezas map to the Afm and ArLogariasmou columns.
        strSQL = "INSERT INTO Promitheftes(ID,Promitheftis,Dieftinsi,NomosPerioxi,Poli,TK,PerTil1,PerTil2,PerTil3,PerTil4,Til1,Til2,Til3,Til4,Email,Istoselida,ImerominiaKataxorisis,Simioseis,Afm,ArLogariasmou,Trapeza) VALUES ('" & ID & "','" & DataFunctions.GetStrForSQL(Promitheftis) & "','" & DataFunctions.GetStrForSQL(Dieftinsi) & "','" & DataFunctions.GetStrForSQL(NomosPerioxi) & "','" & DataFunctions.GetStrForSQL(Poli) & "','" & DataFunctions.GetStrForSQL(TK) & "','" & DataFunctions.GetStrForSQL(PerTil1) & "','" & DataFunctions.GetStrForSQL(PerTil2) & "','" & DataFunctions.GetStrForSQL(PerTil3) & "','" & DataFunctions.GetStrForSQL(PerTil4) & "','" & DataFunctions.GetStrForSQL(Til1) & "','" & DataFunctions.GetStrForSQL(Til2) & "','" & DataFunctions.GetStrForSQL(Til3) & "','" & DataFunctions.GetStrForSQL(Til4) & "','" & DataFunctions.GetStrForSQL(EMail) & "','" & DataFunctions.GetStrForSQL(Istoselida) & "'," & VImerominiaKataxorisis & ",'" & DataFunctions.GetStrForSQL(Simioseis) & "','" & DataFunctions.GetStrForSQL(AFM) & "','" & DataFunctions.GetStrForSQL(LogariasmosTrapezas) & "','" & DataFunctions.GetStrForSQL(Trapeza) & "')"

        ExecuteSQL(strSQL)
    End Sub

    Public Sub Metavoli()
        Dim objDataFunctions As New DataFunctions
        Dim strSQL As String

        ' Rewrites every column except ID for the row whose ID the object holds. All properties
        ' must be filled first, for example by LipsiStixeiwn, or unset fields overwrite the stored
        ' values with empty text.
        strSQL = "UPDATE Promitheftes SET Promitheftis='" & DataFunctions.GetStrForSQL(Promitheftis) & "',Dieftinsi='" & DataFunctions.GetStrForSQL(Dieftinsi) & "',NomosPerioxi='" & DataFunctions.GetStrForSQL(NomosPerioxi) & "',Poli='" & DataFunctions.GetStrForSQL(Poli) & "',TK='" & DataFunctions.GetStrForSQL(TK) & "',PerTil1='" & DataFunctions.GetStrForSQL(PerTil1) & "',PerTil2='" & DataFunctions.GetStrForSQL(PerTil2) & "',PerTil3='" & DataFunctions.GetStrForSQL(PerTil3) & "',PerTil4='" & DataFunctions.GetStrForSQL(PerTil4) & "',Til1='" & DataFunctions.GetStrForSQL(Til1) & "',Til2='" & DataFunctions.GetStrForSQL(Til2) & "',Til3='" & DataFunctions.GetStrForSQL(Til3) & "',Til4='" & DataFunctions.GetStrForSQL(Til4) & "',Email='" & DataFunctions.GetStrForSQL(EMail) & "',Istoselida='" & DataFunctions.GetStrForSQL(Istoselida) & "',ImerominiaKataxorisis=" & VImerominiaKataxorisis & ",Simioseis='" & DataFunctions.GetStrForSQL(Simioseis) & "',Afm='" & DataFunctions.GetStrForSQL(AFM) & "',ArLogariasmou='" & DataFunctions.GetStrForSQL(LogariasmosTrapezas) & "',Trapeza='" & DataFunctions.GetStrForSQL(Trapeza) & "' WHERE ID=" & ID

        ExecuteSQL(strSQL)
    End Sub

    Public Sub diagrafi()
        Dim strSQL As String

        ' Removes only the supplier row and leaves rows in the related tables.
        ' DiagrafiPromitheftiKaiSxetikwnEgrafwn deletes those as well.
        strSQL = "DELETE FROM Promitheftes WHERE ID = " & ID

        ExecuteSQL(strSQL)
    End Sub

    Public Sub DiagrafiPromitheftiKaiSxetikwnEgrafwn(ByVal strPromitheftiID As String)
        ' An upper bound of 4 gives five slots, one for each statement below.
        Dim strSQL(4) As String
        Try
            ' The ID is checked once here, so text that is not an integer throws before any delete
            ' is built.
            strPromitheftiID = SqlId(strPromitheftiID)
            ' Rows that reference the supplier by HostID or IDPromithefti are deleted first and
            ' the Promitheftes row last, and ExecuteSQLArray receives the statements in this
            ' order.
            strSQL(0) = "DELETE FROM PromitheftiPlirwmes WHERE HostID = " & strPromitheftiID
            strSQL(1) = "DELETE FROM PromitheftiXrewseis WHERE HostID = " & strPromitheftiID
            strSQL(2) = "DELETE FROM PromitheftiParageliesParalaves WHERE IDPromithefti = " & strPromitheftiID
            strSQL(3) = "DELETE FROM PromitheftiYlika WHERE IDPromithefti = " & strPromitheftiID
            strSQL(4) = "DELETE FROM Promitheftes WHERE ID = " & strPromitheftiID

            objDB.ExecuteSQLArray(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' This is the single-statement path used by Prosthiki, Metavoli and diagrafi. Errors from
    ''' objDB are rethrown to the caller.
    ''' </summary>
    Private Sub ExecuteSQL(ByVal strSQL As String)
        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Shared Function SqlId(ByVal Value As String) As String
        Return Long.Parse(Value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub LipsiStixeiwn(ByVal strID As String)
        Dim objDataReader As IDataReader = Nothing
        Dim strSQL As String
        ' SqlId throws on non-integer text before any query runs.
        strSQL = "SELECT * FROM Promitheftes WHERE ID = " & SqlId(strID)
        Try
            objDataReader = objDB.GetDataReader(strSQL)
            ' Expects strID to match an existing row, since the columns are read right after Read.
            ' Appending an empty string turns NULL columns into empty strings.
            objDataReader.Read()
            Promitheftis = objDataReader("Promitheftis") & ""
            Dieftinsi = objDataReader("Dieftinsi") & ""
            EMail = objDataReader("Email") & ""
            ID = objDataReader("ID") & ""
            ' The date is loaded into ImerominiaKataxorisis, while Prosthiki and Metavoli write
            ' VImerominiaKataxorisis.
            ImerominiaKataxorisis = objDataReader("ImerominiaKataxorisis") & ""
            Istoselida = objDataReader("Istoselida") & ""
            NomosPerioxi = objDataReader("NomosPerioxi") & ""
            PerTil1 = objDataReader("PerTil1") & ""
            PerTil2 = objDataReader("PerTil2") & ""
            PerTil3 = objDataReader("PerTil3") & ""
            PerTil4 = objDataReader("PerTil4") & ""
            Poli = objDataReader("Poli") & ""
            Simioseis = objDataReader("Simioseis") & ""
            Til1 = objDataReader("Til1") & ""
            Til2 = objDataReader("Til2") & ""
            Til3 = objDataReader("Til3") & ""
            Til4 = objDataReader("Til4") & ""
            TK = objDataReader("TK") & ""
            AFM = objDataReader("Afm") & ""
            LogariasmosTrapezas = objDataReader("ArLogariasmou") & ""
            Trapeza = objDataReader("Trapeza") & ""
        Catch ex As Exception
            Throw ex
        Finally
            If objDataReader IsNot Nothing Then objDataReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The connection object passed here serves every read and write of this instance, so it must
    ''' not be Nothing when a data method is called.
    ''' </summary>
    Sub New(ByVal oobjDB As cData)
        objDB = oobjDB
    End Sub

End Class
