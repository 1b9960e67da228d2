' Loads, inserts, updates and deletes patient rows in the Astheneis table through the inherited
' person properties, and queries related charges, payments, medical-history tables, invoices and
' photos. The instance methods that touch the database use objDB, the data object given to the
' constructor. Metavoli, WakeUpRandevou and Diagrafi act on the current ID, which LipsiStixeiwn or
' Prosthiki set. String IDs pass through SqlID before they are concatenated into SQL. Nullable
' columns become empty strings, -1 or fixed defaults when loaded, and those values are turned back
' into DBNull when saved.
Imports GenLib

Public Class cAsthenis
    Inherits cPerson
    ''' <summary>
    ''' Shared data object set by the constructor and also handed to the base class; every instance
    ''' query below runs through it, while the shared HasRelatedInvoice takes its own.
    ''' </summary>
    Public objDB As DataWrk.cData

    ''' <summary>
    ''' Persisted in the PAYMENT_REMIND column; LipsiStixeiwn sets it to False when that column is
    ''' null.
    ''' </summary>
    Private mblnPaymentRemind As Boolean
    ''' <summary>
    ''' Kept as text and written as is to PAYMENT_REMINDDAYS; LipsiStixeiwn loads "180" when the
    ''' column is null.
    ''' </summary>
    Private mstrPaymentRemindDays As String

    Public Property PaymentRemind() As Boolean
        Get
            Return mblnPaymentRemind
        End Get
        Set(ByVal Value As Boolean)
            mblnPaymentRemind = Value
        End Set
    End Property

    Public Property PaymentRemindDays() As String
        Get
            Return mstrPaymentRemindDays
        End Get
        Set(ByVal Value As String)
            mstrPaymentRemindDays = Value
        End Set
    End Property

