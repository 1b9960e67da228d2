' Holds one invoice header and its lines in memory, loads them from the INVOICES and INVOICE_LINES
' tables, and writes them back through objDB. Each write method opens its own transaction on
' objDB.Connection, so objDB must be assigned before any database call. Status moves from
' NewRecord to Draft, then to Issued or IssuedPendingEInvoice, then from IssuedPendingEInvoice to
' IssuedWithEInvoice, with Voided reachable through the void methods. The issuing methods draw the
' next serial number from SERIES, write the header, rewrite every line and insert the related
' payment (and optionally a charge) inside one transaction, so either all of these persist or none
' do.
Imports DataWrk
Imports GenLib
Imports Invoice

Partial Public Class cInvoice

    ''' <summary>
    ''' Data access object that every database method dereferences for its connection, readers and
    ''' parameter helpers; it must be set before Load or any write.
    ''' </summary>
    Public objDB As cData
    Public Const PAYMENT_METHOD_EPI_PISTWSEI_DB_ID As Integer = 2  'Hard-coded value that matches invoice payment method with id == 2 

#Region "Private Variables"

    ''' <summary>
    ''' Database key; stays 0 until Load reads a row or an insert returns the generated ID, and
    ''' every update, void, delete and line rewrite uses it in its WHERE clause.
    ''' </summary>
    Private _ID As Integer
    Private _PatientID As Integer
    Private _SeriesID As Integer
    Private _SeriesName As String
    Private _SeriesAbbreviation As String
    Private _EInvoiceInvoiceType As Invoice.InvoiceTypeEnum
    Private _PaymentMethodID As Integer
    Private _EInvoicePaymentMethodType As Invoice.PaymentMethodsEnum
    Private _PaymentMethodName As String
    ''' <summary>
    ''' Nullable: empty for drafts, filled from the SERIES counter by the issuing methods or by
    ''' Load, and tested by IsImmutable.
    ''' </summary>
    Private _SerialNumber As Long?
    Private _IssueDate As Date
    Private _PrintNotes As String
    Private _PrivateNotes As String
    Private _PatientFullName As String
    Private _PatientAddress As String
    Private _PatientCity As String
    Private _PatientPhoneNumber As String
    Private _PatientProfession As String
    Private _PatientVatNumber As String
    Private _EInvoiceUID As String
    ''' <summary>
    ''' Nullable so an invoice without an e-invoice result keeps the column as NULL when Load reads
    ''' it back.
    ''' </summary>
    Private _EInvoiceMARK As Long?
    Private _EInvoiceQrUrl As String
    Private _EInvoiceCancelationMARK As Long?
    ''' <summary>
    ''' Starts as NewRecord and changes only when a save method sets it after running its SQL, or
    ''' when Load reads the STATUS column.
    ''' </summary>
    Private _Status As InvoiceStatus = InvoiceStatus.NewRecord
    ''' <summary>
    ''' Created as an empty list so Load can Add to it and NetSummary and the line rewrite can loop
    ''' without a null check; assigning Nothing through the property would make those loops throw.
    ''' </summary>
    Private _InvoiceLines As New List(Of InvoiceLine)
    Private _CreatedAt As Date
    Private _UpdatedAt As Date

#End Region

