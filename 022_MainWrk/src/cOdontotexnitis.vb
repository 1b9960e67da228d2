Imports GenLib.cDataWrksString
Imports GenLib.datafunc
Imports DataWrk

''' <summary>
''' Reads and writes a single row of Odontotexnites. Most contact properties come from cPerson; the
''' class adds the Odontotexnitis name and a database handle.
''' </summary>
Public Class cOdontotexnitis
    Inherits cPerson
    Dim mstrOdontotexnitis As String
    ''' <summary>
    ''' Set only by the constructor. Every data method calls through it, so it must not be Nothing.
    ''' </summary>
    Dim objDB As DataWrk.cData

    Public Property Odontotexnitis() As String
        Get
            Return mstrOdontotexnitis
        End Get
        Set(ByVal Value As String)
            mstrOdontotexnitis = Value
        End Set
    End Property

    ''' <summary>
    ''' Prosthiki assigns a fresh ID and inserts every column. Text fields go through GetStrForSQL
    ''' inside quotes. VImerominiaKataxorisis is written without quotes, so it has to supply its own
    ''' literal. The property names AFM and LogariasmosTrapezas map to the columns Afm and
    ''' ArLogariasmou.
    ''' </summary>
    Public Sub Prosthiki()
        Dim dtwr As New DataWrk.DataFunctions
        Me.ID = Me.objDB.GetNewID
        Dim strSQL As String
        strSQL = "INSERT INTO Odontotexnites(ID,Odontotexnitis,Dieftinsi,NomosPerioxi,Poli,TK,PerTil1,PerTil2,PerTil3,PerTil4,Til1,Til2,Til3,Til4,Email,Istoselida,ImerominiaKataxorisis,Simioseis,Afm,ArLogariasmou,Trapeza) VALUES ('" & _
                    Me.ID & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.Odontotexnitis) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.Dieftinsi) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.NomosPerioxi) & "','" & _
                    DataWrk.DataFunctions.GetStrForSQL(Me.Poli) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.TK) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.PerTil1) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.PerTil2) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.PerTil3) & "','" & _
                    DataWrk.DataFunctions.GetStrForSQL(Me.PerTil4) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.Til1) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.Til2) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.Til3) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.Til4) & "','" & _
                    DataWrk.DataFunctions.GetStrForSQL(Me.EMail) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.Istoselida) & "'," & Me.VImerominiaKataxorisis & ",'" & DataWrk.DataFunctions.GetStrForSQL(Me.Simioseis) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.AFM) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.LogariasmosTrapezas) & "','" & DataWrk.DataFunctions.GetStrForSQL(Me.Trapeza) & "')"
        Me.ExecuteSQL(strSQL)
    End Sub

    ''' <summary>
    ''' Metavoli overwrites every column except ID, selecting the row by Me.ID. The same
    ''' property-to-column mapping as Prosthiki applies here.
    ''' </summary>
    Public Sub Metavoli()
        Dim dtwr As New DataWrk.DataFunctions
        Dim strSQL As String
        strSQL = "UPDATE Odontotexnites SET Odontotexnitis='" & DataWrk.DataFunctions.GetStrForSQL(Me.Odontotexnitis) & _
                 "',Dieftinsi='" & DataWrk.DataFunctions.GetStrForSQL(Me.Dieftinsi) & "',NomosPerioxi='" & DataWrk.DataFunctions.GetStrForSQL(Me.NomosPerioxi) & "',Poli='" & _
                 DataWrk.DataFunctions.GetStrForSQL(Me.Poli) & "',TK='" & DataWrk.DataFunctions.GetStrForSQL(Me.TK) & "',PerTil1='" & _
                 DataWrk.DataFunctions.GetStrForSQL(Me.PerTil1) & "',PerTil2='" & DataWrk.DataFunctions.GetStrForSQL(Me.PerTil2) & "',PerTil3='" & DataWrk.DataFunctions.GetStrForSQL(Me.PerTil3) & "',PerTil4='" & _
                 DataWrk.DataFunctions.GetStrForSQL(Me.PerTil4) & "',Til1='" & DataWrk.DataFunctions.GetStrForSQL(Me.Til1) & "',Til2='" & DataWrk.DataFunctions.GetStrForSQL(Me.Til2) & "',Til3='" & _
                 DataWrk.DataFunctions.GetStrForSQL(Me.Til3) & "',Til4='" & DataWrk.DataFunctions.GetStrForSQL(Me.Til4) & "',Email='" & DataWrk.DataFunctions.GetStrForSQL(Me.EMail) & "',Istoselida='" & _
                 DataWrk.DataFunctions.GetStrForSQL(Me.Istoselida) & "',ImerominiaKataxorisis=" & Me.VImerominiaKataxorisis & _
                 ",Simioseis='" & DataWrk.DataFunctions.GetStrForSQL(Me.Simioseis) & "',Afm='" & DataWrk.DataFunctions.GetStrForSQL(Me.AFM) & "',ArLogariasmou='" & DataWrk.DataFunctions.GetStrForSQL(Me.LogariasmosTrapezas) & "',Trapeza='" & DataWrk.DataFunctions.GetStrForSQL(Me.Trapeza) & "' WHERE ID=" & Me.ID
        Me.ExecuteSQL(strSQL)
    End Sub

    ''' <summary>
    ''' diagrafi removes only the Odontotexnites row. Payments, charges, orders and Ergasies rows
    ''' for this ID are left in place; DiagrafiOdontotexnitiKaiSxetikwnEgrafwn removes those as
    ''' well.
    ''' </summary>
    Public Sub diagrafi()
        Dim strSQL As String
        strSQL = "DELETE FROM Odontotexnites WHERE ID = " & Me.ID
        Me.ExecuteSQL(strSQL)
    End Sub

    Public Sub DiagrafiOdontotexnitiKaiSxetikwnEgrafwn(ByVal strOdontotexnitiID As String)
        ' An upper bound of 4 gives five slots, and each slot is filled below.
        Dim arrstrSQL(4) As String
        Try
            ' The order is payments, charges, orders and Ergasies first, with the parent
            ' Odontotexnites row last. That way no dependent rows point at a deleted parent while
            ' the batch runs.
            arrstrSQL(0) = "DELETE FROM OdontotexnitiPlirwmes WHERE HostID = " & strOdontotexnitiID
            arrstrSQL(1) = "DELETE FROM OdontotexnitiXrewseis WHERE HostID = " & strOdontotexnitiID
            arrstrSQL(2) = "DELETE FROM OdontotexnitiParageliesParalave WHERE IDPromithefti = " & strOdontotexnitiID
            arrstrSQL(3) = "DELETE FROM OdontotexnitiErgasies WHERE IDPromithefti = " & strOdontotexnitiID
            arrstrSQL(4) = "DELETE FROM Odontotexnites WHERE ID = " & strOdontotexnitiID
            ' All five statements are handed to ExecuteSQLArray in a single call rather than run
            ' one by one.
            objDB.ExecuteSQLArray(arrstrSQL)
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    Private Sub ExecuteSQL(ByVal strSQL As String)
        Try
            Me.objDB.ExecuteSQL(strSQL, Nothing)
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    ''' <summary>
    ''' LipsiStixeiwn loads every column of the row into the properties. Appending "" turns nulls
    ''' into empty strings. The columns Afm and ArLogariasmou fill AFM and LogariasmosTrapezas.
    ''' </summary>
    Public Sub LipsiStixeiwn(ByVal strID As String)
        Dim strSQL As String = "SELECT * FROM Odontotexnites WHERE ID = " & strID
        Dim rs As IDataReader
        Try
            rs = Me.objDB.GetDataReader(strSQL, Nothing)
            rs.Read()
            Me.Odontotexnitis = rs("Odontotexnitis") & ""
            Me.Dieftinsi = rs("Dieftinsi") & ""
            Me.EMail = rs("Email") & ""
            Me.ID = rs("ID") & ""
            ' The stored value fills ImerominiaKataxorisis, while Prosthiki and Metavoli write
            ' VImerominiaKataxorisis.
            Me.ImerominiaKataxorisis = rs("ImerominiaKataxorisis") & ""
            Me.Istoselida = rs("Istoselida") & ""
            Me.NomosPerioxi = rs("NomosPerioxi") & ""
            Me.PerTil1 = rs("PerTil1") & ""
            Me.PerTil2 = rs("PerTil2") & ""
            Me.PerTil3 = rs("PerTil3") & ""
            Me.PerTil4 = rs("PerTil4") & ""
            Me.Poli = rs("Poli") & ""
            Me.Simioseis = rs("Simioseis") & ""
            Me.Til1 = rs("Til1") & ""
            Me.Til2 = rs("Til2") & ""
            Me.Til3 = rs("Til3") & ""
            Me.Til4 = rs("Til4") & ""
            Me.TK = rs("TK") & ""
            Me.AFM = rs("Afm") & ""
            Me.LogariasmosTrapezas = rs("ArLogariasmou") & ""
            Me.Trapeza = rs("Trapeza") & ""
        Catch exc As Exception
            Throw exc
        Finally
            ' Closes the reader whether loading succeeded or threw.
            If Not rs Is Nothing Then rs.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The constructor is the only place objDB is assigned, so every instance is bound to the
    ''' connection object it was created with.
    ''' </summary>
    Public Sub New(ByVal oobjDB As DataWrk.cData)
        Me.objDB = oobjDB
    End Sub

End Class
