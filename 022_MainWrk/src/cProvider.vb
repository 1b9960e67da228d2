' Holds one row of the Providers table in public fields and moves it between the database and the
' object. Insert and Update go through a typed dsProviders dataset and an adapter obtained from
' objDB, storing the day flags and other switches as 1 or 0. LoadObjectWithData fills the dataset
' and hands its row to LoadObjectFromRow. The shared helpers work on the tables without an
' instance: HideResource sets CHHIDE, SetResourceRelations rewrites appointment links together
' with the scheduler's resource XML, and AdministratorExist checks for an administrator row. objDB
' must be set before any instance method that reaches the database.
Imports Microsoft.VisualBasic
Imports DataWrk
Imports System.Security.Cryptography
Imports System.Text
Imports MainWrk.modEnums

Public Class cProvider
    ''' <summary>
    ''' -1 marks an object not yet stored. Insert replaces it with the generated key.
    ''' </summary>
    Public ID As Integer = -1
    Public ProviderType As modEnums.Provider
    Public Name As String
    Public Abbreviation As String
    Public chMonday As Boolean
    Public chTuesday As Boolean
    Public chWednesday As Boolean
    Public chThursday As Boolean
    Public chFriday As Boolean
    Public chSaturday As Boolean
    Public chSunday As Boolean
    Public Notes As String
    Public AppointmentColor As Integer
    Public DefaultProvider As Boolean
    Public HideProvider As Boolean
    Public NotInAppointment As Boolean
    Public LastName As String
    Public MobilePhone As String
    Public Landline As String
    Public Password As String
    Public Role As Integer
    Public Status As ProviderStatus
    ''' <summary>
    ''' Connection used by Insert, Update, Delete and LoadObjectWithData. It must be assigned by the
    ''' caller first.
    ''' </summary>
    Public objDB As cData

    Public Sub Insert()
        Dim ds As dsProviders
        Dim provAdap As IDataAdapter
        Dim row As dsProviders.PROVIDERSRow
        Dim strSQL As String

        ' Asking for ID -1 returns no rows but still gives the adapter the table's columns, so the
        ' later dataset update sends the new row as an insert.
        strSQL = "SELECT * FROM Providers WHERE ID=-1"
        provAdap = objDB.GetDataAdapter(strSQL)
        ' Maps the adapter's default "Table" result onto the dataset's Providers table, so
        ' UpdateDataset finds the rows to write.
        provAdap.TableMappings.Add("Table", "Providers")
        ds = New dsProviders
        row = ds.PROVIDERS.NewPROVIDERSRow

        With row
            .ID = objDB.GetNewID
            ' A new provider's list position starts equal to its newly generated ID.
            .LISTPOSITION = .ID
            .NAME = Name
            .ABBREVIATION = Abbreviation
            .APPOINTMENTCOLOR = AppointmentColor
            ' Each Boolean field is stored as Short 1 or 0.
            .CHFRIDAY = If(chFriday, 1S, 0S)
            .CHMONDAY = If(chMonday, 1S, 0S)
            .CHSATURDAY = If(chSaturday, 1S, 0S)
            .CHSUNDAY = If(chSunday, 1S, 0S)
            .CHTHURSDAY = If(chThursday, 1S, 0S)
            .CHTUESDAY = If(chTuesday, 1S, 0S)
            .CHWEDNESDAY = If(chWednesday, 1S, 0S)
            .CHDEFAULT = If(DefaultProvider, 1S, 0S)
            .CHHIDE = If(HideProvider, 1S, 0S)
            .NOTES = Notes
            .PROVIDERTYPE = ProviderType
            .NOT_IN_APPOINTMENT = If(NotInAppointment, 1S, 0S)
            .LAST_NAME = LastName
            .MOBILE_PHONE = MobilePhone
            .LANDLINE_PHONE = Landline
            .PASSWORD = Password
            .ROLE = Role
            .STATUS = Status
        End With

        ds.PROVIDERS.Rows.Add(row)
        objDB.DBFace.UpdateDataset(ds, provAdap)

        ' Copies the generated key back, so a later Update or Delete targets the row just written.
        ID = row.ID
    End Sub

    Public Sub Update()
        Dim ds As dsProviders
        Dim provAdap As IDataAdapter
        Dim row As dsProviders.PROVIDERSRow
        Dim strSQL As String

        ' Me.ID is an Integer and is concatenated directly. If no row has this ID, for example an
        ' object never inserted whose ID is still -1, ds.PROVIDERS(0) throws.
        strSQL = "SELECT * FROM Providers WHERE ID=" & Me.ID
        provAdap = objDB.GetDataAdapter(strSQL)
        provAdap.TableMappings.Add("Table", "Providers")
        ds = New dsProviders
        provAdap.Fill(ds)
        row = ds.PROVIDERS(0)

        With row
            ' Every column is overwritten from the fields, so any field left unset replaces the
            ' stored value.
            .ID = ID
            .NAME = Me.Name
            .ABBREVIATION = Me.Abbreviation
            .APPOINTMENTCOLOR = Me.AppointmentColor
            .CHFRIDAY = If(Me.chFriday, 1S, 0S)
            .CHMONDAY = If(Me.chMonday, 1S, 0S)
            .CHSATURDAY = If(Me.chSaturday, 1S, 0S)
            .CHSUNDAY = If(Me.chSunday, 1S, 0S)
            .CHTHURSDAY = If(Me.chThursday, 1S, 0S)
            .CHTUESDAY = If(Me.chTuesday, 1S, 0S)
            .CHWEDNESDAY = If(Me.chWednesday, 1S, 0S)
            .CHDEFAULT = If(Me.DefaultProvider, 1S, 0S)
            .CHHIDE = If(Me.HideProvider, 1S, 0S)
            .NOTES = Me.Notes
            .PROVIDERTYPE = Me.ProviderType
            .NOT_IN_APPOINTMENT = If(Me.NotInAppointment, 1S, 0S)
            .LAST_NAME = Me.LastName
            .MOBILE_PHONE = Me.MobilePhone
            .LANDLINE_PHONE = Me.Landline
            .PASSWORD = Me.Password
            .ROLE = Me.Role
            .STATUS = Me.Status
        End With

        ' Only the one fetched row was changed, so the update writes back that single row.
        objDB.DBFace.UpdateDataset(ds, provAdap)
    End Sub

    Public Sub LoadObjectFromRow(ByVal row As dsProviders.PROVIDERSRow)
        With row
            ID = .ID
            ' NAME and ABBREVIATION are trimmed and read without a null check. NOTES is trimmed
            ' only when present. The other nullable text columns are copied as they are, with
            ' Nothing for null.
            Name = .NAME.Trim
            Abbreviation = .ABBREVIATION.Trim
            AppointmentColor = .APPOINTMENTCOLOR
            ' Each Short flag converts to Boolean, with any non-zero value becoming True. This
            ' matches the 1 or 0 written by Insert and Update.
            chFriday = .CHFRIDAY
            chMonday = .CHMONDAY
            chSaturday = .CHSATURDAY
            chSunday = .CHSUNDAY
            chThursday = .CHTHURSDAY
            chTuesday = .CHTUESDAY
            chWednesday = .CHWEDNESDAY
            DefaultProvider = .CHDEFAULT
            HideProvider = .CHHIDE
            Notes = If(.IsNOTESNull, Nothing, .NOTES.Trim)
            ProviderType = .PROVIDERTYPE
            NotInAppointment = .NOT_IN_APPOINTMENT
            LastName = If(.IsLAST_NAMENull, Nothing, .LAST_NAME)
            MobilePhone = If(.IsMOBILE_PHONENull, Nothing, .MOBILE_PHONE)
            Landline = If(.IsLANDLINE_PHONENull, Nothing, .LANDLINE_PHONE)
            Password = If(.IsPASSWORDNull, Nothing, .PASSWORD)
            Role = .ROLE
            Status = .STATUS
        End With
    End Sub

    Public Sub Delete(ByVal ThrowExceptionOnError As Boolean)
        Dim OldTryingSetToReconnect As Boolean
        Dim strSQL As String

        ' The current reconnect setting is saved so that the Finally block can put it back.
        OldTryingSetToReconnect = objDB.TryToReconnect

        strSQL = "DELETE FROM Providers WHERE ID = " & Me.ID

        Try
            'throw exception on error when try to delete an object that is used somewhere else in our db
            objDB.TryToReconnect = Not ThrowExceptionOnError

            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        Finally
            ' Restored even when the delete throws, so the changed reconnect behaviour lasts only
            ' for this one call.
            objDB.TryToReconnect = OldTryingSetToReconnect
        End Try

    End Sub

    Public Function LoadObjectWithData(ByVal strID As String) As Boolean
        Dim strSQL As String
        Dim ds As dsProviders
        Dim row As dsProviders.PROVIDERSRow

        strSQL = "SELECT * FROM Providers WHERE ID=" & SqlId(strID)
        ds = New dsProviders

        objDB.FillDataset(strSQL, ds, "PROVIDERS", True)

        ' When no row matches, the method returns False and leaves every field as it was.
        If ds.PROVIDERS.Rows.Count <= 0 Then
            Return False
        End If

        row = ds.PROVIDERS(0)

        With row
            LoadObjectFromRow(row)
        End With

        Return True
    End Function


    Public Function IsAvaillable(ByVal odate As Date) As Boolean
        With odate
            ' DayOfWeek counts from Sunday as 0 to Saturday as 6. A Wednesday date takes case 3
            ' and the answer is chWednesday, so each day simply returns its own flag.
            Select Case .DayOfWeek
                Case 0 'sunday
                    If chSunday = False Then Return False
                Case 1 ' monday
                    If chMonday = False Then Return False
                Case 2 'tuesday
                    If chTuesday = False Then Return False
                Case 3 'wednsday
                    If chWednesday = False Then Return False
                Case 4 'thursday
                    If chThursday = False Then Return False
                Case 5 'friday
                    If chFriday = False Then Return False
                Case 6 'saturday
                    If chSaturday = False Then Return False
            End Select

            Return True
        End With
    End Function

    ''' <summary>
    ''' Values stored in the STATUS column through the Status field.
    ''' </summary>
    Public Enum ProviderStatus
        Inactive = 0
        Active = 1
    End Enum

    Public Function GetFullName() As String
        Dim FullName As String

        ' The & operator treats a Nothing LastName as empty, and Trim removes the leftover space.
        ' With LastName Nothing and Name "Lee", the result is "Lee" rather than " Lee".
        FullName = LastName & " " & Name
        Return FullName.Trim
    End Function


    Public Shared Sub HideResource(ByVal ProviderID As Object, ByVal Hide As Boolean, ByRef oDB As cData)
        ' ProviderID arrives as Object and is converted to a 64-bit integer under invariant
        ' culture. GetBool supplies the database's literal for the flag.
        oDB.ExecuteSQL(String.Format("UPDATE PROVIDERS SET CHHIDE={0} WHERE ID={1}", oDB.DBFace.GetBool(Hide), Convert.ToInt64(ProviderID, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)))
    End Sub

    Private Shared Function SqlId(ByVal Value As String) As String
        Return Long.Parse(Value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Shared Sub SetResourceRelations(ByVal ProvId As Integer, ByVal ProvType As modEnums.Provider, ByVal ResourceRelations As modEnums.ResourceRelations, ByRef oDB As cData)

        Dim ProviderColumn As String
        Dim NOTProviderColumn As String
        Dim strSQL As String

        ' Doctor and Partner links live in PROVIDERID, and every other type lives in OPERATORYID.
        ' The opposite column is kept so RESOURCE_IDS can be rebuilt from it.
        If ProvType = modEnums.Provider.Doctor Or ProvType = modEnums.Provider.Partner Then
            ProviderColumn = "PROVIDERID"
            NOTProviderColumn = "OPERATORYID"
        Else
            ProviderColumn = "OPERATORYID"
            NOTProviderColumn = "PROVIDERID"
        End If

        Select Case ResourceRelations
            Case modEnums.ResourceRelations.DiagrafiSysxetisisApoResource

                Dim RessRC As New DevExpress.XtraScheduler.ResourceIdCollection
                'insert a dummy resource, to take a form of the resource id collection xml data
                RessRC.Add(55555)


                'convert that resource id collection to xml
                Dim Xml As String = New DevExpress.XtraScheduler.Xml.AppointmentResourceIdCollectionXmlPersistenceHelper(RessRC).ToXml
                '    <ap:ResourceId Value="55555" Type="System.Int32" />

                'doing this to avoin resource id bug
                'change the dummy resource id value with a soft code so when searching for 
                'appointments we can replace that value with the real integery value of the
                'NOTProviderColumn
                Xml = Xml.Replace("55555", "' || {0} || '")


                'replace the NOTProviderColumn value to the xml
                Xml = String.Format(Xml, NOTProviderColumn)

                ' Clears the link for each appointment pointing at ProvId. Where the other column
                ' still holds a resource, RESOURCE_IDS becomes the XML with that column's value
                ' joined in by SQL ||; otherwise it becomes NULL. For Doctor 7, rows with
                ' PROVIDERID = 7 lose that link and get XML built from OPERATORYID.
                strSQL = "UPDATE ASTHENWNRANDEVOU SET {0} = NULL, RESOURCE_IDS = CASE WHEN {1} IS NOT NULL THEN '{3}' ELSE NULL END WHERE {0} = {2} "
                strSQL = String.Format(strSQL, ProviderColumn, NOTProviderColumn, ProvId, Xml)
                oDB.ExecuteSQL(strSQL)

            Case modEnums.ResourceRelations.ProsthikiSysxetisisSeResource

                'convert a resource collection to xml
                Dim RessRC As New DevExpress.XtraScheduler.ResourceIdCollection
                ' The real provider id replaces any placeholder, so this XML needs no SQL
                ' concatenation.
                RessRC.Add(ProvId)

                'convert that resource id collection to xml
                Dim Xml As String = New DevExpress.XtraScheduler.Xml.AppointmentResourceIdCollectionXmlPersistenceHelper(RessRC).ToXml

                ' Only appointments with neither link are assigned to ProvId, with RESOURCE_IDS
                ' holding the XML for that single id. Appointments that already have a link are
                ' left unchanged.
                strSQL = String.Format("UPDATE ASTHENWNRANDEVOU SET {0} = {1}, RESOURCE_IDS = '{2}' WHERE PROVIDERID IS NULL AND OPERATORYID IS NULL", ProviderColumn, ProvId, Xml)
                oDB.ExecuteSQL(strSQL)
        End Select

    End Sub

    Public Function GetPasswordHash(ByVal PlainPassword As String) As String
        ' In VB, comparing with "" is also true for Nothing, so both return an empty string
        ' without hashing.
        If PlainPassword = "" Then Return ""

        Dim Clear() As Byte
        Dim Hash() As Byte
        Dim Crypto As SHA256

        Crypto = SHA256.Create
        Clear = UTF8Encoding.UTF8.GetBytes(PlainPassword)
        Hash = Crypto.ComputeHash(Clear)
        ' The 32-byte SHA-256 digest is turned into a string by decoding it as UTF-8. The result
        ' is comparable only with values produced by this same method.
        Return UTF8Encoding.UTF8.GetString(Hash)
    End Function

    Public Shared Function AdministratorExist(ByVal objDB As cData) As Boolean
        Dim rd As IDataReader
        Dim Sql As String

        ' FIRST 1 limits the result to one row, since only existence matters.
        Sql = "SELECT FIRST 1 ROLE FROM PROVIDERS WHERE ROLE = " & cUserRole.ADMINISTRATOR_ROLE_DB_ID

        rd = objDB.GetDataReader(Sql)

        ' Using disposes the reader even when Return True leaves the block early.
        Using rd

            If rd.Read Then Return True

        End Using

        Return False

    End Function

End Class