#Region "Public Properties"

    Public Property ID() As Integer
        Get
            ID = _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property

    Public Property PatientID() As Integer
        Get
            PatientID = _PatientID
        End Get
        Set(ByVal value As Integer)
            _PatientID = value
        End Set
    End Property

    Public Property SeriesID() As Integer
        Get
            SeriesID = _SeriesID
        End Get
        Set(ByVal value As Integer)
            _SeriesID = value
        End Set
    End Property

    Public Property SeriesName() As String
        Get
            SeriesName = _SeriesName
        End Get
        Set(ByVal value As String)
            _SeriesName = value
        End Set
    End Property

    Public Property SeriesAbbreviation() As String
        Get
            SeriesAbbreviation = _SeriesAbbreviation
        End Get
        Set(ByVal value As String)
            _SeriesAbbreviation = value
        End Set
    End Property

    Public Property EInvoiceInvoiceType() As Invoice.InvoiceTypeEnum
        Get
            EInvoiceInvoiceType = _EInvoiceInvoiceType
        End Get
        Set(ByVal value As Invoice.InvoiceTypeEnum)
            _EInvoiceInvoiceType = value
        End Set
    End Property

    Public Property PaymentMethodID() As Integer
        Get
            PaymentMethodID = _PaymentMethodID
        End Get
        Set(ByVal value As Integer)
            _PaymentMethodID = value
        End Set
    End Property

    Public Property EInvoicePaymentMethodType() As Invoice.PaymentMethodsEnum
        Get
            EInvoicePaymentMethodType = _EInvoicePaymentMethodType
        End Get
        Set(ByVal value As Invoice.PaymentMethodsEnum)
            _EInvoicePaymentMethodType = value
        End Set
    End Property

    Public Property PaymentMethodName() As String
        Get
            PaymentMethodName = _PaymentMethodName
        End Get
        Set(ByVal value As String)
            _PaymentMethodName = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning this in memory does not touch the SERIES counter; only GetNextInvoiceSerialNumber
    ''' draws a new number.
    ''' </summary>
    Public Property SerialNumber() As Long?
        Get
            SerialNumber = _SerialNumber
        End Get
        Set(ByVal value As Long?)
            _SerialNumber = value
        End Set
    End Property

    Public Property IssueDate() As Date
        Get
            IssueDate = _IssueDate
        End Get
        Set(ByVal value As Date)
            _IssueDate = value
        End Set
    End Property

    Public Property PrintNotes() As String
        Get
            PrintNotes = _PrintNotes
        End Get
        Set(ByVal value As String)
            _PrintNotes = value
        End Set
    End Property

    Public Property PrivateNotes() As String
        Get
            PrivateNotes = _PrivateNotes
        End Get
        Set(ByVal value As String)
            _PrivateNotes = value
        End Set
    End Property

    Public Property PatientFullName() As String
        Get
            PatientFullName = _PatientFullName
        End Get
        Set(ByVal value As String)
            _PatientFullName = value
        End Set
    End Property

    Public Property PatientAddress() As String
        Get
            PatientAddress = _PatientAddress
        End Get
        Set(ByVal value As String)
            _PatientAddress = value
        End Set
    End Property

    Public Property PatientCity() As String
        Get
            PatientCity = _PatientCity
        End Get
        Set(ByVal value As String)
            _PatientCity = value
        End Set
    End Property

    Public Property PatientPhoneNumber() As String
        Get
            PatientPhoneNumber = _PatientPhoneNumber
        End Get
        Set(ByVal value As String)
            _PatientPhoneNumber = value
        End Set
    End Property

    Public Property PatientProfession() As String
        Get
            PatientProfession = _PatientProfession
        End Get
        Set(ByVal value As String)
            _PatientProfession = value
        End Set
    End Property

    Public Property PatientVatNumber() As String
        Get
            PatientVatNumber = _PatientVatNumber
        End Get
        Set(ByVal value As String)
            _PatientVatNumber = value
        End Set
    End Property

    Public Property EInvoiceUID() As String
        Get
            EInvoiceUID = _EInvoiceUID
        End Get
        Set(ByVal value As String)
            _EInvoiceUID = value
        End Set
    End Property

    Public Property EInvoiceMARK() As Long?
        Get
            EInvoiceMARK = _EInvoiceMARK
        End Get
        Set(ByVal value As Long?)
            _EInvoiceMARK = value
        End Set
    End Property

    Public Property EInvoiceQrUrl() As String
        Get
            EInvoiceQrUrl = _EInvoiceQrUrl
        End Get
        Set(ByVal value As String)
            _EInvoiceQrUrl = value
        End Set
    End Property

    Public Property EInvoiceCancelationMARK() As Long?
        Get
            EInvoiceCancelationMARK = _EInvoiceCancelationMARK
        End Get
        Set(ByVal value As Long?)
            _EInvoiceCancelationMARK = value
        End Set
    End Property

    ''' <summary>
    ''' The setter only changes memory; the database STATUS column is written by the save, issue and
    ''' void methods.
    ''' </summary>
    Public Property Status() As InvoiceStatus
        Get
            Status = _Status
        End Get
        Set(ByVal value As InvoiceStatus)
            _Status = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the same list instance, so callers add, remove or edit lines directly, and those
    ''' edits reach the database only on the next save or issue call.
    ''' </summary>
    Public Property InvoiceLines() As List(Of InvoiceLine)
        Get
            InvoiceLines = _InvoiceLines
        End Get
        Set(ByVal value As List(Of InvoiceLine))
            _InvoiceLines = value
        End Set
    End Property

    Public Property CreatedAt() As Date
        Get
            CreatedAt = _CreatedAt
        End Get
        Set(ByVal value As Date)
            _CreatedAt = value
        End Set
    End Property

    Public Property UpdatedAt() As Date
        Get
            UpdatedAt = _UpdatedAt
        End Get
        Set(ByVal value As Date)
            _UpdatedAt = value
        End Set
    End Property

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' True only when a serial number is present and positive. For example, Nothing gives False, 0
    ''' gives False and 17 gives True. AndAlso skips the comparison when the value is Nothing, so a
    ''' draft never reaches the nullable comparison.
    ''' </summary>
    Public Function IsImmutable() As Boolean
        IsImmutable = SerialNumber IsNot Nothing AndAlso SerialNumber > 0
    End Function

    ''' <summary>
    ''' Fills the properties from the INVOICES row with the given ID and then appends that invoice's
    ''' lines. When no row matches, nothing is assigned and no lines are read.
    ''' </summary>
    Public Sub Load(ByVal InvoiceID As Integer)

        Dim dtr As IDataReader
        Dim Sql As String
        Sql = "SELECT * FROM INVOICES WHERE ID = " & InvoiceID

        ' No transaction is passed, so the read runs outside the write transactions used elsewhere
        ' in this class.
        dtr = objDB.GetDataReader(Sql, Nothing)
        Using dtr


            ' Only the first row is read; ID is the key, so at most one header row is expected.
            If dtr.Read Then

                ID = CInt(dtr("ID"))
                PatientID = CInt(dtr("PATIENT_ID"))
                SeriesID = CInt(dtr("SERIES_ID"))
                ' ConvertDBNull turns a DBNull column into the given default, Nothing here, so
                ' optional text columns become Nothing rather than throwing on a cast.
                SeriesName = ConvertDBNull(Of String)(dtr("SERIES_NAME"), Nothing)
                SeriesAbbreviation = ConvertDBNull(Of String)(dtr("SERIES_ABBREVIATION"), Nothing)
                ' The integer column is converted to the enum implicitly; the same happens for the
                ' payment method type and for Status further down.
                EInvoiceInvoiceType = CInt(dtr("EINVOICE_INVOICE_TYPE"))
                PaymentMethodID = CInt(dtr("PAYMENT_METHOD_ID"))
                PaymentMethodName = ConvertDBNull(Of String)(dtr("PAYMENT_METHOD_NAME"), Nothing)
                EInvoicePaymentMethodType = CInt(dtr("EINVOICE_PAYMENT_METHOD_TYPE"))
                ' Read as Long? so a NULL serial stays Nothing and IsImmutable reports False for
                ' drafts.
                SerialNumber = ConvertDBNull(Of Long?)(dtr("SERIAL_NUMBER"), Nothing)
                IssueDate = CDate(dtr("ISSUE_DATE"))
                PatientFullName = ConvertDBNull(Of String)(dtr("PATIENT_FULL_NAME"), Nothing)
                PatientAddress = ConvertDBNull(Of String)(dtr("PATIENT_ADDRESS"), Nothing)
                PatientCity = ConvertDBNull(Of String)(dtr("PATIENT_CITY"), Nothing)
                PatientProfession = ConvertDBNull(Of String)(dtr("PATIENT_PROFESSION"), Nothing)
                PatientPhoneNumber = ConvertDBNull(Of String)(dtr("PATIENT_PHONE_NUMBER"), Nothing)
                PatientVatNumber = ConvertDBNull(Of String)(dtr("PATIENT_VAT_NUMBER"), Nothing)
                PrintNotes = ConvertDBNull(Of String)(dtr("PRINT_NOTES"), Nothing)
                PrivateNotes = ConvertDBNull(Of String)(dtr("PRIVATE_NOTES"), Nothing)
                EInvoiceUID = ConvertDBNull(Of String)(dtr("EINVOICE_UID"), Nothing)
                EInvoiceMARK = ConvertDBNull(Of Long?)(dtr("EINVOICE_MARK"), Nothing)
                EInvoiceCancelationMARK = ConvertDBNull(Of Long?)(dtr("EINVOICE_CANCELATION_MARK"), Nothing)
                EInvoiceQrUrl = ConvertDBNull(Of String)(dtr("EINVOICE_QRURL"), Nothing)
                Status = CShort(dtr("STATUS"))
                ' The header reader is closed before the line query opens a second reader on the
                ' same connection, because many ADO.NET providers allow only one open reader per
                ' connection.
                dtr.Close()

                Sql = "SELECT * FROM INVOICE_LINES WHERE INVOICE_ID = " & InvoiceID
                ' Reassigning dtr does not change what the outer Using disposes: it keeps the
                ' header reader it captured on entry, and the inner Using disposes the line
                ' reader.
                dtr = objDB.GetDataReader(Sql, Nothing)

                Using dtr

                    While dtr.Read()

                        ' Lines are appended in the order the database returns them, since the
                        ' query has no ORDER BY. The GROSS and VAT columns are not read back.
                        InvoiceLines.Add(New InvoiceLine With {.ID = CInt(dtr("ID")),
                                                      .InvoiceID = CInt(dtr("INVOICE_ID")),
                                                      .TreatmentID = CInt(dtr("TREATMENT_ID")),
                                                      .ItemDescription = CStr(dtr.Item("TREATMENT_NAME")),
                                                     .ItemNetPrice = CDec(dtr("NET_ITEM_PRICE")),
                                                     .Quantity = CDec(dtr("QUANTITY")),
                                                     .Discount = CDec(dtr("ITEM_PERCENTAGE_DISCOUNT")),
                                                     .VatTotal = CDec(dtr("VAT_TOTAL")),
                                                     .NetTotal = CDec(dtr("NET_TOTAL"))
                                                     })

                    End While

                End Using

            End If

        End Using

    End Sub

    ''' <summary>
    ''' Inserts the in-memory invoice as a new Draft row, takes the generated ID and writes its
    ''' lines, all in one transaction. No serial number is drawn here, so the draft keeps whatever
    ''' SerialNumber holds in memory.
    ''' </summary>
    Public Sub InsertDraftInvoice()

        Dim Sql As String
        Sql = GetInsertInvoiceSQL()

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                ' One timestamp is used for both fields so CreatedAt and UpdatedAt are equal on a
                ' new row.
                Dim CreatedDate As Date = Now
                CreatedAt = CreatedDate
                UpdatedAt = CreatedDate

                ' Binds the header columns from the current properties, with Draft passed in as
                ' the status to store.
                AddObjectValuesToDataParameters(cmd, InvoiceStatus.Draft)

                ' The INSERT ends in RETURNING ID, and this output parameter receives that
                ' generated key once the command runs.
                Dim ID_Param As IDbDataParameter
                ID_Param = cmd.CreateParameter()
                ID_Param.ParameterName = "ID"
                ID_Param.Direction = ParameterDirection.Output
                cmd.Parameters.Add(ID_Param)

                cmd.CommandText = Sql
                cmd.Transaction = transaction

                cmd.ExecuteNonQuery()
                ' ID must be set before the line rewrite, because that step uses it both for the
                ' DELETE filter and as INVOICE_ID on every inserted line.
                ID = CInt(ID_Param.Value)
                Status = InvoiceStatus.Draft
                UpdateOrInsertInvoiceLines(transaction)

                ' If any earlier step throws, Commit is never reached and disposing the
                ' transaction rolls back the header insert and any lines already written.
                transaction.Commit()

            End Using
        End Using

    End Sub

    Private Function GetUpdateInvoiceSQL() As String
        GetUpdateInvoiceSQL = "UPDATE INVOICES SET SERIES_ID = @SERIES_ID, EINVOICE_INVOICE_TYPE = @EINVOICE_INVOICE_TYPE, SERIAL_NUMBER = @SERIAL_NUMBER, ISSUE_DATE = @ISSUE_DATE, PATIENT_ID = @PATIENT_ID, PRINT_NOTES = @PRINT_NOTES, PRIVATE_NOTES = @PRIVATE_NOTES, CREATED_AT = @CREATED_AT, UPDATED_AT = @UPDATED_AT, PAYMENT_METHOD_ID = @PAYMENT_METHOD_ID, EINVOICE_PAYMENT_METHOD_TYPE = @EINVOICE_PAYMENT_METHOD_TYPE, PATIENT_ADDRESS = @PATIENT_ADDRESS, PATIENT_FULL_NAME = @PATIENT_FULL_NAME, PATIENT_CITY = @PATIENT_CITY, PATIENT_PHONE_NUMBER = @PATIENT_PHONE_NUMBER, PATIENT_PROFESSION = @PATIENT_PROFESSION, PATIENT_VAT_NUMBER = @PATIENT_VAT_NUMBER, SERIES_NAME = @SERIES_NAME, SERIES_ABBREVIATION = @SERIES_ABBREVIATION, PAYMENT_METHOD_NAME = @PAYMENT_METHOD_NAME, EINVOICE_UID = @EINVOICE_UID, EINVOICE_MARK = @EINVOICE_MARK, EINVOICE_CANCELATION_MARK = @EINVOICE_CANCELATION_MARK, EINVOICE_QRURL = @EINVOICE_QRURL, STATUS = @STATUS WHERE ID = @ID"
    End Function

    ''' <summary>
    ''' Parameter names match those in the UPDATE statement, so the same binding helper serves both.
    ''' RETURNING ID feeds the output parameter named ID.
    ''' </summary>
    Private Function GetInsertInvoiceSQL() As String
        GetInsertInvoiceSQL = "INSERT INTO INVOICES (SERIES_ID, EINVOICE_INVOICE_TYPE, SERIAL_NUMBER, ISSUE_DATE, PATIENT_ID, PRINT_NOTES, PRIVATE_NOTES, CREATED_AT, UPDATED_AT, PAYMENT_METHOD_ID, EINVOICE_PAYMENT_METHOD_TYPE, PATIENT_ADDRESS, PATIENT_FULL_NAME, PATIENT_CITY, PATIENT_PHONE_NUMBER, PATIENT_PROFESSION, PATIENT_VAT_NUMBER, SERIES_NAME, SERIES_ABBREVIATION, PAYMENT_METHOD_NAME, EINVOICE_UID, EINVOICE_MARK, EINVOICE_CANCELATION_MARK, EINVOICE_QRURL, STATUS) VALUES (@SERIES_ID, @EINVOICE_INVOICE_TYPE, @SERIAL_NUMBER, @ISSUE_DATE, @PATIENT_ID, @PRINT_NOTES, @PRIVATE_NOTES, @CREATED_AT, @UPDATED_AT, @PAYMENT_METHOD_ID, @EINVOICE_PAYMENT_METHOD_TYPE, @PATIENT_ADDRESS, @PATIENT_FULL_NAME, @PATIENT_CITY, @PATIENT_PHONE_NUMBER, @PATIENT_PROFESSION, @PATIENT_VAT_NUMBER, @SERIES_NAME, @SERIES_ABBREVIATION, @PAYMENT_METHOD_NAME, @EINVOICE_UID, @EINVOICE_MARK, @EINVOICE_CANCELATION_MARK, @EINVOICE_QRURL, @STATUS) RETURNING ID"
    End Function

    ''' <summary>
    ''' Overwrites the existing row identified by ID with the in-memory values and keeps Draft as
    ''' the status, then replaces all of its lines within the same transaction.
    ''' </summary>
    Public Sub UpdateDraftInvoice()

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                UpdatedAt = Now
                AddObjectValuesToDataParameters(cmd, InvoiceStatus.Draft)

                objDB.DBFace.AddParameter(cmd, "@ID", ID)

                cmd.CommandText = GetUpdateInvoiceSQL()
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()
                UpdateOrInsertInvoiceLines(transaction)
                transaction.Commit()

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Turns an existing draft into an Issued invoice. Inside one transaction it draws the serial,
    ''' rewrites the header and lines, records the payment and optionally a charge, so a failure at
    ''' any step also undoes the counter increment.
    ''' </summary>
    Public Sub IssueInvoiceFromDraft(ByVal InsertRealtedPatientCharge As Boolean)

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                ' Runs before the parameters are built from the object's values, so the newly
                ' drawn serial number is the one written to SERIAL_NUMBER.
                GetNextInvoiceSerialNumber(transaction)

                UpdatedAt = Now
                AddObjectValuesToDataParameters(cmd, InvoiceStatus.Issued)

                objDB.DBFace.AddParameter(cmd, "@ID", ID)

                cmd.CommandText = GetUpdateInvoiceSQL()
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()
                UpdateOrInsertInvoiceLines(transaction)
                ' Receives this instance and the open transaction, so the payment row commits or
                ' rolls back together with the invoice.
                cPayment.InsertPaymentForRelatedInvoice(Me, transaction)
                'InsertRealtedPatientCharge does not applies when issuing an invoice
                'but a parameter for this case is being used for generalization purposes.
                If InsertRealtedPatientCharge Then
                    ' Only runs when the caller asks for it, and shares the same transaction as
                    ' the payment.
                    cCharge.InsertChargeForRelatedInvoice(Me, transaction)
                End If
                ' Set before Commit, so if Commit throws, the in-memory status already reads
                ' Issued even though the database was rolled back.
                Status = InvoiceStatus.Issued
                transaction.Commit()

            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Same sequence as IssueInvoiceFromDraft, but the row is stored as IssuedPendingEInvoice, the
    ''' state that IssueEInvoiceFromPending later moves to IssuedWithEInvoice.
    ''' </summary>
    Public Sub IssuePendingEInvoiceFromDraft(ByVal InsertRealtedPatientCharge As Boolean)

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                GetNextInvoiceSerialNumber(transaction)

                UpdatedAt = Now
                AddObjectValuesToDataParameters(cmd, InvoiceStatus.IssuedPendingEInvoice)

                objDB.DBFace.AddParameter(cmd, "@ID", ID)

                cmd.CommandText = GetUpdateInvoiceSQL()
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()
                UpdateOrInsertInvoiceLines(transaction)
                cPayment.InsertPaymentForRelatedInvoice(Me, transaction)
                'InsertRealtedPatientCharge does not applies when issuing an invoice
                'but a parameter for this case is being used for generalization purposes.
                If InsertRealtedPatientCharge Then
                    cCharge.InsertChargeForRelatedInvoice(Me, transaction)
                End If
                Status = InvoiceStatus.IssuedPendingEInvoice
                transaction.Commit()

            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Creates and issues an invoice in one step. The serial is drawn first, then the row is
    ''' inserted with Issued status, the generated ID is captured, and lines, payment and optional
    ''' charge are written before the single commit.
    ''' </summary>
    Public Sub IssueNewInvoice(ByVal InsertRealtedPatientCharge As Boolean)

        Dim Sql As String
        Sql = GetInsertInvoiceSQL()

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                GetNextInvoiceSerialNumber(transaction)

                Dim CreatedDate As Date = Now
                CreatedAt = CreatedDate
                UpdatedAt = CreatedDate
                AddObjectValuesToDataParameters(cmd, InvoiceStatus.Issued)

                Dim ID_Param As IDbDataParameter
                ID_Param = cmd.CreateParameter()
                ID_Param.ParameterName = "ID"
                ID_Param.Direction = ParameterDirection.Output
                cmd.Parameters.Add(ID_Param)

                cmd.CommandText = Sql
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()
                ' The generated ID has to be in place before the lines and the payment are
                ' written, since both depend on this invoice's key.
                ID = CInt(ID_Param.Value)
                Status = InvoiceStatus.Issued
                UpdateOrInsertInvoiceLines(transaction)
                cPayment.InsertPaymentForRelatedInvoice(Me, transaction)
                'InsertRealtedPatientCharge does not applies when issuing an invoice
                'but a parameter for this case is being used for generalization purposes.
                If InsertRealtedPatientCharge Then
                    cCharge.InsertChargeForRelatedInvoice(Me, transaction)
                End If

                transaction.Commit()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Insert-and-issue like IssueNewInvoice, but the stored status is IssuedPendingEInvoice,
    ''' leaving the row ready for IssueEInvoiceFromPending.
    ''' </summary>
    Public Sub IssueNewPendingEInvoice(ByVal InsertRealtedPatientCharge As Boolean)

        Dim Sql As String
        Sql = GetInsertInvoiceSQL()

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                GetNextInvoiceSerialNumber(transaction)

                Dim CreatedDate As Date = Now
                CreatedAt = CreatedDate
                UpdatedAt = CreatedDate
                AddObjectValuesToDataParameters(cmd, InvoiceStatus.IssuedPendingEInvoice)

                Dim ID_Param As IDbDataParameter
                ID_Param = cmd.CreateParameter()
                ID_Param.ParameterName = "ID"
                ID_Param.Direction = ParameterDirection.Output
                cmd.Parameters.Add(ID_Param)

                cmd.CommandText = Sql
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()
                ID = CInt(ID_Param.Value)
                Status = InvoiceStatus.IssuedPendingEInvoice
                UpdateOrInsertInvoiceLines(transaction)
                cPayment.InsertPaymentForRelatedInvoice(Me, transaction)
                'InsertRealtedPatientCharge does not applies when issuing an invoice
                'but a parameter for this case is being used for generalization purposes.
                If InsertRealtedPatientCharge Then
                    cCharge.InsertChargeForRelatedInvoice(Me, transaction)
                End If

                transaction.Commit()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Stores the e-invoice results (UID, MARK, QR URL, cancellation MARK), the VAT number, the new
    ''' status and the timestamp, and touches nothing else. Lines and payments are left alone. The
    ''' status and time are written only to the database, so the object's Status and UpdatedAt keep
    ''' their previous values.
    ''' </summary>
    Public Sub IssueEInvoiceFromPending()

        Dim Sql As String
        Sql = "UPDATE INVOICES SET EINVOICE_UID = @EINVOICE_UID, EINVOICE_MARK = @EINVOICE_MARK, EINVOICE_CANCELATION_MARK = @EINVOICE_CANCELATION_MARK, EINVOICE_QRURL = @EINVOICE_QRURL, STATUS = @STATUS, PATIENT_VAT_NUMBER = @PATIENT_VAT_NUMBER, UPDATED_AT = @UPDATED_AT WHERE ID = @ID"

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                objDB.DBFace.AddParameter(cmd, "@ID", ID)
                objDB.DBFace.AddParameter(cmd, "@STATUS", InvoiceStatus.IssuedWithEInvoice)
                objDB.DBFace.AddParameter(cmd, "@UPDATED_AT", Now)
                objDB.DBFace.AddParameter(cmd, "@EINVOICE_UID", EInvoiceUID)
                objDB.DBFace.AddParameter(cmd, "@EINVOICE_MARK", EInvoiceMARK)
                objDB.DBFace.AddParameter(cmd, "@EINVOICE_QRURL", EInvoiceQrUrl)
                objDB.DBFace.AddParameter(cmd, "@EINVOICE_CANCELATION_MARK", EInvoiceCancelationMARK)
                ' An empty VAT number is passed through ConvertEmptyStringToNothing before
                ' binding, the same treatment PrivateNotes gets in UpdatePrivateNotesOnly.
                objDB.DBFace.AddParameter(cmd, "@PATIENT_VAT_NUMBER", ConvertEmptyStringToNothing(PatientVatNumber))

                cmd.CommandText = Sql
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()
                transaction.Commit()

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Marks the row Voided and zeroes the related payment in the same transaction. The row, its
    ''' lines and its serial number stay in place, and the in-memory Status is not changed.
    ''' </summary>
    Public Sub VoidInvoice()

        Dim Sql As String
        Sql = "UPDATE INVOICES SET STATUS = @STATUS, UPDATED_AT = @UPDATED_AT WHERE ID = @ID"

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                objDB.DBFace.AddParameter(cmd, "@ID", ID)
                objDB.DBFace.AddParameter(cmd, "@STATUS", InvoiceStatus.Voided)
                objDB.DBFace.AddParameter(cmd, "@UPDATED_AT", Now)

                cmd.CommandText = Sql
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()
                ' Runs inside the same transaction, so a failed payment update also cancels the
                ' status change.
                cPayment.SetAmountToZeroForRelatedInvoice(Me, transaction)

                transaction.Commit()

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Same as VoidInvoice, but it also stores EInvoiceCancelationMARK, which the caller must set
    ''' on the object before calling.
    ''' </summary>
    Public Sub VoidEInvoice()

        Dim Sql As String
        Sql = "UPDATE INVOICES SET EINVOICE_CANCELATION_MARK = @EINVOICE_CANCELATION_MARK, STATUS = @STATUS, UPDATED_AT = @UPDATED_AT WHERE ID = @ID"

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                objDB.DBFace.AddParameter(cmd, "@ID", ID)
                objDB.DBFace.AddParameter(cmd, "@STATUS", InvoiceStatus.Voided)
                objDB.DBFace.AddParameter(cmd, "@UPDATED_AT", Now)
                objDB.DBFace.AddParameter(cmd, "@EINVOICE_CANCELATION_MARK", EInvoiceCancelationMARK)

                cmd.CommandText = Sql
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()
                cPayment.SetAmountToZeroForRelatedInvoice(Me, transaction)

                transaction.Commit()

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Changes only PRIVATE_NOTES and UPDATED_AT, leaving the serial, status, lines and e-invoice
    ''' columns as they are.
    ''' </summary>
    Public Sub UpdatePrivateNotesOnly()

        Dim Sql As String
        Sql = "UPDATE INVOICES SET PRIVATE_NOTES = @PRIVATE_NOTES, UPDATED_AT = @UPDATED_AT WHERE ID = @ID"

        Using transaction As IDbTransaction = objDB.Connection.BeginTransaction()
            Using cmd As IDbCommand = objDB.Connection.CreateCommand()

                objDB.DBFace.AddParameter(cmd, "@ID", ID)
                objDB.DBFace.AddParameter(cmd, "@PRIVATE_NOTES", ConvertEmptyStringToNothing(PrivateNotes))
                objDB.DBFace.AddParameter(cmd, "@UPDATED_AT", Now)

                cmd.CommandText = Sql
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()

                transaction.Commit()

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Replaces every stored line of this invoice with the current InvoiceLines contents. Existing
    ''' rows are deleted, then each in-memory line is inserted again, so line IDs come from the
    ''' database afresh and an empty list leaves the invoice with no lines. It runs on the caller's
    ''' transaction, so it is undone together with the header.
    ''' </summary>
    Private Sub UpdateOrInsertInvoiceLines(ByRef transaction As IDbTransaction)

        ' The delete joins the caller's transaction, so a later failure restores the old lines as
        ' well.
        objDB.ExecuteSQL("DELETE FROM INVOICE_LINES WHERE INVOICE_ID = " & ID, transaction)

        Dim Sql As String
        Sql = "INSERT INTO INVOICE_LINES (INVOICE_ID, TREATMENT_ID, TREATMENT_NAME, NET_ITEM_PRICE, GROSS_ITEM_PRICE, VAT, QUANTITY, ITEM_PERCENTAGE_DISCOUNT, VAT_TOTAL, NET_TOTAL, GROSS_TOTAL, CREATED_AT) VALUES (@INVOICE_ID, @TREATMENT_ID, @TREATMENT_NAME, @NET_ITEM_PRICE, @GROSS_ITEM_PRICE, @VAT, @QUANTITY, @ITEM_PERCENTAGE_DISCOUNT, @VAT_TOTAL, @NET_TOTAL, @GROSS_TOTAL, @CREATED_AT)"
        Using cmd As IDbCommand = objDB.Connection.CreateCommand()
            Using cmdinsert As IDbCommand = objDB.Connection.CreateCommand()

                cmd.CommandText = Sql
                cmd.Transaction = transaction

                For Each InvoiceLine As InvoiceLine In InvoiceLines
                    With InvoiceLine

                        ' One command is reused for every line, so its parameters are cleared
                        ' before each line's values are bound.
                        cmd.Parameters.Clear()
                        objDB.DBFace.AddParameter(cmd, "@INVOICE_ID", ID)
                        objDB.DBFace.AddParameter(cmd, "@TREATMENT_ID", .TreatmentID)
                        objDB.DBFace.AddParameter(cmd, "@TREATMENT_NAME", .ItemDescription)
                        objDB.DBFace.AddParameter(cmd, "@NET_ITEM_PRICE", .ItemNetPrice)
                        ' Gross columns are bound from the net figures and VAT from 0. For a line
                        ' with a net price of 50, both NET_ITEM_PRICE and GROSS_ITEM_PRICE store
                        ' 50.
                        objDB.DBFace.AddParameter(cmd, "@GROSS_ITEM_PRICE", .ItemNetPrice)
                        objDB.DBFace.AddParameter(cmd, "@VAT", 0)
                        objDB.DBFace.AddParameter(cmd, "@QUANTITY", .Quantity)
                        objDB.DBFace.AddParameter(cmd, "@ITEM_PERCENTAGE_DISCOUNT", .Discount)
                        objDB.DBFace.AddParameter(cmd, "@VAT_TOTAL", .VatTotal)
                        objDB.DBFace.AddParameter(cmd, "@NET_TOTAL", .NetTotal)
                        objDB.DBFace.AddParameter(cmd, "@GROSS_TOTAL", .NetTotal)
                        ' Each line is stamped with its own Now at insert time, so lines can
                        ' differ slightly from each other and from the header's timestamps.
                        Dim CreatedDate As Date = Now
                        objDB.DBFace.AddParameter(cmd, "@CREATED_AT", CreatedDate)
                        cmd.ExecuteNonQuery()

                    End With
                Next

            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Increments the counter row of SeriesID and reads the new value back through RETURNING. For
    ''' example, a stored 41 becomes 42 and SerialNumber is set to 42. It runs on the caller's
    ''' transaction, so the updated series row stays held until that transaction commits, and a
    ''' rollback undoes the increment.
    ''' </summary>
    Private Sub GetNextInvoiceSerialNumber(ByRef transaction As IDbTransaction)

        Dim Sql As String
        Sql = "UPDATE SERIES SET SERIAL_NUMBER = SERIAL_NUMBER + 1 WHERE ID = @ID RETURNING SERIAL_NUMBER"
        Using cmd As IDbCommand = objDB.Connection.CreateCommand()

            objDB.DBFace.AddParameter(cmd, "@ID", SeriesID)

            Dim SerialNumberParam As IDbDataParameter

            SerialNumberParam = cmd.CreateParameter()
            SerialNumberParam.ParameterName = "SERIAL_NUMBER"
            SerialNumberParam.Direction = ParameterDirection.Output
            cmd.Parameters.Add(SerialNumberParam)

            cmd.CommandText = Sql
            cmd.Transaction = transaction
            cmd.ExecuteNonQuery()
            ' The returned value is converted to Integer and then widened into the Long? property.
            SerialNumber = CInt(SerialNumberParam.Value)

        End Using

    End Sub

    ''' <summary>
    ''' Deletes only the INVOICES row matching ID, with no transaction, so it is not combined with
    ''' any other write.
    ''' </summary>
    Public Sub DeleteInvoice()

        Dim Sql As String
        Sql = "DELETE FROM INVOICES WHERE ID = " & ID

        objDB.ExecuteSQL(Sql, Nothing)

    End Sub

    Public Sub LoadSeriesTable(ByRef seriesTable As dsSeries.SERIESDataTable)
        ' Fills the typed table with the SERIES rows whose SERIES_TYPE equals 1; the third
        ' argument to FillTableUsingDataReader is passed as False.
        objDB.FillTableUsingDataReader(String.Format("SELECT * FROM SERIES WHERE SERIES_TYPE = {0}", CShort(1).ToString), seriesTable, False)
    End Sub

    Public Sub LoadPaymentMethodsTable(ByRef paymentMethodsTable As dsPaymentMethods.PAYMENT_METHODSDataTable)
        ' Rows arrive sorted by LISTPOSITION, so the table keeps the list order defined in the
        ' database.
        objDB.FillTableUsingDataReader("SELECT * FROM PAYMENT_METHODS ORDER BY LISTPOSITION ASC", paymentMethodsTable, False)
    End Sub

    ''' <summary>
    ''' Maps each status to a resource key and looks up its text in the given ResourceManager. A
    ''' status with no Case keeps the empty-string default, and ResourceManager.GetString returns
    ''' Nothing for a key missing from the resources.
    ''' </summary>
    Public Shared Function GetInvoiceStatusString(ByVal invoice_status As InvoiceStatus, ByRef rm As Resources.ResourceManager) As String

        GetInvoiceStatusString = ""
        Select Case invoice_status
            Case InvoiceStatus.NewRecord
                GetInvoiceStatusString = rm.GetString("NEW_INVOICE")
            Case InvoiceStatus.Draft
                GetInvoiceStatusString = rm.GetString("DRAFT_INVOICE")
            Case InvoiceStatus.Issued
                GetInvoiceStatusString = rm.GetString("ISSUED")
            Case InvoiceStatus.IssuedPendingEInvoice
                GetInvoiceStatusString = rm.GetString("PENDING_TRANSMISSION")
            Case InvoiceStatus.IssuedWithEInvoice
                GetInvoiceStatusString = rm.GetString("TRANSMITTED")
            Case InvoiceStatus.Voided
                GetInvoiceStatusString = rm.GetString("VOIDED")
        End Select
    End Function

    ''' <summary>
    ''' Adds up NetTotal over the in-memory lines only, without querying the database. An empty list
    ''' gives 0; lines of 40 and 25.50 give 65.50.
    ''' </summary>
    Public Function NetSummary() As Decimal
        NetSummary = 0
        For Each invline As InvoiceLine In InvoiceLines
            NetSummary = NetSummary + invline.NetTotal
        Next
    End Function

#End Region

End Class
