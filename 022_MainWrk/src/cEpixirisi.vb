Option Explicit On

Imports DataWrk

''' <summary>
''' Business record stored in the Epixiriseis table, with its contact fields inherited from cPerson;
''' each data method builds its SQL as text and runs it through objDB.
''' </summary>
Public Class cEpixirisi
    Inherits cPerson
    Implements IMemberWorks

    Private objDB As cData

    Private mstrEpixirisi As String

    Private mstrYpefthinos As String
    Private mstrDOY As String

    ''' <summary>
    ''' A new ID is assigned before the SQL is built, so ID changes even if the insert then fails.
    ''' Text values pass through GetStrForSQL and are quoted, but VImerominiaKataxorisis is inserted
    ''' unquoted and must already be a valid SQL literal.
    ''' </summary>
    Public Sub Prosthiki()
        Dim dfCleanData As DataFunctions = New DataFunctions
        ID = objDB.GetNewID
        Dim strSQL As String = "INSERT INTO Epixiriseis(ID,Epixirisi,Epagelma,Ypefthinos,Dieftinsi,NomosPerioxi,Poli,TK,PerTil1,PerTil2,PerTil3,PerTil4,Til1,Til2,Til3,Til4,Email,Istoselida,AFM,DOY,Sistisas,ImerominiaKataxorisis,Simioseis) VALUES ('" & _
                                ID & "','" & dfCleanData.GetStrForSQL(Epixirisi) & "','" & _
                                dfCleanData.GetStrForSQL(Epagelma) & "','" & dfCleanData.GetStrForSQL(Ypefthinos) & "','" & _
                                dfCleanData.GetStrForSQL(Dieftinsi) & "','" & dfCleanData.GetStrForSQL(NomosPerioxi) & "','" & _
                                dfCleanData.GetStrForSQL(Poli) & "','" & dfCleanData.GetStrForSQL(TK) & "','" & _
                                dfCleanData.GetStrForSQL(PerTil1) & "','" & dfCleanData.GetStrForSQL(PerTil2) & "','" & _
                                dfCleanData.GetStrForSQL(PerTil3) & "','" & dfCleanData.GetStrForSQL(PerTil4) & "','" & _
                                dfCleanData.GetStrForSQL(Til1) & "','" & dfCleanData.GetStrForSQL(Til2) & "','" & _
                                dfCleanData.GetStrForSQL(Til3) & "','" & dfCleanData.GetStrForSQL(Til4) & "','" & _
                                dfCleanData.GetStrForSQL(EMail) & "','" & dfCleanData.GetStrForSQL(Istoselida) & "','" & dfCleanData.GetStrForSQL(AFM) & "','" & _
                                dfCleanData.GetStrForSQL(DOY) & "','" & dfCleanData.GetStrForSQL(Sistisas) & "'," & VImerominiaKataxorisis & _
                                ",'" & dfCleanData.GetStrForSQL(Simioseis) & "')"

        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by the current ID, which is added to the SQL unquoted.
    ''' </summary>
    Public Sub Diagrafi()
        Dim strSQL As String = "DELETE FROM Epixiriseis WHERE ID = " & ID

        Try
            objDB.ExecuteSQL(strSQL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes every column except ID from the current properties. It uses the same column set as
    ''' Prosthiki and LipsiStixeiwn, so a new column has to be added to all three.
    ''' </summary>
    Public Sub Metavoli()
        Dim dfCleanData As DataFunctions = New DataFunctions
        Dim strSQL As String = "UPDATE Epixiriseis SET " & _
            "Epixirisi='" & dfCleanData.GetStrForSQL(Epixirisi) & "'," & _
            "Ypefthinos='" & dfCleanData.GetStrForSQL(Ypefthinos) & "'," & _
            "DOY='" & dfCleanData.GetStrForSQL(DOY) & "'," & _
            "Dieftinsi='" & dfCleanData.GetStrForSQL(Dieftinsi) & "'," & _
            "NomosPerioxi='" & dfCleanData.GetStrForSQL(NomosPerioxi) & "'," & _
            "Poli='" & dfCleanData.GetStrForSQL(Poli) & "'," & _
            "TK='" & dfCleanData.GetStrForSQL(TK) & "'," & _
            "AFM='" & dfCleanData.GetStrForSQL(AFM) & "'," & _
            "Epagelma='" & dfCleanData.GetStrForSQL(Epagelma) & "'," & _
            "PerTil1='" & dfCleanData.GetStrForSQL(PerTil1) & "'," & _
            "PerTil2='" & dfCleanData.GetStrForSQL(PerTil2) & "'," & _
            "PerTil3='" & dfCleanData.GetStrForSQL(PerTil3) & "'," & _
            "PerTil4='" & dfCleanData.GetStrForSQL(PerTil4) & "'," & _
            "Til1='" & dfCleanData.GetStrForSQL(Til1) & "'," & _
            "Til2='" & dfCleanData.GetStrForSQL(Til2) & "'," & _
            "Til3='" & dfCleanData.GetStrForSQL(Til3) & "'," & _
            "Til4='" & dfCleanData.GetStrForSQL(Til4) & "'," & _
            "Email='" & dfCleanData.GetStrForSQL(EMail) & "'," & _
            "Istoselida='" & dfCleanData.GetStrForSQL(Istoselida) & "'," & _
            "Sistisas='" & dfCleanData.GetStrForSQL(Sistisas) & "'," & _
            "ImerominiaKataxorisis=" & VImerominiaKataxorisis & "," & _
            "Simioseis='" & dfCleanData.GetStrForSQL(Simioseis) & "' WHERE ID=" & ID
        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Only the first row is read. Each "&amp; """ turns a DBNull into an empty string. If no row
    ''' matches, the first Item access throws; the Finally block closes the reader before the
    ''' exception leaves.
    ''' </summary>
    Public Sub LipsiStixeiwn(ByVal strID As String)

        Dim rs As IDataReader

        Dim strSQL As String = "SELECT * FROM Epixiriseis WHERE ID = " & strID

        Try

            rs = objDB.GetDataReader(strSQL)

            rs.Read()

            Epixirisi = rs.Item("Epixirisi") & ""
            Ypefthinos = rs.Item("Ypefthinos") & ""
            DOY = rs.Item("DOY") & ""
            AFM = rs.Item("AFM") & ""
            Dieftinsi = rs.Item("Dieftinsi") & ""
            EMail = rs.Item("Email") & ""
            Epagelma = rs.Item("Epagelma") & ""
            ID = rs.Item("ID") & ""
            ' The date is read back as text into ImerominiaKataxorisis, while inserts and updates
            ' write VImerominiaKataxorisis.
            ImerominiaKataxorisis = rs.Item("ImerominiaKataxorisis") & ""
            Istoselida = rs.Item("Istoselida") & ""
            NomosPerioxi = rs.Item("NomosPerioxi") & ""
            PerTil1 = rs.Item("PerTil1") & ""
            PerTil2 = rs.Item("PerTil2") & ""
            PerTil3 = rs.Item("PerTil3") & ""
            PerTil4 = rs.Item("PerTil4") & ""
            Poli = rs.Item("Poli") & ""
            Simioseis = rs.Item("Simioseis") & ""
            Sistisas = rs.Item("Sistisas") & ""
            Til1 = rs.Item("Til1") & ""
            Til2 = rs.Item("Til2") & ""
            Til3 = rs.Item("Til3") & ""
            Til4 = rs.Item("Til4") & ""
            TK = rs.Item("TK") & ""

        Catch ex As Exception
            Throw ex
        Finally
            If rs IsNot Nothing Then rs.Close()

        End Try
    End Sub

    Public Property Epixirisi() As String
        Get
            Return mstrEpixirisi
        End Get
        Set(ByVal value As String)
            mstrEpixirisi = value
        End Set
    End Property

    Public Property Ypefthinos() As String
        Get
            Return mstrYpefthinos
        End Get
        Set(ByVal value As String)
            mstrYpefthinos = value
        End Set
    End Property

    Public Property DOY() As String
        Get
            Return mstrDOY
        End Get
        Set(ByVal value As String)
            mstrDOY = value
        End Set
    End Property

    Public Sub New(ByVal objDataWrkcData As cData)
        MyBase.New(objDataWrkcData)

        objDB = objDataWrkcData

    End Sub

    ''' <summary>
    ''' Links a member to this business in Members. MemberType is the given host kind and HostType
    ''' is always Epixirisi. HostID is the current ID, so Prosthiki or LipsiStixeiwn must have set
    ''' ID first.
    ''' </summary>
    Public Sub AddMember(ByVal strMemberID As String, ByVal enumHost As modEnums.Hosts) Implements IMemberWorks.AddMember
        Dim strSQL As String

        strSQL = "INSERT INTO Members(MemberID,MemberType,HostID,HostType) VALUES (" + _
                strMemberID + "," + CStr(enumHost) + "," + ID + "," + CStr(modEnums.Hosts.Epixirisi) + ")"

        objDB.ExecuteSQL(strSQL)

    End Sub

    ''' <summary>
    ''' Only Asthenis is handled and returns every row of Astheneis; any other host kind returns
    ''' Nothing.
    ''' </summary>
    Public Function GetAvailableMembers(ByVal enumHost As modEnums.Hosts) As System.Data.DataSet Implements IMemberWorks.GetAvailableMembers

        Select Case enumHost
            Case modEnums.Hosts.Asthenis
                GetAvailableMembers = objDB.GetDataSet("SELECT * FROM Astheneis")
        End Select

    End Function

End Class
