' Holds cAsthenis objects in a typed CollectionBase list and reads the Astheneis table through the
' cData object set with oDB. GetAstheneisDataset copies each Astheneis row, field by field, into a
' typed ReportAstheneisDataset. Empty dates become Nothing and null photos are skipped.
' GetAstheneisMailMerge builds one SELECT that joins grouped subqueries over related tables and
' returns the single table it fills. Both query methods use the database field directly, so oDB
' must be set before either is called. The list methods only wrap the inner list and do no
' database work.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports DataWrk


Public Class cColAstheneis
    Inherits CollectionBase

    ''' <summary>
    ''' Shared by both query methods and set only through oDB; while it is Nothing, those methods
    ''' fail on their first database call.
    ''' </summary>
    Private ObjDB As DataWrk.cData
#Region " Members "

    Public Property oDB() As cData
        Get
            Return ObjDB
        End Get
        Set(ByVal Value As cData)
            ObjDB = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Public Sub Add(ByVal oAsthenis As cAsthenis)
        List.Add(oAsthenis)
    End Sub

    ''' <summary>
    ''' Sets NewInCollection to True before adding, which marks the item apart from those added with
    ''' Add, since Add leaves that flag as it was.
    ''' </summary>
    Public Sub AddNotSaved(ByVal oAsthenis As cAsthenis)
        oAsthenis.NewInCollection = True
        List.Add(oAsthenis)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cAsthenis
        Get
            Return CType(List(iIndex), cAsthenis)
        End Get

        Set(ByVal Value As cAsthenis)
            List(iIndex) = Value
        End Set
    End Property

    Public Sub Remove(ByVal iIndex As Integer)
        ' Looks the element up by index and then removes it by value; an index out of range throws
        ' from the List indexer.
        List.Remove(List(iIndex))
    End Sub

    ''' <summary>
    ''' Linear scan by ID. Only the first match is removed, and Exit Sub leaves the For Each at
    ''' once, so the list is never enumerated after it has changed. If no ID matches, the list stays
    ''' as it was.
    ''' </summary>
    Public Sub Remove(ByVal strAsthenisID As String)
        Dim AsthenisObj As cAsthenis
        For Each AsthenisObj In List
            If AsthenisObj.ID = strAsthenisID Then
                List.Remove(AsthenisObj)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads every Astheneis row through a data reader and adds one typed row per record. Any error
    ''' is rethrown, and the Finally block closes the reader whether or not the loop finished.
    ''' </summary>
    Public Function GetAstheneisDataset() As ReportAstheneisDataset

        Dim sSQL As String = "SELECT * FROM Astheneis"
        Dim dr As IDataReader
        Dim Result As New ReportAstheneisDataset
        Dim nextRecord As ReportAstheneisDataset.AstheneisRow
        Try
            dr = ObjDB.GetDataReader(sSQL, Nothing)
            While dr.Read
                nextRecord = Result.Astheneis.NewAstheneisRow
                With nextRecord
                    ' CInt, CShort and CBool are applied straight to ID, Fylo, Remind and
                    ' Reminded, so those columns need values. The text columns go through
                    ' Convert.ToString, which turns DBNull into "".
                    .ID = CInt(dr.Item("ID"))
                    .Onoma = Convert.ToString(dr.Item("Onoma"))
                    .Eponimo = Convert.ToString(dr.Item("Eponimo"))
                    .Patronimo = Convert.ToString(dr.Item("Patronimo"))
                    .Dieftinsi = Convert.ToString(dr.Item("Dieftinsi"))
                    .NomosPerioxi = Convert.ToString(dr.Item("NomosPerioxi"))
                    .Poli = Convert.ToString(dr.Item("Poli"))
                    .TK = Convert.ToString(dr.Item("TK"))
                    .Fylo = CShort(dr.Item("Fylo"))
                    .Epagelma = Convert.ToString(dr.Item("Epagelma"))
                    .Taftotita = Convert.ToString(dr.Item("Taftotita"))
                    ' A null or empty Genisi reads as "" here, so Nothing (the default Date) is
                    ' assigned instead of calling CDate on it. ImerominiaKataxorisis and
                    ' LastReminded follow the same pattern below.
                    If Convert.ToString(dr.Item("Genisi")) = "" Then
                        .Genisi = Nothing
                    Else
                        .Genisi = CDate(dr.Item("Genisi"))
                    End If
                    .PerTil1 = Convert.ToString(dr.Item("PerTil1"))
                    .PerTil2 = Convert.ToString(dr.Item("PerTil2"))
                    .PerTil3 = Convert.ToString(dr.Item("PerTil3"))
                    .PerTil4 = Convert.ToString(dr.Item("PerTil4"))
                    .Til1 = Convert.ToString(dr.Item("Til1"))
                    .Til2 = Convert.ToString(dr.Item("Til2"))
                    .Til3 = Convert.ToString(dr.Item("Til3"))
                    .Til4 = Convert.ToString(dr.Item("Til4"))
                    .Email = Convert.ToString(dr.Item("Email"))
                    .AFM = Convert.ToString(dr.Item("AFM"))
                    .Istoselida = Convert.ToString(dr.Item("Istoselida"))
                    ' The value passes through a string before CInt, so a stored 12 becomes "12"
                    ' and then 12. The column still needs a numeric value, because CInt("")
                    ' throws. RemindDays is read the same way.
                    .AsfalistikoTameioID() = CInt(Convert.ToString(dr.Item("AsfalistikoTameioID")))
                    .Sistisas = Convert.ToString(dr.Item("Sistisas"))
                    If Convert.ToString(dr.Item("ImerominiaKataxorisis")) = "" Then
                        .ImerominiaKataxorisis = Nothing
                    Else
                        .ImerominiaKataxorisis = CDate(dr.Item("ImerominiaKataxorisis"))
                    End If
                    .Simioseis = Convert.ToString(dr.Item("Simioseis"))
                    .Remind = CBool(dr.Item("Remind"))
                    .RemindDays = CInt(Convert.ToString(dr.Item("RemindDays")))
                    .Reminded = CBool(dr.Item("Reminded"))
                    If Convert.ToString(dr.Item("LastReminded")) = "" Then
                        .LastReminded = Nothing
                    Else
                        .LastReminded = CDate(dr.Item("LastReminded"))
                    End If
                    ' Photo stays unset when the column is DBNull or Nothing; otherwise the raw
                    ' value is cast to a Byte array.
                    If dr.Item("Photo") Is System.DBNull.Value Or dr.Item("Photo") Is Nothing Then
                    Else
                        .Photo = CType(dr.Item("Photo"), Byte())

                    End If

                End With

                Result.Astheneis.Rows.Add(nextRecord)

            End While
            Return Result
        Catch ex As Exception
            Throw ex
        Finally
            ' If GetDataReader threw, dr was never assigned, and this guard keeps the Finally
            ' block from raising a second error.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns one row per Astheneis record. Every LEFT JOIN keeps records with no matching rows
    ''' and leaves their joined columns null.
    ''' </summary>
    Public Function GetAstheneisMailMerge(ByVal LoadChargesAndPayments As Boolean) As DataTable
        Dim ds As DataSet
        Dim sSQL As String
        Dim oDA As System.Data.IDataAdapter

        Dim clause As String
        Dim TheJoin As String = ""
        clause = ""
        ' When LoadChargesAndPayments is False, clause and TheJoin stay "", so the {0} and {1}
        ' placeholders drop out of the query.
        If LoadChargesAndPayments Then
            ' Ends with a comma because it is spliced directly before the AsthenwnRandevou2
            ' columns. AccountBalance is charges minus payments, so 300 and 120 give 180, and it
            ' is null when either side has no rows.
            clause = "Charges2.SumOfCharges, Payments2.SumOfPayments, (Charges2.SumOfCharges-Payments2.SumOfPayments) as AccountBalance,"
            ' Each subquery groups by HostID, so it yields at most one row per host and the joins
            ' cannot repeat an Astheneis row.
            TheJoin = "LEFT JOIN (SELECT SUM(TheValue) AS SumOfCharges, HostID FROM Charges GROUP BY HostID ) AS Charges2 " & _
                    "ON Astheneis.ID = Charges2.HostID " & _
                    "LEFT JOIN ( SELECT SUM(TheValue) AS SumOfPayments, HostID FROM Payments GROUP BY HostID ) Payments2 " & _
                    "ON Astheneis.ID = Payments2.HostID "
        End If
        sSQL = String.Format("SELECT " & _
            "Astheneis.Onoma," & _
            "Astheneis.Eponimo," & _
            "Astheneis.Patronimo," & _
            "Astheneis.Dieftinsi, " & _
            "Astheneis.NomosPerioxi, " & _
            "Astheneis.Poli, " & _
            "Astheneis.TK, " & _
            "Astheneis.Fylo, " & _
            "Astheneis.Epagelma," & _
            "Astheneis.Taftotita, " & _
            "Astheneis.Genisi, " & _
            "Astheneis.PerTil1, " & _
            "Astheneis.PerTil2, " & _
            "Astheneis.PerTil3, " & _
            "Astheneis.PerTil4, " & _
            "Astheneis.Til1," & _
            "Astheneis.Til2," & _
            "Astheneis.Til3," & _
            "Astheneis.Til4," & _
            "Astheneis.Email," & _
            "Astheneis.Istoselida," & _
            "Astheneis.Sistisas," & _
            "Astheneis.Remind," & _
            "{0}" & _
            "AsthenwnRandevou2.FirstAppointment," & _
            "AsthenwnRandevou2.LastAppointment," & _
            "AsthenwnRandevou2.AppointmentsCount," & _
            "PatientTreatment2.FirstTreatmentWork," & _
            "PatientTreatment2.LastTreatmentWork," & _
            "PatientTreatment2.TreatmentWorksCount," & _
            "PerioExams2.FirstPerioExam," & _
            "PerioExams2.LastPerioExam," & _
            "PerioExams2.PerioExamsCount, " & _
            "Payments3.LastPayment, " & _
            "Charges3.LastCharge " & _
            "FROM Astheneis " & _
            "{1}" & _
            "LEFT JOIN ( SELECT MIN(Enarksi) AS FirstAppointment, MAX(Enarksi) AS LastAppointment, COUNT(ID) AS AppointmentsCount, IDAstheni FROM AsthenwnRandevou GROUP BY IDAstheni ) AS AsthenwnRandevou2 " & _
            "ON Astheneis.ID = AsthenwnRandevou2.IDAstheni " & _
            "LEFT JOIN ( SELECT MIN(DateAdded) AS FirstTreatmentWork, MAX(DateAdded) AS LastTreatmentWork, COUNT(ID) AS TreatmentWorksCount, PatientID FROM PatientTreatment GROUP BY PatientID ) AS PatientTreatment2 " & _
            "ON Astheneis.ID = PatientTreatment2.PatientID " & _
            "LEFT JOIN ( SELECT MIN(ExamDate) AS FirstPerioExam, MAX(ExamDate) AS LastPerioExam, COUNT(ID) AS PerioExamsCount, AstheniID FROM PerioExams GROUP BY AstheniID ) AS PerioExams2 " & _
            "ON Astheneis.ID = PerioExams2.AstheniID " & _
            "LEFT JOIN ( SELECT MAX(TRANSACTIONDATE) AS LastPayment, HostID FROM Payments GROUP BY HostID ) AS Payments3 " & _
            "ON Astheneis.ID = Payments3.HostID " & _
            "LEFT JOIN ( SELECT MAX(TRANSACTIONDATE) AS LastCharge, HostID FROM Charges GROUP BY HostID ) AS Charges3 " & _
            "ON Astheneis.ID = Charges3.HostID " _
            , clause, TheJoin)
        oDA = ObjDB.GetDataAdapter(sSQL)
        ds = New DataSet
        ' The DataSet starts empty, and MissingSchemaAction.Add lets Fill create the columns from
        ' the query result.
        oDA.MissingSchemaAction = MissingSchemaAction.Add
        oDA.Fill(ds)

        ' Fill puts the single result set in the first table, and only that table is returned.
        GetAstheneisMailMerge = ds.Tables(0)
    End Function
#End Region


End Class
