Option Explicit On

Partial Public Class cInvoice

    ''' <summary>
    ''' Binds the invoice's values to the parameters of GetInsertInvoiceSQL and
    ''' GetUpdateInvoiceSQL (all but @ID), with the status to store. Empty values go as NULL.
    ''' </summary>
    Private Sub AddObjectValuesToDataParameters(ByVal cmd As IDbCommand, ByVal enStatus As InvoiceStatus)
        Dim values As Object() = {"@SERIES_ID", SeriesID, "@EINVOICE_INVOICE_TYPE", CInt(EInvoiceInvoiceType), "@SERIAL_NUMBER", SerialNumber, _
            "@ISSUE_DATE", IssueDate, "@PATIENT_ID", PatientID, "@PRINT_NOTES", PrintNotes, "@PRIVATE_NOTES", PrivateNotes, _
            "@CREATED_AT", CreatedAt, "@UPDATED_AT", UpdatedAt, "@PAYMENT_METHOD_ID", PaymentMethodID, _
            "@EINVOICE_PAYMENT_METHOD_TYPE", CInt(EInvoicePaymentMethodType), "@PATIENT_ADDRESS", PatientAddress, _
            "@PATIENT_FULL_NAME", PatientFullName, "@PATIENT_CITY", PatientCity, "@PATIENT_PHONE_NUMBER", PatientPhoneNumber, _
            "@PATIENT_PROFESSION", PatientProfession, "@PATIENT_VAT_NUMBER", PatientVatNumber, "@SERIES_NAME", SeriesName, _
            "@SERIES_ABBREVIATION", SeriesAbbreviation, "@PAYMENT_METHOD_NAME", PaymentMethodName, "@EINVOICE_UID", EInvoiceUID, _
            "@EINVOICE_MARK", EInvoiceMARK, "@EINVOICE_CANCELATION_MARK", EInvoiceCancelationMARK, "@EINVOICE_QRURL", EInvoiceQrUrl, _
            "@STATUS", CInt(enStatus)}
        For i As Integer = 0 To values.Length - 1 Step 2
            objDB.DBFace.AddParameter(cmd, CStr(values(i)), If(values(i + 1), DBNull.Value))
        Next
    End Sub

End Class
