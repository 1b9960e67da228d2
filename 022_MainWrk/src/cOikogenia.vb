''' <summary>
''' Reads and writes one row of the Oikogenies table through the cData connection given to the
''' constructor, and links other records to that row through the Members table. Prosthiki inserts a
''' row under a fresh ID, Metavoli rewrites every column of the row matching ID, Diagrafi removes
''' it, and LipsiStixeiwn fills the inherited cPerson properties from a row. AddMember writes
''' Members rows that use this object's ID as HostID, so ID must first be set by Prosthiki or
''' LipsiStixeiwn. Most text values pass through GetStrForSQL before being quoted into the SQL.
''' </summary>
Public Class cOikogenia
    Inherits cPerson
    Implements IMemberWorks

    ''' <summary>
    ''' This class keeps its own reference to the connection, set in New alongside the one handed to
    ''' cPerson; every query here goes through it.
    ''' </summary>
    Dim objDB As DataWrk.cData

    Public Sub Prosthiki()
        Dim strSQL As String

        ' The key is taken before the statement is built, so after the insert the object holds the
        ' new row's ID and can be used by Metavoli, Diagrafi or AddMember.
        ID = objDB.GetNewID
        ' VGenisi, AsfalistikoTameioID, Sistisas and VImerominiaKataxorisis are spliced in without
        ' quotes. Their text must therefore already form valid SQL values, while every other
        ' column is quoted text passed through GetStrForSQL.
        strSQL = "INSERT INTO Oikogenies(" & _
            "ID," & _
            "Onoma," & _
            "Eponimo," & _
            "Patronimo," & _
            "Dieftinsi," & _
            "NomosPerioxi," & _
            "Poli," & _
            "TK," & _
            "Fylo," & _
            "Epagelma," & _
            "Taftotita," & _
            "Genisi," & _
            "PerTil1," & _
            "PerTil2," & _
            "PerTil3," & _
            "PerTil4," & _
            "Til1," & _
            "Til2," & _
            "Til3," & _
            "Til4," & _
            "Email," & _
            "Istoselida," & _
            "AsfalistikoTameioID," & _
            "Sistisas," & _
            "ImerominiaKataxorisis," & _
            "Simioseis" & _
            ") VALUES ('" & _
                ID & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Onoma) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Eponimo) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Patronimo) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Dieftinsi) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(NomosPerioxi) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Poli) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(TK) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Fylo) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Epagelma) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Taftotita) & "'," & _
                VGenisi & ",'" & _
                DataWrk.DataFunctions.GetStrForSQL(PerTil1) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(PerTil2) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(PerTil3) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(PerTil4) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Til1) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Til2) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Til3) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Til4) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(EMail) & "','" & _
                DataWrk.DataFunctions.GetStrForSQL(Istoselida) & "'," & _
                AsfalistikoTameioID & "," & _
                Sistisas & "," & _
                VImerominiaKataxorisis & ",'" & _
                DataWrk.DataFunctions.GetStrForSQL(Simioseis) & _
            "')"

        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Diagrafi()
        Dim strSQL As String

        ' Deletes by the object's current ID with no parsing step, so ID must hold plain numeric
        ' text. The properties themselves are kept after the row is gone.
        strSQL = "DELETE FROM Oikogenies WHERE ID = " & ID
        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Metavoli()
        Dim strSQL As String

        ' Here AsfalistikoTameioID and Sistisas are quoted and escaped, while in Prosthiki they go
        ' in bare. Genisi and ImerominiaKataxorisis are again written from VGenisi and
        ' VImerominiaKataxorisis without quotes.
        strSQL = "UPDATE Oikogenies SET " & _
        "Onoma='" & DataWrk.DataFunctions.GetStrForSQL(Onoma) & "'," & _
        "Eponimo='" & DataWrk.DataFunctions.GetStrForSQL(Eponimo) & "'," & _
        "Patronimo='" & DataWrk.DataFunctions.GetStrForSQL(Patronimo) & "'," & _
        "Dieftinsi='" & DataWrk.DataFunctions.GetStrForSQL(Dieftinsi) & "'," & _
        "NomosPerioxi='" & DataWrk.DataFunctions.GetStrForSQL(NomosPerioxi) & "'," & _
        "Poli='" & DataWrk.DataFunctions.GetStrForSQL(Poli) & "'," & _
        "TK='" & DataWrk.DataFunctions.GetStrForSQL(TK) & "'," & _
        "Fylo='" & DataWrk.DataFunctions.GetStrForSQL(Fylo) & "'," & _
        "Epagelma='" & DataWrk.DataFunctions.GetStrForSQL(Epagelma) & "'," & _
        "Taftotita='" & DataWrk.DataFunctions.GetStrForSQL(Taftotita) & "'," & _
        "Genisi=" & VGenisi & "," & _
        "PerTil1='" & DataWrk.DataFunctions.GetStrForSQL(PerTil1) & "'," & _
        "PerTil2='" & DataWrk.DataFunctions.GetStrForSQL(PerTil2) & "'," & _
        "PerTil3='" & DataWrk.DataFunctions.GetStrForSQL(PerTil3) & "'," & _
        "PerTil4='" & DataWrk.DataFunctions.GetStrForSQL(PerTil4) & "'," & _
        "Til1='" & DataWrk.DataFunctions.GetStrForSQL(Til1) & "'," & _
        "Til2='" & DataWrk.DataFunctions.GetStrForSQL(Til2) & "'," & _
        "Til3='" & DataWrk.DataFunctions.GetStrForSQL(Til3) & "'," & _
        "Til4='" & DataWrk.DataFunctions.GetStrForSQL(Til4) & "'," & _
        "Email='" & DataWrk.DataFunctions.GetStrForSQL(EMail) & "'," & _
        "Istoselida='" & DataWrk.DataFunctions.GetStrForSQL(Istoselida) & "'," & _
        "AsfalistikoTameioID='" & DataWrk.DataFunctions.GetStrForSQL(AsfalistikoTameioID) & "'," & _
        "Sistisas='" & DataWrk.DataFunctions.GetStrForSQL(Sistisas) & "'," & _
        "ImerominiaKataxorisis=" & VImerominiaKataxorisis & "," & _
        "Simioseis='" & DataWrk.DataFunctions.GetStrForSQL(Simioseis) & "' " & _
        "WHERE ID=" & ID

        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub LipsiStixeiwn(ByVal strID As String)
        Dim strSQL As String
        Dim objDR As IDataReader

        ' strID is placed into the SQL exactly as given, so it must be numeric text for the WHERE
        ' clause to match.
        strSQL = "SELECT * FROM Oikogenies WHERE ID = " & strID
        Try
            objDR = objDB.GetDataReader(strSQL)
            ' The result of Read is not checked, so the row is assumed to exist. String.Concat
            ' below turns DBNull columns into empty strings.
            objDR.Read()

            Onoma = String.Concat(objDR("Onoma"))
            Eponimo = String.Concat(objDR("Eponimo"))
            AsfalistikoTameioID = String.Concat(objDR("AsfalistikoTameioID"))
            Dieftinsi = String.Concat(objDR("Dieftinsi"))
            ' The Email column feeds the EMail property.
            EMail = String.Concat(objDR("Email"))
            Epagelma = String.Concat(objDR("Epagelma"))
            Fylo = String.Concat(objDR("Fylo"))
            ' The loaded values go into Genisi and ImerominiaKataxorisis, whereas Prosthiki and
            ' Metavoli write VGenisi and VImerominiaKataxorisis.
            Genisi = String.Concat(objDR("Genisi"))
            ID = String.Concat(objDR("ID"))
            ImerominiaKataxorisis = String.Concat(objDR("ImerominiaKataxorisis"))
            Istoselida = String.Concat(objDR("Istoselida"))
            NomosPerioxi = String.Concat(objDR("NomosPerioxi"))
            Patronimo = String.Concat(objDR("Patronimo"))
            PerTil1 = String.Concat(objDR("PerTil1"))
            PerTil2 = String.Concat(objDR("PerTil2"))
            PerTil3 = String.Concat(objDR("PerTil3"))
            PerTil4 = String.Concat(objDR("PerTil4"))
            Poli = String.Concat(objDR("Poli"))
            Simioseis = String.Concat(objDR("Simioseis"))
            Sistisas = String.Concat(objDR("Sistisas"))
            Taftotita = String.Concat(objDR("Taftotita"))
            Til1 = String.Concat(objDR("Til1"))
            Til2 = String.Concat(objDR("Til2"))
            Til3 = String.Concat(objDR("Til3"))
            Til4 = String.Concat(objDR("Til4"))
            TK = String.Concat(objDR("TK"))
        Catch ex As Exception
            Throw ex
        Finally
            ' objDR stays Nothing if GetDataReader threw. Otherwise the reader is closed on both
            ' paths.
            If objDR IsNot Nothing Then objDR.Close()
        End Try
    End Sub


    Public Sub New(ByVal objDataWrkcData As DataWrk.cData)
        ' The base class receives the same connection that this class stores in objDB.
        MyBase.New(objDataWrkcData)
        objDB = objDataWrkcData
    End Sub
    Public Sub AddMember(ByVal strMemberID As String, ByVal enumHost As modEnums.Hosts) Implements IMemberWorks.AddMember
        Dim strSQL As String

        ' MemberID and HostID are the raw strMemberID and this object's ID, unquoted. Both CType
        ' of an enum to String and & applied to an enum yield its numeric value, so MemberType and
        ' HostType are stored as numbers, and HostType is always the value of Hosts.Oikogenia.
        strSQL = "INSERT INTO Members(MemberID,MemberType,HostID,HostType) " & _
                                "VALUES (" & strMemberID & _
                                            "," & CType(enumHost, String) & _
                                            "," & ID & _
                                            "," & modEnums.Hosts.Oikogenia & ")"
        objDB.ExecuteSQL(strSQL)

    End Sub

    Public Function GetAvailableMembers(ByVal enumHost As modEnums.Hosts) As System.Data.DataSet Implements IMemberWorks.GetAvailableMembers
        Dim ds As DataSet

        ' Only Hosts.Asthenis is handled: it returns every row of Astheneis, with no check against
        ' Members. For any other value ds is never assigned, so Nothing is returned.
        Select Case enumHost
            Case modEnums.Hosts.Asthenis
                ds = objDB.GetDataSet("SELECT * FROM Astheneis")
        End Select

        Return ds

    End Function
End Class
