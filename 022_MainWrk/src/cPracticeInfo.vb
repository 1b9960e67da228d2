' Holds the single PracticeInfo record: the inherited cPerson fields plus the Eidikotita and Alla
' values, calendar sync settings, print layout, e-invoice settings and the roles flag. It moves
' these values between the PracticeInfo table and the properties of this class. The constructor
' hands the shared data object to the base class and keeps it for every query here.
' LoadPracticeInfoData fills all the properties from the table. ApothikefsiStoixeiwn,
' SaveEInvoiceRelatedData and SaveRolesEnabledFlag each write back a separate group of columns, so
' a caller loads, changes properties, then calls the save that covers them.
Imports GenLib
Public Class cPracticeInfo
    Inherits cPerson
    Private Const EMPTY_STRING As String = ""
    ''' <summary>
    ''' Data object received in the constructor; every query and command in this class runs through
    ''' it.
    ''' </summary>
    Private objDB As DataWrk.cData
    ''' <summary>
    ''' Backing fields for Eidikotita and Alla, which are read from and written to columns of the
    ''' same names.
    ''' </summary>
    Private mstrEidikotita As String
    Private mstrAlla As String
    Property Eidikotita() As String
        Get
            Eidikotita = mstrEidikotita
        End Get
        Set(ByVal Value As String)
            mstrEidikotita = Value
        End Set
    End Property
    Property Alla() As String
        Get
            Alla = mstrAlla
        End Get
        Set(ByVal Value As String)
            mstrAlla = Value
        End Set
    End Property

    ''' <summary>
    ''' GooglePassword holds the decrypted value in memory; only the GOOGLE_PASSWORD column holds
    ''' the encrypted form.
    ''' </summary>
    Property GoogleEmail As String
    Property GooglePassword As String
    Property GoogleCalendarGUID As String
    Property GoogleCalendarName As String
    Property GoogleCalendarSyncFlag As Boolean
    Property GoogleCalendarDaysBefore As Integer
    Property GoogleCalendarDaysAfter As Integer

    ''' <summary>
    ''' The print and e-invoice properties below are saved only by SaveEInvoiceRelatedData, never by
    ''' ApothikefsiStoixeiwn.
    ''' </summary>
    Property PrintLine1 As String
    Property PrintLine2 As String
    Property PrintLine3 As String
    Property PrintLine4 As String
    Property PrintLine5 As String
    Property PrintLogo As Byte()
    Property PrintGrandTotalInfo As String
    Property PrintNotes As String
    Property PrintFooterCenter As String
    Property PrintFooterLeft As String

    Property EInvoiceUserName As String
    Property EInvoiceApiToken As String
    Property EInvoiceSandbox As Boolean

    Property InvoiceEmailSubject As String
    Property InvoiceEmailBody As String

    ''' <summary>
    ''' Saved only by SaveRolesEnabledFlag.
    ''' </summary>
    Property RolesEnabled As Boolean

    Sub ApothikefsiStoixeiwn()
        'Αποθήκευση στοιχείων ιατρείου : final
        Dim objOBJDF As New DataWrk.DataFunctions
        ' Encrypts GooglePassword with the same two arguments that LoadPracticeInfoData uses to
        ' decrypt it; changing either in one place only would make stored passwords unreadable.
        Dim objCrypto As New GenLib.cCryptography
        Dim str As String
        ' Text values pass through GetStrForSQL and are placed inside quotes. The sync flag goes
        ' through DBFace.GetBool to match the database's boolean form, and the day counts and the
        ' inherited Branch are inserted unquoted. There is no WHERE clause, so every row of
        ' PracticeInfo is updated, while the other two saves target ID = 1.
        str = "UPDATE PracticeInfo SET " & "Onoma='" & DataWrk.DataFunctions.GetStrForSQL(Onoma) & "',Eponimo='" & DataWrk.DataFunctions.GetStrForSQL(Eponimo) & "',Dieftinsi='" & DataWrk.DataFunctions.GetStrForSQL(Dieftinsi) & "',Poli='" & DataWrk.DataFunctions.GetStrForSQL(Poli) & "',TK='" & DataWrk.DataFunctions.GetStrForSQL(TK) & "',LogariasmosTrapezas='" & DataWrk.DataFunctions.GetStrForSQL(LogariasmosTrapezas) & "',Trapeza='" & DataWrk.DataFunctions.GetStrForSQL(Trapeza) & "',PerTil1='" & DataWrk.DataFunctions.GetStrForSQL(PerTil1) & "',PerTil2='" & DataWrk.DataFunctions.GetStrForSQL(PerTil2) & "',PerTil3='" & DataWrk.DataFunctions.GetStrForSQL(PerTil3) & "',PerTil4='" & DataWrk.DataFunctions.GetStrForSQL(PerTil4) & "',Til1='" & DataWrk.DataFunctions.GetStrForSQL(Til1) & "',Til2='" & DataWrk.DataFunctions.GetStrForSQL(Til2) & "',Til3='" & DataWrk.DataFunctions.GetStrForSQL(Til3) & "',Til4='" & DataWrk.DataFunctions.GetStrForSQL(Til4) & "',Email='" & DataWrk.DataFunctions.GetStrForSQL(EMail) & "',Istoselida='" & DataWrk.DataFunctions.GetStrForSQL(Istoselida) & "',Eidikotita='" & DataWrk.DataFunctions.GetStrForSQL(Eidikotita) & "',NomosPerioxi='" & DataWrk.DataFunctions.GetStrForSQL(NomosPerioxi) & "',Alla='" & DataWrk.DataFunctions.GetStrForSQL(Alla) & "', Simioseis='" & DataWrk.DataFunctions.GetStrForSQL(Simioseis) & "',AFM='" & DataWrk.DataFunctions.GetStrForSQL(AFM) & "',GOOGLE_EMAIL='" & DataWrk.DataFunctions.GetStrForSQL(GoogleEmail) & "',GOOGLE_PASSWORD='" & DataWrk.DataFunctions.GetStrForSQL(objCrypto.EncryptString(GooglePassword, "CRYPTO_PASSWORD_PLACEHOLDER", "CRYPTO_SALT_PLACEHOLDER")) & "',GOOGLE_CALENDAR_GUID='" & DataWrk.DataFunctions.GetStrForSQL(GoogleCalendarGUID) & "',GOOGLE_CALENDAR_NAME='" & DataWrk.DataFunctions.GetStrForSQL(GoogleCalendarName) & "', GOOGLE_CALENDAR_SYNC_FLAG = " & objDB.DBFace.GetBool(GoogleCalendarSyncFlag) & " ,GOOGLE_CALENDAR_DAYS_BEFORE = " & GoogleCalendarDaysBefore.ToString & " ,GOOGLE_CALENDAR_DAYS_AFTER =" & GoogleCalendarDaysAfter.ToString & ", BRANCH_NUMBER = " & Branch.ToString
        Try
            objDB.ExecuteSQL(str, Nothing)
        Catch ex As Exception
            ' Update errors are passed on to the caller.
            Throw ex
        End Try

    End Sub

    Sub SaveEInvoiceRelatedData()
        ' Values go in as named parameters rather than as text, which lets PRINT_LOGO carry the
        ' image bytes. Only the row with ID = 1 is changed.
        Dim sSQL As String = "UPDATE PRACTICEINFO SET PRINT_LINE1 = @PRINT_LINE1, PRINT_LINE2 = @PRINT_LINE2, PRINT_LINE3 = @PRINT_LINE3, PRINT_LINE4 = @PRINT_LINE4, PRINT_LINE5 = @PRINT_LINE5, PRINT_LOGO = @PRINT_LOGO, PRINT_GRAND_TOTAL_INFO = @PRINT_GRAND_TOTAL_INFO, PRINT_NOTES = @PRINT_NOTES, PRINT_FOOTER_LEFT = @PRINT_FOOTER_LEFT, PRINT_FOOTER_CENTER = @PRINT_FOOTER_CENTER, EINVOICE_USER_NAME = @EINVOICE_USER_NAME, EINVOICE_API_TOKEN = @EINVOICE_API_TOKEN, EINVOICE_SANDBOX = @EINVOICE_SANDBOX, INVOICE_EMAIL_SUBJECT = @INVOICE_EMAIL_SUBJECT, INVOICE_EMAIL_BODY = @INVOICE_EMAIL_BODY WHERE ID = 1"

        ' The command is created on objDB's connection and disposed by Using even if execution
        ' throws; nothing is caught, so failures reach the caller.
        Using cmd = objDB.Connection.CreateCommand
            objDB.DBFace.AddParameter(cmd, "@PRINT_LINE1", PrintLine1)
            objDB.DBFace.AddParameter(cmd, "@PRINT_LINE2", PrintLine2)
            objDB.DBFace.AddParameter(cmd, "@PRINT_LINE3", PrintLine3)
            objDB.DBFace.AddParameter(cmd, "@PRINT_LINE4", PrintLine4)
            objDB.DBFace.AddParameter(cmd, "@PRINT_LINE5", PrintLine5)
            objDB.DBFace.AddParameter(cmd, "@PRINT_LOGO", PrintLogo)
            objDB.DBFace.AddParameter(cmd, "@PRINT_GRAND_TOTAL_INFO", PrintGrandTotalInfo)
            objDB.DBFace.AddParameter(cmd, "@PRINT_NOTES", PrintNotes)
            objDB.DBFace.AddParameter(cmd, "@PRINT_FOOTER_LEFT", PrintFooterLeft)
            objDB.DBFace.AddParameter(cmd, "@PRINT_FOOTER_CENTER", PrintFooterCenter)
            objDB.DBFace.AddParameter(cmd, "@EINVOICE_USER_NAME", EInvoiceUserName)
            objDB.DBFace.AddParameter(cmd, "@EINVOICE_API_TOKEN", EInvoiceApiToken)
            objDB.DBFace.AddParameter(cmd, "@EINVOICE_SANDBOX", EInvoiceSandbox)
            objDB.DBFace.AddParameter(cmd, "@INVOICE_EMAIL_SUBJECT", InvoiceEmailSubject)
            objDB.DBFace.AddParameter(cmd, "@INVOICE_EMAIL_BODY", InvoiceEmailBody)

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Sub SaveRolesEnabledFlag()
        ' Writes only the ROLES_ENABLED column, so the flag can be saved without touching any
        ' other setting.
        Dim sSQL As String = "UPDATE PRACTICEINFO SET ROLES_ENABLED = @ROLES_ENABLED WHERE ID = 1"

        Using cmd = objDB.Connection.CreateCommand
            objDB.DBFace.AddParameter(cmd, "@ROLES_ENABLED", RolesEnabled)
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Passes the same data object to cPerson and keeps it for this class's own queries.
    ''' </summary>
    Sub New(ByVal objDataWrkcData As DataWrk.cData)
        MyBase.New(objDataWrkcData)
        objDB = objDataWrkcData
    End Sub

    Sub LoadPracticeInfoData()
        Dim sSQL As String
        Dim DR As IDataReader = Nothing
        Dim objCrypto As New GenLib.cCryptography

        ' Every row is selected, but only the first row read is used.
        sSQL = "SELECT * FROM PracticeInfo"
        Try
            DR = objDB.GetDataReader(sSQL, Nothing)
            ' The result of Read is not checked, so the table must already hold a row. If it is
            ' empty, the first column access throws, and the Finally block still closes the
            ' reader.
            DR.Read()
            ' String.Concat turns a NULL column into an empty string, so the text properties are
            ' never Nothing after loading; for example, a NULL Trapeza column gives "".
            Onoma = String.Concat(DR("Onoma"))
            Eponimo = String.Concat(DR("Eponimo"))
            Eidikotita = String.Concat(DR("Eidikotita"))
            Dieftinsi = String.Concat(DR("Dieftinsi"))
            NomosPerioxi = String.Concat(DR("NomosPerioxi"))
            Poli = String.Concat(DR("Poli"))
            TK = String.Concat(DR("TK"))
            LogariasmosTrapezas = String.Concat(DR("LogariasmosTrapezas"))
            Trapeza = String.Concat(DR("Trapeza"))

            PerTil1 = String.Concat(DR("PerTil1"))
            PerTil2 = String.Concat(DR("PerTil2"))
            PerTil3 = String.Concat(DR("PerTil3"))
            PerTil4 = String.Concat(DR("PerTil4"))

            Til1 = String.Concat(DR("Til1"))
            Til2 = String.Concat(DR("Til2"))
            Til3 = String.Concat(DR("Til3"))
            Til4 = String.Concat(DR("Til4"))
            EMail = String.Concat(DR("EMail"))
            Istoselida = String.Concat(DR("Istoselida"))

            Alla = String.Concat(DR("Alla"))
            Simioseis = String.Concat(DR("Simioseis"))
            AFM = String.Concat(DR("AFM"))

            GoogleEmail = String.Concat(DR("GOOGLE_EMAIL"))
            ' A NULL column becomes an empty string before it is decrypted. The arguments must
            ' stay equal to those in ApothikefsiStoixeiwn.
            GooglePassword = objCrypto.DecryptString(String.Concat(DR("GOOGLE_PASSWORD")), "CRYPTO_PASSWORD_PLACEHOLDER", "CRYPTO_SALT_PLACEHOLDER")
            GoogleCalendarGUID = String.Concat(DR("GOOGLE_CALENDAR_GUID"))
            GoogleCalendarName = String.Concat(DR("GOOGLE_CALENDAR_NAME"))
            ' Convert.ToBoolean and Convert.ToInt32 reject DBNull, so these columns must hold
            ' values. Otherwise the load throws partway, and the properties read so far keep their
            ' new values.
            GoogleCalendarSyncFlag = Convert.ToBoolean(DR("GOOGLE_CALENDAR_SYNC_FLAG"))
            GoogleCalendarDaysBefore = Convert.ToInt32(DR("GOOGLE_CALENDAR_DAYS_BEFORE"))
            GoogleCalendarDaysAfter = Convert.ToInt32(DR("GOOGLE_CALENDAR_DAYS_AFTER"))

            PrintLine1 = String.Concat(DR("PRINT_LINE1"))
            PrintLine2 = String.Concat(DR("PRINT_LINE2"))
            PrintLine3 = String.Concat(DR("PRINT_LINE3"))
            PrintLine4 = String.Concat(DR("PRINT_LINE4"))
            PrintLine5 = String.Concat(DR("PRINT_LINE5"))
            ' NULL is checked first because DirectCast of DBNull to Byte() fails; a NULL logo
            ' leaves PrintLogo as Nothing.
            PrintLogo = If(objDB.DBFace.IsDBNull(DR, "PRINT_LOGO"), Nothing, DirectCast(DR("PRINT_LOGO"), Byte()))
            PrintGrandTotalInfo = String.Concat(DR("PRINT_GRAND_TOTAL_INFO"))
            PrintNotes = String.Concat(DR("PRINT_NOTES"))
            PrintFooterLeft = String.Concat(DR("PRINT_FOOTER_LEFT"))
            PrintFooterCenter = String.Concat(DR("PRINT_FOOTER_CENTER"))

            EInvoiceUserName = String.Concat(DR("EINVOICE_USER_NAME"))
            EInvoiceApiToken = String.Concat(DR("EINVOICE_API_TOKEN"))
            EInvoiceSandbox = Convert.ToBoolean(DR("EINVOICE_SANDBOX"))

            InvoiceEmailSubject = String.Concat(DR("INVOICE_EMAIL_SUBJECT"))
            InvoiceEmailBody = String.Concat(DR("INVOICE_EMAIL_BODY"))


            ' Branch is an inherited property; ApothikefsiStoixeiwn writes it back as
            ' BRANCH_NUMBER.
            Branch = Convert.ToInt32(DR("BRANCH_NUMBER"))

            RolesEnabled = Convert.ToBoolean(DR("ROLES_ENABLED"))

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success and failure alike; DR is still Nothing if GetDataReader itself
            ' threw.
            If DR IsNot Nothing Then DR.Close()
        End Try
    End Sub

    ''' <summary>
    ''' True only when both the API token and the user name are non-empty; for example, a user name
    ''' with an empty token gives False. EInvoiceSandbox plays no part in this check.
    ''' </summary>
    Function IsEInvoiceActivated() As Boolean
        Return Not String.IsNullOrEmpty(EInvoiceApiToken) AndAlso Not String.IsNullOrEmpty(EInvoiceUserName)
    End Function
End Class
