' Holds appointment objects read from the AsthenwnRandevou table, joined with patient and label
' rows, and loads them through the cData set in oDB, which must be assigned before any loader or
' count runs. Each LoadAsthenwnRandevouInCollection overload clears the list and refills it: all
' rows, one patient's rows, one patient's rows within a date window, or every row within a window
' with provider, operatory and optional sync details through a typed dataset. SqlId and SqlDate
' turn caller strings into SQL literals for those queries. CountAstheneis counts distinct patients
' in a window, TransferToOutlook pushes the loaded items out through GenLib.cOutlook from a
' BackgroundWorker, and FillAppointmentsDataset is a shared helper that takes its own cData.
Imports GenLib.modEnums
Imports GenLib.modErrors
Imports GenLib.modMessages
Imports GenLib.modShared

''' <summary>
''' CollectionBase stores items as Object, so the typed Add and Item members are what keep every
''' entry a cAstheniRandevou.
''' </summary>
Public Class cAsthenwnRandevouCollection
    Inherits CollectionBase

    ''' <summary>
    ''' Every loader and CountAstheneis dereference this field, so a call made before oDB is set
    ''' fails at the first query. Each loaded item also receives this same reference.
    ''' </summary>
    Dim ObjDB As DataWrk.cData

    ''' <summary>
    ''' Used by all the loaders after each row is mapped, so items stay in query order.
    ''' </summary>
    Public Sub Add(ByVal oAstheniRandevou As cAstheniRandevou)
        Me.List.Add(oAstheniRandevou)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cAstheniRandevou
        Get
            ' An index outside 0 to Count-1 raises ArgumentOutOfRangeException from the underlying
            ' list. The cast fails if some other object type was put into List directly.
            Return CType(Me.List(iIndex), cAstheniRandevou)
        End Get
        Set(ByVal Value As cAstheniRandevou)
            Me.List(iIndex) = Value
        End Set
    End Property

    Public Property oDB() As DataWrk.cData
        Get
            Return ObjDB
        End Get
        Set(ByVal Value As DataWrk.cData)
            ObjDB = Value
        End Set
    End Property

    ''' <summary>
    ''' Round-trips the text through Long in the invariant culture, so only an optionally signed
    ''' integer with surrounding white space is accepted. For example " 0042" becomes "42". Other
    ''' text throws FormatException, a number beyond Long range throws OverflowException, and both
    ''' happen before any query is sent.
    ''' </summary>
    Private Shared Function SqlId(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Wraps the value in the provider's date delimiter and doubles any delimiter already inside
    ''' it. With "'" as the delimiter, a'b becomes 'a''b'. When the provider returns no delimiter,
    ''' the value is placed into the SQL unchanged.
    ''' </summary>
    Private Shared Function SqlDate(ByVal value As String, ByVal DateChar As String) As String
        If String.IsNullOrEmpty(DateChar) Then Return value
        Return DateChar & Replace(value, DateChar, DateChar & DateChar) & DateChar
    End Function

    ''' <summary>
    ''' Clears the list first so repeated calls do not pile up duplicates. The left outer joins keep
    ''' appointments that have no matching patient or label row. This is the only reader-based
    ''' overload that copies the patient's name fields.
    ''' </summary>
    Public Sub LoadAsthenwnRandevouInCollection()
        'Loads All Astheneis Randevou from Database Into Collection
        Me.List.Clear()

        Dim objDR As IDataReader
        Dim oAstheniRandevou As cAstheniRandevou
        Dim SQLstring As String = "SELECT     Astheneis.Onoma, Astheneis.Eponimo, Astheneis.Patronimo, " &
                                         "ASTHENEIS.PERTIL1, ASTHENEIS.PERTIL2, ASTHENEIS.PERTIL3, ASTHENEIS.PERTIL4," &
                                         "ASTHENEIS.TIL1, ASTHENEIS.TIL2, ASTHENEIS.TIL3, ASTHENEIS.TIL4, " &
                                         "LABELID, APPOINTMENT_LABELS.NAME AS LABEL_NAME, APPOINTMENT_LABELS.COLOR AS LABEL_COLOR, " &
                                         "AsthenwnRandevou.* " &
                                        "FROM         AsthenwnRandevou LEFT OUTER JOIN " &
                                                         "Astheneis ON AsthenwnRandevou.IDAstheni = Astheneis.ID " &
                                                         "LEFT OUTER JOIN APPOINTMENT_LABELS ON AsthenwnRandevou.LABELID = APPOINTMENT_LABELS.ID "
        ' The Finally block closes the reader on success and on failure alike, and any error is
        ' passed on to the caller.
        Try
            objDR = ObjDB.GetDataReader(SQLstring)
            While objDR.Read
                oAstheniRandevou = New cAstheniRandevou
                oAstheniRandevou.ID = objDR!ID
                oAstheniRandevou.IDAstheni = objDR("IDAstheni")
                oAstheniRandevou.Enarksi = objDR("Enarksi")
                oAstheniRandevou.Liksi = objDR("Liksi")
                oAstheniRandevou.Simioseis = objDR("Simioseis")
                oAstheniRandevou.KatastasiRandevou = objDR("Katastasi")
                oAstheniRandevou.AutoKatastasi = objDR("AutoKatastasi")
                oAstheniRandevou.AutoDelete = objDR("AutoDelete")
                oAstheniRandevou.AstheniOnoma = objDR("Onoma")
                oAstheniRandevou.AstheniEponimo = objDR("Eponimo")
                oAstheniRandevou.AstheniPatronimo = objDR("Patronimo")

                ' Both timestamps are assigned only when the column is not null; otherwise the
                ' item keeps whatever default cAstheniRandevou gives them.
                If Not IsDBNull(objDR!LastModificationTime) Then oAstheniRandevou.LastModificationTime = objDR!LastModificationTime
                If Not IsDBNull(objDR!CreationTime) Then oAstheniRandevou.CreationTime = objDR!CreationTime
                ' Each item gets the collection's own cData instance, not a new connection.
                oAstheniRandevou.oObjDB = ObjDB

                Add(oAstheniRandevou)
            End While

        Catch ex As Exception
            Throw ex

        Finally
            If objDR IsNot Nothing AndAlso Not objDR.IsClosed Then
                objDR.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Same query as the parameterless overload, filtered by patient. SqlId throws for non-numeric
    ''' text, so no query runs on bad input. Unlike the parameterless overload, this one does not
    ''' copy patient names onto the items.
    ''' </summary>
    Public Sub LoadAsthenwnRandevouInCollection(ByVal AstheniID As String)
        'Loads a specific Astheneis Randevou from Database Into Collection
        Me.List.Clear()

        Dim objDR As IDataReader
        Dim oAstheniRandevou As cAstheniRandevou
        Dim SQLstring As String = "SELECT     Astheneis.Onoma, Astheneis.Eponimo, Astheneis.Patronimo, " &
                                         "ASTHENEIS.PERTIL1, ASTHENEIS.PERTIL2, ASTHENEIS.PERTIL3, ASTHENEIS.PERTIL4," &
                                         "ASTHENEIS.TIL1, ASTHENEIS.TIL2, ASTHENEIS.TIL3, ASTHENEIS.TIL4, " &
                                         "LABELID, APPOINTMENT_LABELS.NAME AS LABEL_NAME, APPOINTMENT_LABELS.COLOR AS LABEL_COLOR, " &
                                         "AsthenwnRandevou.* " &
                                        "FROM         AsthenwnRandevou LEFT OUTER JOIN " &
                                                         "Astheneis ON AsthenwnRandevou.IDAstheni = Astheneis.ID " &
                                                         "LEFT OUTER JOIN APPOINTMENT_LABELS ON AsthenwnRandevou.LABELID = APPOINTMENT_LABELS.ID " &
                                         "WHERE IDAstheni=" & SqlId(AstheniID)
        Try
            objDR = ObjDB.GetDataReader(SQLstring)
            While objDR.Read
                oAstheniRandevou = New cAstheniRandevou
                oAstheniRandevou.ID = objDR!ID
                oAstheniRandevou.IDAstheni = objDR("IDAstheni")
                oAstheniRandevou.Enarksi = objDR("Enarksi")
                oAstheniRandevou.Liksi = objDR("Liksi")
                oAstheniRandevou.Simioseis = objDR("Simioseis")
                oAstheniRandevou.KatastasiRandevou = objDR("Katastasi")
                oAstheniRandevou.AutoKatastasi = objDR("AutoKatastasi")
                oAstheniRandevou.AutoDelete = objDR("AutoDelete")
                If Not IsDBNull(objDR!LastModificationTime) Then oAstheniRandevou.LastModificationTime = objDR!LastModificationTime
                If Not IsDBNull(objDR!CreationTime) Then oAstheniRandevou.CreationTime = objDR!CreationTime
                oAstheniRandevou.oObjDB = ObjDB

                Add(oAstheniRandevou)
            End While

        Catch ex As Exception
            Throw ex

        Finally
            If objDR IsNot Nothing AndAlso Not objDR.IsClosed Then
                objDR.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Keeps only appointments lying wholly inside the window: Enarksi must be at or after apo and
    ''' Liksi at or before ews. A KatastasiRand of -1 drops the status filter; any other value, say
    ''' 2, appends " AND Katastasi=2".
    ''' </summary>
    Public Sub LoadAsthenwnRandevouInCollection(ByVal AstheniID As String, ByVal apo As String, ByVal ews As String, ByVal KatastasiRand As Integer)
        'Loads a range of dates about specific Astheneis Randevou from Database Into Collection
        Me.List.Clear()

        Dim objDR As IDataReader
        Dim oAstheniRandevou As cAstheniRandevou
        ' The date delimiter comes from the database layer, so the same code works with providers
        ' that quote dates differently.
        Dim DateChar As String = ObjDB.DBFace.GetDateSQLChar
        Dim SQLstring As String = "SELECT     Astheneis.Onoma, Astheneis.Eponimo, Astheneis.Patronimo, " &
                                         "ASTHENEIS.PERTIL1, ASTHENEIS.PERTIL2, ASTHENEIS.PERTIL3, ASTHENEIS.PERTIL4," &
                                         "ASTHENEIS.TIL1, ASTHENEIS.TIL2, ASTHENEIS.TIL3, ASTHENEIS.TIL4, " &
                                         "LABELID, APPOINTMENT_LABELS.NAME AS LABEL_NAME, APPOINTMENT_LABELS.COLOR AS LABEL_COLOR, " &
                                         "AsthenwnRandevou.* " &
                                        "FROM         AsthenwnRandevou LEFT OUTER JOIN " &
                                                         "Astheneis ON AsthenwnRandevou.IDAstheni = Astheneis.ID " &
                                                         "LEFT OUTER JOIN APPOINTMENT_LABELS ON AsthenwnRandevou.LABELID = APPOINTMENT_LABELS.ID " &
                                         "WHERE IDAstheni=" & SqlId(AstheniID) &
                                         " AND Enarksi >= " & SqlDate(apo, DateChar) &
                                         " AND Liksi <= " & SqlDate(ews, DateChar) &
                                         IIf(KatastasiRand = -1, "", " AND Katastasi=" & KatastasiRand)
        Try
            objDR = ObjDB.GetDataReader(SQLstring)
            While objDR.Read
                oAstheniRandevou = New cAstheniRandevou
                oAstheniRandevou.ID = objDR!ID
                oAstheniRandevou.IDAstheni = objDR("IDAstheni")
                oAstheniRandevou.Enarksi = objDR("Enarksi")
                ' Only this overload fills EnarksiDate, from the same Enarksi column.
                oAstheniRandevou.EnarksiDate = objDR("Enarksi")
                oAstheniRandevou.Liksi = objDR("Liksi")
                oAstheniRandevou.Simioseis = objDR("Simioseis")
                oAstheniRandevou.KatastasiRandevou = objDR("Katastasi")
                oAstheniRandevou.AutoKatastasi = objDR("AutoKatastasi")
                oAstheniRandevou.AutoDelete = objDR("AutoDelete")
                If Not IsDBNull(objDR!LastModificationTime) Then oAstheniRandevou.LastModificationTime = objDR!LastModificationTime
                If Not IsDBNull(objDR!CreationTime) Then oAstheniRandevou.CreationTime = objDR!CreationTime
                oAstheniRandevou.oObjDB = ObjDB

                Add(oAstheniRandevou)
            End While

        Catch ex As Exception
            Throw ex

        Finally
            If objDR IsNot Nothing AndAlso Not objDR.IsClosed Then
                objDR.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Loads every patient's appointments in the window, sorted by start ascending, through a typed
    ''' dataset rather than a reader. Provider and operatory names come from two aliases of the
    ''' PROVIDERS table. Unlike the reader overloads, it has no Finally block, because FillDataset
    ''' leaves no reader open here.
    ''' </summary>
    Public Sub LoadAsthenwnRandevouInCollection(ByVal apo As String, ByVal ews As String,
                                                ByVal KatastasiRand As Integer, Optional ByVal AptSyncUserID As String = "", Optional ByVal CalendarPath As String = "")
        'Loads all  Randevou From Database Into Collection
        Me.List.Clear()

        Dim dataset As New ReportAstheneisRandevouDataset
        Dim DateChar As String = ObjDB.DBFace.GetDateSQLChar
        Dim SyncFields As String = ""
        Dim SyncTable As String = ""

        Try
            ' Only a non-empty sync user adds the helper join. It keeps helper rows for that user,
            ' the Insert operation and the given calendar path, and doubles single quotes so those
            ' values stay inside their literals.
            If Not String.IsNullOrEmpty(AptSyncUserID) Then
                SyncFields = ",AppointmentSyncHelper.OutlookEntryID,AppointmentSyncHelper.ID AS SyncID"
                SyncTable = " LEFT JOIN (SELECT * FROM AppointmentSyncHelper WHERE UserID='{0}' AND Operation={1} AND CalendarPath='{2}') AS AppointmentSyncHelper ON AppointmentSyncHelper.AppointmentID=AsthenwnRandevou.ID "
                SyncTable = String.Format(SyncTable, Replace(AptSyncUserID, "'", "''"), CInt(modEnums.eAppointmentHistory.Insert).ToString, Replace(CalendarPath, "'", "''"))
            End If

            ' Placeholder {0} receives the sync columns and {1} the sync join; both are empty
            ' strings without a sync user. The date literals are concatenated into the format
            ' string itself, so apo and ews must not contain braces or String.Format will throw.
            Dim SQLstring1 As String = String.Format("SELECT     Astheneis.Onoma, Astheneis.Eponimo, Astheneis.Patronimo, " &
                                                      "ASTHENEIS.PERTIL1, ASTHENEIS.PERTIL2, ASTHENEIS.PERTIL3, ASTHENEIS.PERTIL4," &
                                                      "ASTHENEIS.TIL1, ASTHENEIS.TIL2, ASTHENEIS.TIL3, ASTHENEIS.TIL4, " &
                                                      "LABELID, APPOINTMENT_LABELS.NAME AS LABEL_NAME, APPOINTMENT_LABELS.COLOR AS LABEL_COLOR, " &
                                                      "AsthenwnRandevou.*, PROVIDERS.NAME PROVIDER_NAME, PROVIDERS.ABBREVIATION PROVIDER_ABBREVIATION, OPERATORIES.NAME OPERATORY_NAME, OPERATORIES.ABBREVIATION OPERATORY_ABBREVIATION" &
                                                      "{0}" &
                                                      " FROM         AsthenwnRandevou LEFT OUTER JOIN " &
                                                      "Astheneis ON AsthenwnRandevou.IDAstheni = Astheneis.ID " &
                                                      "LEFT OUTER JOIN APPOINTMENT_LABELS ON AsthenwnRandevou.LABELID = APPOINTMENT_LABELS.ID" &
                                                      "{1} " &
                                                      " LEFT JOIN PROVIDERS  PROVIDERS ON PROVIDERS.ID=ASTHENWNRANDEVOU.PROVIDERID " &
                                                      " LEFT JOIN PROVIDERS  OPERATORIES ON OPERATORIES.ID=ASTHENWNRANDEVOU.OPERATORYID " &
                                                      " WHERE Enarksi >= " & SqlDate(apo, DateChar) &
                                                      " AND Liksi <= " & SqlDate(ews, DateChar) &
                                                      IIf(KatastasiRand = -1, "", " AND Katastasi=" & KatastasiRand) &
                                                      " ORDER BY AsthenwnRandevou.ENARKSI ASC", SyncFields, SyncTable)

            ' Rows land in the dataset's ReportAstheneisRandevou table, which the loop below walks
            ' in query order.
            ObjDB.FillDataset(SQLstring1, dataset, dataset.ReportAstheneisRandevou.TableName, True)
            For Each RandevouRow As ReportAstheneisRandevouDataset.ReportAstheneisRandevouRow In dataset.ReportAstheneisRandevou
                With RandevouRow
                    Dim oAstheniRandevou As New cAstheniRandevou
                    oAstheniRandevou.ID = .ID
                    oAstheniRandevou.IDAstheni = .IDAstheni
                    oAstheniRandevou.Enarksi = .Enarksi
                    oAstheniRandevou.Liksi = .Liksi
                    ' Nullable columns are tested with the typed Is...Null methods first, because
                    ' reading a typed row property that holds DBNull throws. Any field skipped
                    ' this way keeps its default on the new item.
                    If Not .IsSimioseisNull() Then
                        oAstheniRandevou.Simioseis = .Simioseis
                    End If

                    oAstheniRandevou.KatastasiRandevou = .Katastasi
                    oAstheniRandevou.AutoKatastasi = .AutoKatastasi
                    oAstheniRandevou.AutoDelete = .AutoDelete

                    If Not .IsOnomaNull() Then
                        oAstheniRandevou.AstheniOnoma = .Onoma
                    End If

                    If Not .IsEponimoNull() Then
                        oAstheniRandevou.AstheniEponimo = .Eponimo
                    End If

                    If Not .IsPatronimoNull() Then
                        oAstheniRandevou.AstheniPatronimo = .Patronimo
                    End If

                    If Not .IsAllDayNull() Then
                        oAstheniRandevou.AllDay = .AllDay
                    End If

                    ' A null OutlookEntryId means no matching helper row was joined. The item then
                    ' gets an empty entry id, and SyncID is set only when an entry id exists.
                    If Not IsDBNull(.Item("OutlookEntryId")) Then
                        oAstheniRandevou.OutlookEntryId = .OutlookEntryId
                        oAstheniRandevou.SyncID = .SyncID
                    Else
                        oAstheniRandevou.OutlookEntryId = ""
                    End If

                    If Not IsDBNull(.Item("LastModificationTime")) Then oAstheniRandevou.LastModificationTime = .LastModificationTime
                    If Not IsDBNull(.Item("CreationTime")) Then oAstheniRandevou.CreationTime = .CreationTime

                    ' The phone columns go through ConvertDBNull with "" as the second argument,
                    ' so a patient with no phone stored gets that fallback instead of DBNull.
                    oAstheniRandevou.AstheniTil1 = ConvertDBNull(Of String)(.Item("Til1"), "")
                    oAstheniRandevou.AstheniTil2 = ConvertDBNull(Of String)(.Item("Til2"), "")
                    oAstheniRandevou.AstheniTil3 = ConvertDBNull(Of String)(.Item("Til3"), "")
                    oAstheniRandevou.AstheniTil4 = ConvertDBNull(Of String)(.Item("Til4"), "")
                    oAstheniRandevou.AstheniPerTil1 = ConvertDBNull(Of String)(.Item("PerTil1"), "")
                    oAstheniRandevou.AstheniPerTil2 = ConvertDBNull(Of String)(.Item("PerTil2"), "")
                    oAstheniRandevou.AstheniPerTil3 = ConvertDBNull(Of String)(.Item("PerTil3"), "")
                    oAstheniRandevou.AstheniPerTil4 = ConvertDBNull(Of String)(.Item("PerTil4"), "")


                    ' The abbreviations are read as Object, with Nothing as the fallback for
                    ' appointments that have no provider or operatory.
                    oAstheniRandevou.ProviderAbbreviation = ConvertDBNull(Of Object)(.Item("PROVIDER_ABBREVIATION"), Nothing)
                    oAstheniRandevou.OperatoryAbbreviation = ConvertDBNull(Of Object)(.Item("OPERATORY_ABBREVIATION"), Nothing)

                    oAstheniRandevou.oObjDB = ObjDB

                    Add(oAstheniRandevou)
                End With
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Returns how many distinct patients have appointments wholly inside the window. The inner
    ''' join leaves out appointments without a matching patient, and DISTINCT counts a patient with
    ''' three appointments once. So patient A with two visits and patient B with one give 2. A
    ''' KatastasiRand of -1 means any status, as in the loaders.
    ''' </summary>
    Public Function CountAstheneis(ByVal apo As String, ByVal ews As String, ByVal KatastasiRand As Integer) As Integer

        Dim iCount As Integer
        Dim objDR As IDataReader
        Dim DateChar As String = ObjDB.DBFace.GetDateSQLChar
        Dim SQLstring As String
        If KatastasiRand = -1 Then
            SQLstring = "SELECT COUNT(DISTINCT Astheneis.ID)as AstheneisCount FROM AsthenwnRandevou INNER JOIN " &
                        "Astheneis ON AsthenwnRandevou.IDAstheni=Astheneis.ID " &
                        "WHERE Enarksi >= " & SqlDate(apo, DateChar) &
                        " AND Liksi <= " & SqlDate(ews, DateChar)
        Else
            SQLstring = "SELECT COUNT(DISTINCT Astheneis.ID)as AstheneisCount FROM AsthenwnRandevou INNER JOIN " &
                        "Astheneis ON AsthenwnRandevou.IDAstheni=Astheneis.ID " &
                        "WHERE Enarksi >= " & SqlDate(apo, DateChar) &
                        " AND Liksi <= " & SqlDate(ews, DateChar) &
                        " AND Katastasi=" & KatastasiRand
        End If

        Try
            objDR = ObjDB.GetDataReader(SQLstring)
            While objDR.Read

                ' COUNT yields a single row, so only the first row is read. iCount stays 0 if no
                ' row comes back.
                iCount = objDR("AstheneisCount")
                Exit While

            End While

        Catch ex As Exception
            Throw ex
        Finally
            If objDR IsNot Nothing AndAlso Not objDR.IsClosed Then
                objDR.Close()
            End If
        End Try

        Return iCount

    End Function

    ''' <summary>
    ''' Sends each loaded item to the chosen calendar: the body is Simioseis and the subject is
    ''' "Eponimo Onoma". Enarksi and Liksi go through Date.Parse in the current culture, so they
    ''' must be text that culture can parse. Once cancellation is pending, the remaining items are
    ''' passed over without being created, and e.Cancel is set.
    ''' </summary>
    Public Sub TransferToOutlook(ByVal SelectedCalendar As Object, ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        'Transfers all  Randevou From Collection to Outlook

        Dim iCount As Integer
        Dim oOutlook As New GenLib.cOutlook
        iCount = 0
        Dim iPercentage As Integer

        For Each oAppointment As cAstheniRandevou In Me.List

            iCount = iCount + 1
            If worker.CancellationPending Then
                e.Cancel = True
            Else
                oOutlook.CreateAppointment(SelectedCalendar, oAppointment.Simioseis, String.Format("{0} {1}", oAppointment.AstheniEponimo, oAppointment.AstheniOnoma), _
                                  Date.Parse(oAppointment.Enarksi), Date.Parse(oAppointment.Liksi), False, GenLib.modEnums.OlBusyStatus.olBusy, "appointment@clinic.example")
                ' VB's / divides as floating point, and assigning to Integer rounds to the nearest
                ' even integer. With 3 items, item 1 gives 33.33, reported as 33, and item 2 gives
                ' 66.67, reported as 67. ReportProgress throws InvalidOperationException unless
                ' the worker has WorkerReportsProgress enabled.
                iPercentage = iCount / Me.List.Count * 100

                worker.ReportProgress(iPercentage)
            End If

        Next


    End Sub

    ''' <summary>
    ''' Shared and independent of the collection's list and oDB. The ASTHENWNRANDEVOU table is
    ''' cleared first, then the adapter's default source table "Table" is mapped to
    ''' AppointmentsTableName, so Fill writes into the table with that name. Passing a different
    ''' name fills a different table than the one cleared.
    ''' </summary>
    Public Shared Sub FillAppointmentsDataset(ByRef AppointmentsDataset As dsAppointments, ByVal AppointmentsTableName As String, ByRef oDB As DataWrk.cData)
        'Fills a dataset with all Appointments from Database

        Dim DA As IDataAdapter
        Dim SQLString As String = "SELECT * FROM AsthenwnRandevou"

        DA = oDB.GetDataAdapter(SQLString)
        AppointmentsDataset.ASTHENWNRANDEVOU.Clear()
        DA.TableMappings.Add("Table", AppointmentsTableName)
        DA.Fill(AppointmentsDataset)

    End Sub

End Class
