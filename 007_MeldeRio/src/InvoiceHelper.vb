' Builds a printable Invoice.CustomerInvoice from the practice settings and one stored invoice,
' without saving anything. Issuer details and print texts come from the practice, while customer,
' series, payment, e-invoice identifiers, lines and totals come from the invoice. Along the way it
' picks an income classification from the invoice type, renders the e-invoice QR URL as a bitmap,
' and marks canceled invoices as voided.
Imports System.Windows.Forms

Public Class InvoiceHelper
    Shared Function GetCustomerInvoice(ByRef practiceInfo As MainWrk.cPracticeInfo, ByRef invoice As MainWrk.cInvoice) As Invoice.CustomerInvoice
        Dim ci As New Invoice.CustomerInvoice

        ci.Logo = GenLib.modShared.byteArrayToImage(practiceInfo.PrintLogo)

        ci.Issuer = New Invoice.TaxPayer
        ci.Issuer.FullName = practiceInfo.GetFullName()
        ci.Issuer.Address = practiceInfo.Dieftinsi
        ci.Issuer.City = practiceInfo.Poli
        ci.Issuer.Vat = practiceInfo.AFM
        ci.Issuer.Branch = practiceInfo.Branch
        ci.Issuer.Line1 = practiceInfo.PrintLine1
        ci.Issuer.Line2 = practiceInfo.PrintLine2
        ci.Issuer.Line3 = practiceInfo.PrintLine3
        ci.Issuer.Line4 = practiceInfo.PrintLine4
        ci.Issuer.Line5 = practiceInfo.PrintLine5

        ci.VatExcemptionReason = practiceInfo.PrintGrandTotalInfo
        ci.ReportNotes = invoice.PrintNotes
        ci.ReportFooterLeftMessage = practiceInfo.PrintFooterLeft
        ci.ReportFooterCenterMessage = practiceInfo.PrintFooterCenter

        ci.Customer = New Invoice.TaxPayer
        ci.Customer.FullName = invoice.PatientFullName
        ci.Customer.Profession = invoice.PatientProfession
        ci.Customer.Address = invoice.PatientAddress
        ci.Customer.City = invoice.PatientCity
        ci.Customer.Vat = invoice.PatientVatNumber
        ci.Customer.Phone = invoice.PatientPhoneNumber

        ci.SetAADEInvoiceType(invoice.EInvoiceInvoiceType)

        ci.DocumentType = invoice.SeriesName

        ' Only the Invoice and Receipt types get a classification; for any other type the property
        ' keeps whatever default CustomerInvoice gives it.
        If invoice.EInvoiceInvoiceType = Invoice.InvoiceTypeEnum.Invoice Then
            ci.AADEIncomeClassificationType = Invoice.IncomeClassificationValueType.category1_1
        ElseIf invoice.EInvoiceInvoiceType = Invoice.InvoiceTypeEnum.Receipt Then
            ci.AADEIncomeClassificationType = Invoice.IncomeClassificationValueType.category1_3
        End If

        ci.SeriesAbbreviation = invoice.SeriesAbbreviation
        ci.InvoiceSerialNumber = invoice.SerialNumber
        ci.IssueDate = invoice.IssueDate
        ci.PaymentMethod = invoice.EInvoicePaymentMethodType
        ci.PaymentMethodName = invoice.PaymentMethodName

        ci.AADE_MARK = invoice.EInvoiceMARK
        ci.AADE_CANCELETION_MARK = invoice.EInvoiceCancelationMARK
        ci.AADE_UID = invoice.EInvoiceUID
        ' With no QR URL the bitmap is never set, so the printout simply has no code. Otherwise
        ' QRCoder encodes the URL at error correction level Q and draws it at 2 pixels per module.
        ' The Using blocks dispose the generator and code objects but keep the returned bitmap.
        If Not invoice.EInvoiceQrUrl Is Nothing Then
            Using qrGenerator As New QRCoder.QRCodeGenerator()
                Using qrCodeData As QRCoder. _
                    QRCodeData = qrGenerator.CreateQrCode(invoice.EInvoiceQrUrl, _
                    QRCoder.QRCodeGenerator.ECCLevel.Q)
                    Using qrCode As New QRCoder.QRCode(qrCodeData)
                        ci.AADE_QRURL_BITMAP = qrCode.GetGraphic(2)
                    End Using
                End Using
            End Using
        End If

        ' True only for the Canceled status; every other status prints as a normal document.
        ci.Voided = invoice.Status = MainWrk.modEnums.InvoiceStatus.Canceled

        ci.InvoiceItems = invoice.InvoiceLines

        ci.GrossTotal = invoice.NetSummary()
        ci.NetTotal = invoice.NetSummary()

        Return ci

    End Function

End Class