#Region " Public Metods "

    ''' <summary>
    ''' Inserts the current object as a new patient row and assigns it a fresh ID, so the object can
    ''' be updated with Metavoli afterwards.
    ''' </summary>
    Public Sub Prosthiki()
        Dim oDS As DataSet
        Dim oDArow As DataRow
        Dim oDA As IDataAdapter

        Dim strSQL As String
        ' The filter ID=-1 is expected to match nothing; the query only gives the adapter the
        ' table's columns, and with AddWithKey its primary key, so a typed new row can be built.
        strSQL = "SELECT * " _
               & "FROM Astheneis " _
               & "WHERE ID=-1"

        oDA = objDB.GetDataAdapter(strSQL)
        oDS = New DataSet()
        oDA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        oDA.Fill(oDS)

        oDArow = oDS.Tables(0).NewRow
        ' The new key comes from the data layer, not from the caller, and is stored back into ID
        ' before the row is saved.
        ID = objDB.GetNewID
        oDArow("ID") = ID
        oDArow("Onoma") = Onoma
        oDArow("Eponimo") = Eponimo
        oDArow("Patronimo") = Patronimo
        oDArow("Mitronimo") = Mitronimo
        oDArow("Dieftinsi") = Dieftinsi
        oDArow("NomosPerioxi") = NomosPerioxi
        oDArow("Poli") = Poli
        oDArow("TK") = TK
        oDArow("Fylo") = Fylo
        oDArow("Epagelma") = Epagelma
        oDArow("Taftotita") = Taftotita
        ' An empty birth date is stored as DBNull rather than an empty string, because the column
        ' may not accept text that is not a date; the same rule applies to the registration and
        ' last-reminded dates below.
        oDArow("Genisi") = IIf(Genisi = "", DBNull.Value, Genisi)
        oDArow("PerTil1") = PerTil1
        oDArow("PerTil2") = PerTil2
        oDArow("PerTil3") = PerTil3
        oDArow("PerTil4") = PerTil4
        oDArow("Til1") = Til1
        oDArow("Til2") = Til2
        oDArow("Til3") = Til3
        oDArow("Til4") = Til4
        oDArow("Email") = EMail
        oDArow("Istoselida") = Istoselida
        oDArow("AsfalistikoTameioID") = AsfalistikoTameioID
        oDArow("Sistisas") = Sistisas
        oDArow("ImerominiaKataxorisis") = IIf(ImerominiaKataxorisis = "", DBNull.Value, ImerominiaKataxorisis)
        oDArow("Simioseis") = Simioseis
        ' GetBool converts the Boolean to whatever the current database uses for booleans, so the
        ' same code works with different back ends.
        oDArow("Remind") = objDB.DBFace.GetBool(Remind)
        oDArow("RemindDays") = RemindDays
        oDArow("PAYMENT_REMIND") = objDB.DBFace.GetBool(PaymentRemind)
        oDArow("PAYMENT_REMINDDAYS") = PaymentRemindDays
        oDArow("Reminded") = objDB.DBFace.GetBool(Reminded)
        oDArow("AFM") = AFM
        oDArow("LastReminded") = IIf(LastReminded = "", DBNull.Value, LastReminded)
        oDArow("Photo") = IIf(Photo Is Nothing, DBNull.Value, PhotoBLOB())
        oDArow("ShowTreatmentWorks") = ShowTreatmentWorks
        oDArow("ShowPerio") = ShowPerio
        oDArow("EpilegmenosFragmos") = EpilegmenosFragmos
        ' -1 in TheraponIatros means no treating provider and is stored as NULL; LipsiStixeiwn
        ' maps a NULL back to -1.
        oDArow("PROVIDERID") = IIf(TheraponIatros = -1, DBNull.Value, TheraponIatros)
        oDArow("AMKA") = IIf(AMKA.Trim() = "", DBNull.Value, AMKA)
        ' Every medical-history flag starts as False on insert; Metavoli does not select these
        ' columns, so later updates leave whatever values other code stored.
        oDArow("blnYpertasi") = False
        oDArow("blnKardiakes") = False
        oDArow("blnPiksis") = False
        oDArow("blnLoimodeis") = False

        oDArow("blnAlergy") = False
        oDArow("blnAsthma") = False
        oDArow("blnDiavitis") = False
        oDArow("blnThiroidis") = False
        oDArow("blnNefra") = False
        oDArow("blnEgymosini") = False
        oDArow("blnMetamosx") = False
        oDArow("blnParakolouth") = False
        oDArow("blnFarmaka") = False
        oDArow("blnXeirourg") = False
        oDArow("blnDiafora") = False
        oDArow("blnVlenog") = False
        oDArow("blnKFGD") = False
        oDArow("blnAdenes") = False
        oDArow("blnOulitida") = False
        oDArow("blnPeriodont") = False
        oDArow("blnAnapnoi") = False
        oDArow("blnSyglisi") = False
        oDArow("blnOrthodont") = False
        oDArow("blnExeis") = False
        oDArow("blnStomatiki") = False
        oDArow("blnDiafora2") = False

        ' The row is only in memory until UpdateDataset sends the insert through the same adapter
        ' that supplied the schema.
        oDS.Tables(0).Rows.Add(oDArow)
        objDB.DBFace.UpdateDataset(oDS, oDA)
    End Sub

    ''' <summary>
    ''' Writes the object's current values over the existing row whose key is ID.
    ''' </summary>
    Public Sub Metavoli()
        Dim oDA As IDataAdapter
        Dim oDS As DataSet
        Dim oDRow As DataRow


        Dim strSQL As String
        ' The column list is explicit and leaves out the bln medical flags, so this update cannot
        ' overwrite them.
        strSQL = "SELECT ID,ONOMA,EPONIMO,PATRONIMO,MITRONIMO,DIEFTINSI,NOMOSPERIOXI, " _
              & "POLI,TK,FYLO,EPAGELMA,TAFTOTITA,GENISI, " _
              & "PERTIL1,PERTIL2,PERTIL3,PERTIL4, " _
              & "TIL1,TIL2,TIL3,TIL4, " _
              & "EMAIL,ISTOSELIDA,ASFALISTIKOTAMEIOID,SISTISAS,IMEROMINIAKATAXORISIS, " _
              & "SIMIOSEIS,REMIND,REMINDDAYS,REMINDED,AFM,LASTREMINDED, " _
              & "PHOTO,SHOWTREATMENTWORKS,SHOWPERIO,EPILEGMENOSFRAGMOS,PAYMENT_REMINDDAYS,PAYMENT_REMIND,PROVIDERID,AMKA " _
              & "FROM ASTHENEIS WHERE ID=" & SqlID(ID)
        oDA = objDB.GetDataAdapter(strSQL)
        oDS = New DataSet()
        oDA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        oDA.Fill(oDS)

        ' The row must already exist; Rows(0) is read without checking the row count.
        oDRow = oDS.Tables(0).Rows(0)
        ' ID is written back with the same value it was selected by, so the key does not change.
        oDRow("ID") = ID
        oDRow("Onoma") = Onoma
        oDRow("Eponimo") = Eponimo
        oDRow("Patronimo") = Patronimo
        oDRow("Mitronimo") = Mitronimo
        oDRow("Dieftinsi") = Dieftinsi
        oDRow("NomosPerioxi") = NomosPerioxi
        oDRow("Poli") = Poli
        oDRow("TK") = TK
        oDRow("Fylo") = Fylo
        oDRow("Epagelma") = Epagelma
        oDRow("Taftotita") = Taftotita
        oDRow("Genisi") = IIf(Genisi = "", DBNull.Value, Genisi)
        oDRow("PerTil1") = PerTil1
        oDRow("PerTil2") = PerTil2
        oDRow("PerTil3") = PerTil3
        oDRow("PerTil4") = PerTil4
        oDRow("Til1") = Til1
        oDRow("Til2") = Til2
        oDRow("Til3") = Til3
        oDRow("Til4") = Til4
        oDRow("Email") = EMail
        oDRow("Istoselida") = Istoselida
        oDRow("AsfalistikoTameioID") = AsfalistikoTameioID
        oDRow("Sistisas") = Sistisas
        oDRow("ImerominiaKataxorisis") = IIf(ImerominiaKataxorisis = "", DBNull.Value, ImerominiaKataxorisis)
        oDRow("Simioseis") = Simioseis
        oDRow("Remind") = objDB.DBFace.GetBool(Remind)
        oDRow("RemindDays") = RemindDays
        oDRow("PAYMENT_REMIND") = objDB.DBFace.GetBool(PaymentRemind)
        oDRow("PAYMENT_REMINDDAYS") = PaymentRemindDays
        oDRow("Reminded") = objDB.DBFace.GetBool(Reminded)
        oDRow("AFM") = AFM
        oDRow("LastReminded") = IIf(LastReminded = "", DBNull.Value, LastReminded)
        oDRow("Photo") = IIf(Photo Is Nothing, DBNull.Value, PhotoBLOB())
        oDRow("ShowTreatmentWorks") = ShowTreatmentWorks
        oDRow("ShowPerio") = ShowPerio
        oDRow("EpilegmenosFragmos") = EpilegmenosFragmos
        oDRow("PROVIDERID") = IIf(TheraponIatros = -1, DBNull.Value, TheraponIatros)
        oDRow("AMKA") = IIf(AMKA.Trim() = "", DBNull.Value, AMKA)
        objDB.DBFace.UpdateDataset(oDS, oDA)
    End Sub

    ''' <summary>
    ''' Saves only the Remind flag of the current row, without rewriting the other columns as
    ''' Metavoli does.
    ''' </summary>
    Public Sub WakeUpRandevou()
        Dim strSQL As String
        strSQL = "UPDATE Astheneis " _
               & "SET Remind=" & objDB.DBFace.GetBool(Remind) _
               & " WHERE ID=" & SqlID(ID)

        objDB.ExecuteSQL(strSQL, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the object from the row with the given ID and returns True, or returns False and
    ''' leaves every property unchanged when no row matches.
    ''' </summary>
    Public Function LipsiStixeiwn(ByVal strID As String) As Boolean
        Dim strSQL As String
        strSQL = "SELECT * FROM Astheneis WHERE ID=" & SqlID(strID)
        Dim oDS As New DataSet()
        oDS = objDB.GetDataSet(strSQL)
        If oDS.Tables(0).Rows.Count <= 0 Then
            Return False
        Else
            Dim oDRow As DataRow
            oDRow = oDS.Tables(0).Rows(0)

            ' String.Concat of a DBNull yields "", so a null text column loads as an empty string;
            ' for example, a null Genisi becomes "", which Prosthiki and Metavoli turn back into
            ' DBNull.
            ID = String.Concat(oDRow("ID"))
            Onoma = String.Concat(oDRow("Onoma"))
            Eponimo = String.Concat(oDRow("Eponimo"))
            Patronimo = String.Concat(oDRow("Patronimo"))
            Mitronimo = String.Concat(oDRow("Mitronimo"))
            Dieftinsi = String.Concat(oDRow("Dieftinsi"))
            NomosPerioxi = String.Concat(oDRow("NomosPerioxi"))
            Poli = String.Concat(oDRow("Poli"))
            TK = String.Concat(oDRow("TK"))
            Fylo = CType(oDRow("Fylo"), modEnums.Fylo)
            Epagelma = String.Concat(oDRow("Epagelma"))
            Taftotita = String.Concat(oDRow("Taftotita"))
            Genisi = String.Concat(oDRow("Genisi"))
            PerTil1 = String.Concat(oDRow("PerTil1"))
            PerTil2 = String.Concat(oDRow("PerTil2"))
            PerTil3 = String.Concat(oDRow("PerTil3"))
            PerTil4 = String.Concat(oDRow("PerTil4"))
            Til1 = String.Concat(oDRow("Til1"))
            Til2 = String.Concat(oDRow("Til2"))
            Til3 = String.Concat(oDRow("Til3"))
            Til4 = String.Concat(oDRow("Til4"))
            EMail = String.Concat(oDRow("Email"))
            AFM = String.Concat(oDRow("AFM"))
            Istoselida = String.Concat(oDRow("Istoselida"))
            AsfalistikoTameioID = String.Concat(oDRow("AsfalistikoTameioID"))
            Sistisas = String.Concat(oDRow("Sistisas"))
            ImerominiaKataxorisis = String.Concat(oDRow("ImerominiaKataxorisis"))
            Simioseis = String.Concat(oDRow("Simioseis"))
            Remind = CBool(oDRow("Remind"))
            RemindDays = String.Concat(oDRow("RemindDays"))
            ' Columns that may be null in older rows get explicit fallbacks: False for the payment
            ' reminder, "180" for its days, -1 for the provider and "" for AMKA.
            PaymentRemind = ConvertDBNull(Of Boolean)(oDRow("PAYMENT_REMIND"), False)
            PaymentRemindDays = ConvertDBNull(Of String)(oDRow("PAYMENT_REMINDDAYS"), "180")
            Reminded = CBool(oDRow("Reminded"))
            LastReminded = String.Concat(oDRow("LastReminded"))
            ShowTreatmentWorks = CBool(oDRow("ShowTreatmentWorks"))
            ShowPerio = CBool(oDRow("ShowPerio"))
            EpilegmenosFragmos = CType(oDRow("EpilegmenosFragmos"), modEnums.Fragmos)
            TheraponIatros = ConvertDBNull(Of Integer)(oDRow("PROVIDERID"), -1)
            AMKA = ConvertDBNull(Of String)(oDRow("AMKA"), "")

            ' The photo is optional; a null BLOB leaves Photo as Nothing, and otherwise the bytes
            ' are converted back into an image.
            If oDRow("Photo") Is DBNull.Value Then
                Photo = Nothing
            Else
                Photo = PhotoFromBLOB(CType(oDRow("Photo"), Byte()))
            End If

            Return True
        End If
    End Function


    ''' <summary>
    ''' Loads a short contact profile together with the patient's charge and payment totals in a
    ''' single query.
    ''' </summary>
    Sub LoadPatientInfoWithAccountBalance(PatientID As Integer)
        ' Each total is summed in a derived table filtered on the same patient and on HOST = 1,
        ' then LEFT JOINed, so a patient with no charges or no payments still returns one row with
        ' a NULL total.
        Dim sql As String = String.Format("SELECT ASTHENEIS.ID, ASTHENEIS.ONOMA, ASTHENEIS.EPONIMO, ASTHENEIS.EPAGELMA, ASTHENEIS.EMAIL, " &
    "   ASTHENEIS.TIL1, ASTHENEIS.TIL2, ASTHENEIS.TIL3, " &
    "   ASTHENEIS.AFM, ASTHENEIS.DIEFTINSI, ASTHENEIS.POLI, ASTHENEIS.NOMOSPERIOXI, PAYMENT_REMIND, " &
    "   CHARGES_JOIN.CHARGES_TOTAL, PAYMENTS_JOIN.PAYMENTS_TOTAL FROM ASTHENEIS LEFT JOIN (SELECT CHARGES.HOSTID, SUM(CHARGES.THEVALUE) CHARGES_TOTAL " & _
    " FROM CHARGES " & _
    " WHERE CHARGES.HOSTID = {0} AND CHARGES.HOST = 1 " & _
    " GROUP BY CHARGES.HOSTID ) CHARGES_JOIN  ON ASTHENEIS.ID = CHARGES_JOIN.HOSTID LEFT JOIN (SELECT PAYMENTS.HOSTID, SUM(PAYMENTS.THEVALUE) PAYMENTS_TOTAL " & _
    " FROM PAYMENTS " & _
    " WHERE PAYMENTS.HOSTID = {0} AND PAYMENTS.HOST = 1 " & _
    " GROUP BY PAYMENTS.HOSTID ) PAYMENTS_JOIN  ON ASTHENEIS.ID = PAYMENTS_JOIN.HOSTID WHERE ASTHENEIS.ID = {0} ", PatientID)
        Using r As IDataReader = objDB.GetDataReader(sql)
            If r.Read Then
                ID = r.Item("ID")
                Onoma = r.Item("Onoma")
                Eponimo = r.Item("Eponimo")
                Dieftinsi = r.Item("Dieftinsi")
                NomosPerioxi = r.Item("NomosPerioxi")
                Poli = r.Item("Poli")
                Epagelma = r.Item("Epagelma")
                EMail = r.Item("Email")
                AFM = r.Item("AFM")
                Til1 = r.Item("Til1")
                Til2 = r.Item("Til2")
                Til3 = r.Item("Til3")
                PaymentRemind = ConvertDBNull(Of Boolean)(r.Item("PAYMENT_REMIND"), False)
                ' 0D is passed to ConvertDBNull as the fallback for a NULL total; for example,
                ' charges of 50 and 30 with no payments give ChargesTotal 80 and PaymentsTotal 0.
                ChargesTotal = ConvertDBNull(Of Decimal)(r.Item("CHARGES_TOTAL"), 0D)
                PaymentsTotal = ConvertDBNull(Of Decimal)(r.Item("PAYMENTS_TOTAL"), 0D)
                ' If no patient row is read, the properties keep their previous values and the
                ' Using block still disposes the reader.
                r.Close()
            End If
        End Using

    End Sub


    ''' <summary>
    ''' Returns the stored photo of one patient without loading the rest of the record; the ID must
    ''' exist, because Rows(0) is read without checking the row count.
    ''' </summary>
    Public Function GetPatientPhoto(ByVal strPatientID As String) As Image
        Dim strSQL As String

        strSQL = "SELECT Photo " _
               & "FROM Astheneis " _
               & "WHERE ID=" & SqlID(strPatientID)

        Dim oDS As New DataSet()
        oDS = objDB.GetDataSet(strSQL)
        Dim oDRow As DataRow = oDS.Tables(0).Rows(0)

        If oDRow("Photo") Is DBNull.Value Then
            Return Nothing
        Else
            Return PhotoFromBLOB(CType(oDRow("Photo"), Byte()))
        End If
    End Function


    ''' <summary>
    ''' Deletes only the Astheneis row for the current ID and returns True once the statement has
    ''' run; a database error is thrown again instead of returning False.
    ''' </summary>
    Public Function Diagrafi() As Boolean
        Dim strSQL As String
        strSQL = "DELETE FROM Astheneis " _
                  & "WHERE ID = " & SqlID(ID)

        Try
            objDB.ExecuteSQL(strSQL, Nothing)
        Catch excp As Exception
            Throw excp
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Removes a patient together with the appointments, payments, charges, recalls, treatments,
    ''' documents, periodontal exams and history records linked to it.
    ''' </summary>
    Public Sub DiagrafiAstheniKaiSxetikwnEgrafwn(ByVal strAstheniID As String)
        Try
            ' The ID is normalized once, and the same numeric literal is used in all fourteen
            ' statements.
            strAstheniID = SqlID(strAstheniID)

            Dim strSQLArray(13) As String
            strSQLArray(0) = "DELETE FROM AsthenwnRandevou " _
                           & "WHERE IDAstheni = " & strAstheniID

            ' Payments, charges and recalls are shared with other kinds of host, so the HOST
            ' filter limits the delete to rows that belong to a patient with this HostID.
            strSQLArray(1) = "DELETE FROM Payments " _
                           & "WHERE HostID = " & strAstheniID _
                           & " AND " & objDB.DBFace.UseReservedKeywordForSQL("HOST") & " = " & modEnums.ePaymentHost.ePatient

            strSQLArray(2) = "DELETE FROM Charges " _
                           & "WHERE HostID = " & strAstheniID _
                           & " AND " & objDB.DBFace.UseReservedKeywordForSQL("HOST") & " = " & modEnums.eChargeHost.ePatient

            strSQLArray(3) = "DELETE FROM Recalls " _
                           & "WHERE HostID = " & strAstheniID _
                           & " AND " & objDB.DBFace.UseReservedKeywordForSQL("HOST") & " = " & modEnums.eRecallHost.ePatient

            strSQLArray(4) = "DELETE FROM PatientTreatment " _
            & "WHERE PatientID = " & strAstheniID

            strSQLArray(5) = "DELETE FROM Documents " _
            & "WHERE PatientID = " & strAstheniID

            ' PerioMeasures must be deleted before PerioExams, because its subquery finds measures
            ' through the exam IDs; after the exams were gone it would match nothing and leave
            ' those measures behind.
            strSQLArray(6) = "DELETE FROM PerioMeasures " _
                           & "WHERE PerioExamID IN (SELECT ID FROM PerioExams " _
                           & "WHERE AstheniID = " & strAstheniID & ")"

            strSQLArray(7) = "DELETE FROM PerioExams " _
                           & "WHERE AstheniID = " & strAstheniID

            strSQLArray(8) = "DELETE FROM ISTORIKO_IATRIKO WHERE ID_ASTHENI = " & strAstheniID

            strSQLArray(9) = "DELETE FROM ISTORIKO_ODONTIATRIKO WHERE ID_ASTHENI = " & strAstheniID

            strSQLArray(10) = "DELETE FROM ISTORIKO_PERIEMFYT WHERE ID_ASTHENI = " & strAstheniID

            strSQLArray(11) = "DELETE FROM ISTORIKO_PERIODONTIKO WHERE ID_ASTHENI = " & strAstheniID

            strSQLArray(12) = "DELETE FROM ISTORIKO_PERIO_RISK WHERE ID_ASTHENI = " & strAstheniID

            ' The patient row is deleted last, after every table that refers to it.
            strSQLArray(13) = "DELETE FROM Astheneis " _
                            & "WHERE ID = " & strAstheniID

            objDB.ExecuteSQLArray(strSQLArray)
        Catch excp As Exception
            Throw excp
        End Try
    End Sub

    ''' <summary>
    ''' Loads only the first and last name; when several rows are read the last one wins, and when
    ''' none match both properties keep their previous values.
    ''' </summary>
    Public Sub GetOnomaEponymo(ByVal strID As String)
        Dim strSQL As String
        strSQL = "SELECT Onoma,Eponimo " _
               & "FROM Astheneis " _
               & "WHERE ID = " & SqlID(strID)

        Dim odr As IDataReader
        Try

            odr = objDB.GetDataReader(strSQL)

            While odr.Read()
                Onoma = String.Concat(odr.Item("Onoma"))
                Eponimo = String.Concat(odr.Item("Eponimo"))
            End While

        Catch excp As Exception
            Throw excp
        Finally
            If odr IsNot Nothing Then odr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a comma-separated address from city, region and street, in that order, skipping empty
    ''' parts; for example, Poli "A", NomosPerioxi "" and Dieftinsi "B" give "A, B".
    ''' </summary>
    Function GetFullAddress() As String
        Dim retVal As String = String.Empty
        retVal += If(String.IsNullOrEmpty(Poli), String.Empty, If(String.IsNullOrEmpty(retVal), Poli, ", " & Poli))
        retVal += If(String.IsNullOrEmpty(NomosPerioxi), String.Empty, If(String.IsNullOrEmpty(retVal), NomosPerioxi, ", " & NomosPerioxi))
        retVal += If(String.IsNullOrEmpty(Dieftinsi), String.Empty, If(String.IsNullOrEmpty(retVal), Dieftinsi, ", " & Dieftinsi))
        Return retVal
    End Function

    ''' <summary>
    ''' Turns off appointment reminders for the given patient directly in the database; the Remind
    ''' property of this object is not changed.
    ''' </summary>
    Public Sub DoNotRemind(ByVal PatientID As String)
        Dim strSQL As String
        strSQL = "Update Astheneis" _
               & " SET Remind = " & objDB.DBFace.GetBool(False) _
               & " WHERE ID = " & SqlID(PatientID)

        Try
            objDB.ExecuteSQL(strSQL, Nothing)
        Catch excp As Exception
            Throw excp
        End Try
    End Sub

    ''' <summary>
    ''' Stores RecallDate as quoted text exactly as given, with single quotes doubled; no date
    ''' parsing or reformatting is done here.
    ''' </summary>
    Public Sub PatientRecalled(ByVal PatientID As String, ByVal RecallDate As String)
        Dim strSQL As String

        strSQL = "Update Astheneis" _
               & " SET LastReminded='" & Replace(RecallDate, "'", "''") & "'" _
               & " WHERE ID = " & SqlID(PatientID)

        Try
            objDB.ExecuteSQL(strSQL, Nothing)
        Catch excp As Exception
            Throw excp
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when at least one patient was registered before StartDate, and stops at the
    ''' first matching row instead of counting them.
    ''' </summary>
    Public Function AstheneisAddedOuterOf(ByVal StartDate As System.DateTime) As Boolean

        Dim odr As IDataReader
        Dim objDF As New GenLib.cDateFuncs()

        Dim strSQL As String

        strSQL = "SELECT ID,ImerominiaKataxorisis" _
                & " FROM Astheneis" _
                & " WHERE ImerominiaKataxorisis < '" & objDF.GetAmericanDate(StartDate) & "'"
        Try
            odr = objDB.GetDataReader(strSQL)
            If odr.Read Then
                Return True
            Else
                Return False
            End If
        Catch excp As Exception
            Throw excp
        Finally
            If odr IsNot Nothing Then odr.Close()
        End Try

    End Function

    ''' <summary>
    ''' Reports, through the ByRef flags, which kinds of medical history exist for a patient; the
    ''' flags are left unchanged if no row is read.
    ''' </summary>
    Public Sub CheckMedicalHistory(IDAstheni As String,
                                   ByRef hasIstorikoIatriko As Boolean,
                                   ByRef hasIstorikoOdontiatriko As Boolean,
                                   ByRef hasIstorikoPeriodontiko As Boolean,
                                   ByRef hasIstorikoPeriemfytevmatiko As Boolean)

        Dim r As IDataReader
        ' The five single-row COUNT subqueries are cross joined, so the reader returns exactly one
        ' row holding all five counts.
        Dim strSQL As String = String.Format("SELECT * FROM " _
                                           & "(SELECT COUNT(*) AS ISTORIKO_IATRIKO_COUNT FROM ISTORIKO_IATRIKO WHERE ID_ASTHENI = {0})," _
                                           & "(SELECT COUNT(*) AS ISTORIKO_ODONTIATRIKO_COUNT FROM ISTORIKO_ODONTIATRIKO WHERE ID_ASTHENI = {0})," _
                                           & "(SELECT COUNT(*) AS ISTORIKO_PERIODONTIKO_COUNT FROM ISTORIKO_PERIODONTIKO WHERE ID_ASTHENI = {0})," _
                                           & "(SELECT COUNT(*) AS ISTORIKO_PERIO_RISK_COUNT FROM ISTORIKO_PERIO_RISK WHERE ID_ASTHENI = {0})," _
                                           & "(SELECT COUNT(*) AS ISTORIKO_PERIEMFYT_COUNT FROM ISTORIKO_PERIEMFYT WHERE ID_ASTHENI = {0})", SqlID(IDAstheni))

        Try
            r = objDB.GetDataReader(strSQL)
            If r.Read Then
                hasIstorikoIatriko = CInt(r.Item("ISTORIKO_IATRIKO_COUNT")) > 0
                hasIstorikoOdontiatriko = CInt(r.Item("ISTORIKO_ODONTIATRIKO_COUNT")) > 0
                ' The periodontal flag is True when either the periodontal history or the
                ' periodontal risk table has rows for the patient.
                hasIstorikoPeriodontiko = If(CInt(r.Item("ISTORIKO_PERIODONTIKO_COUNT")) > 0 OrElse CInt(r.Item("ISTORIKO_PERIO_RISK_COUNT")) > 0, True, False)
                hasIstorikoPeriemfytevmatiko = CInt(r.Item("ISTORIKO_PERIEMFYT_COUNT")) > 0
            End If
        Catch excp As Exception
            Throw excp
        Finally
            If r IsNot Nothing Then r.Close()
        End Try

    End Sub

#End Region

#Region " Construction & Initialization "

    ''' <summary>
    ''' The same data object is passed to cPerson and also kept in objDB for the queries in this
    ''' class.
    ''' </summary>
    Public Sub New(ByVal objDataWrkcData As DataWrk.cData)
        MyBase.New(objDataWrkcData)
        objDB = objDataWrkcData
    End Sub

#End Region

#Region " Public Properties "

    Public Property OnomaArxeiouEikonasAstheni() As String
        Get
            Return mstr_OnomaArxeiouEikonasAstheni
        End Get
        Set(ByVal Value As String)
            mstr_OnomaArxeiouEikonasAstheni = Value
        End Set
    End Property


    Public Property NewInCollection() As Boolean
        Get
            Return mblnNewInCollection
        End Get
        Set(ByVal Value As Boolean)
            mblnNewInCollection = Value
        End Set
    End Property

#End Region

#Region " Private/Protected Part "

    Private mblnNewInCollection As Boolean
    ''' <summary>
    ''' Starts as an empty string, so the getter returns "" rather than Nothing before any value is
    ''' set.
    ''' </summary>
    Private mstr_OnomaArxeiouEikonasAstheni As String = ""

    Private m_ShowTreatmentWorks As Boolean
    Private m_ShowPerio As Boolean

    Public Property ShowPerio() As Boolean
        Get
            Return m_ShowPerio
        End Get
        Set(ByVal Value As Boolean)
            m_ShowPerio = Value
        End Set
    End Property

    Public Property ShowTreatmentWorks() As Boolean
        Get
            Return m_ShowTreatmentWorks
        End Get
        Set(ByVal Value As Boolean)
            m_ShowTreatmentWorks = Value
        End Set
    End Property

    Private m_EpilegmenosFragmos As modEnums.Fragmos
    Public Property EpilegmenosFragmos() As modEnums.Fragmos
        Get
            Return m_EpilegmenosFragmos
        End Get
        Set(ByVal Value As modEnums.Fragmos)
            m_EpilegmenosFragmos = Value
        End Set
    End Property

    ''' <summary>
    ''' Parses the value as a Long and returns it in invariant form; " 42 " gives "42" and "-1"
    ''' gives "-1", while anything that is not an integer, such as "12a", throws ArgumentException
    ''' before any SQL is built.
    ''' </summary>
    Private Shared Function SqlID(ByVal strValue As String) As String
        Dim lngValue As Long
        If Not Long.TryParse(strValue, lngValue) Then
            Throw New ArgumentException("Invalid ID.")
        End If
        Return lngValue.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region

    ''' <summary>
    ''' Returns the issue date of one invoice issued to the patient, or Nothing when there is none;
    ''' being Shared, it uses the data object passed in rather than objDB.
    ''' </summary>
    Shared Function HasRelatedInvoice(AstheniID As String, ByRef obj_db As DataWrk.cData) As Date?
        ' FIRST 1 limits the result to one row, so only whether an invoice exists matters here,
        ' not which date is returned.
        Dim strSQL As String = "SELECT FIRST 1 ISSUE_DATE FROM INVOICES WHERE PATIENT_ID = " & SqlID(AstheniID)

        Using r As IDataReader = obj_db.GetDataReader(strSQL)
            If r.Read Then
                Return CDate(r.Item("ISSUE_DATE"))
            End If
        End Using

        Return Nothing
    End Function

End Class
