' Provides a settings panel for invoices: print header lines, logo, notes, footers, e-invoice
' credentials and email texts, all kept on a cPracticeInfo object. LoadSettings copies that object
' into the editors and keeps a reference to it. SaveSettings copies the editors back into a
' caller-supplied object. The preview builds a sample invoice from the kept reference, so
' LoadSettings must run before the preview button is used. The connection check reads the
' credentials straight from the editors, so they can be tested before saving.
Imports DevExpress.XtraEditors
Imports GenLib
Imports MainWrk

Public Class ctlInvoiceSettings
    ''' <summary>
    ''' Raised on every editor change, including the changes made while LoadSettings fills the
    ''' editors.
    ''' </summary>
    Public Event DataChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Set only by LoadSettings and read by FillOrderInfo; it stays Nothing until a non-null object
    ''' has been loaded.
    ''' </summary>
    Private Property PracticeInfoRef As cPracticeInfo

    ''' <summary>
    ''' Keeps the series grid from reloading each time its tab is reselected.
    ''' </summary>
    Public Property SeriesLoadedFlag As Boolean = False
    ''' <summary>
    ''' Cleared at the end of LoadSettings and set by any editor change; SaveSettings leaves it
    ''' unchanged.
    ''' </summary>
    Public Property IsDirty As Boolean

    Private Sub XtraTabControlContainer_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControlContainer.SelectedPageChanged
        ' Loads the series grid lazily, on the first time the issue tab is shown, rather than when
        ' the control is built.
        If TabIssue Is e.Page AndAlso SeriesLoadedFlag = False Then
            CtlListSeries1.LoadGridData(True)
            SeriesLoadedFlag = True
        End If
    End Sub

    Private Sub Controls_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtPrintLine1.EditValueChanged, _
        txtPrintLine2.EditValueChanged, _
        txtPrintLine3.EditValueChanged, _
        txtPrintLine4.EditValueChanged, _
        txtPrintLine5.EditValueChanged, _
        MemoEditGrandTotalInfo.EditValueChanged, _
        MemoEditPrintNotes.EditValueChanged, _
        TextEditFooterCenter.EditValueChanged, _
        TextEditFooterCenter.EditValueChanged, _
        CtlPicEditLogo.BitmapChanged, _
        TextEditEInvoiceApiToken.EditValueChanged, _
        TextEditEInvoiceUserName.EditValueChanged, _
        CheckEditEInvoiceSandbox.EditValueChanged, _
        TextEditInvoiceEmailSubject.EditValueChanged, _
        TextEditInvoiceEmailBody.EditValueChanged, _
        TextEditFooterLeft.EditValueChanged
        ' Fires for any edit, whether typed by the user or assigned in code.
        IsDirty = True
        RaiseEvent DataChanged(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Does nothing when given Nothing, and in that case the previously kept reference and dirty
    ''' state stay as they were.
    ''' </summary>
    Public Sub LoadSettings(ByRef practiceInfo As cPracticeInfo)
        If practiceInfo IsNot Nothing Then
            txtPrintLine1.Text = practiceInfo.PrintLine1
            txtPrintLine2.Text = practiceInfo.PrintLine2
            txtPrintLine3.Text = practiceInfo.PrintLine3
            txtPrintLine4.Text = practiceInfo.PrintLine4
            txtPrintLine5.Text = practiceInfo.PrintLine5

            ' The logo is stored as a byte array and turned back into an image for the picture
            ' editor.
            CtlPicEditLogo.picDocument.Image = modShared.byteArrayToImage(practiceInfo.PrintLogo)

            MemoEditGrandTotalInfo.Text = practiceInfo.PrintGrandTotalInfo
            MemoEditPrintNotes.Text = practiceInfo.PrintNotes
            TextEditFooterLeft.Text = practiceInfo.PrintFooterLeft
            TextEditFooterCenter.Text = practiceInfo.PrintFooterCenter

            TextEditEInvoiceUserName.Text = practiceInfo.EInvoiceUserName
            TextEditEInvoiceApiToken.Text = practiceInfo.EInvoiceApiToken
            CheckEditEInvoiceSandbox.Checked = practiceInfo.EInvoiceSandbox

            TextEditInvoiceEmailSubject.Text = practiceInfo.InvoiceEmailSubject
            TextEditInvoiceEmailBody.Text = practiceInfo.InvoiceEmailBody

            ' Assigning the editors above can fire the change handler and set IsDirty, so it is
            ' cleared only after all assignments.
            IsDirty = False
            ' Keeps the object so that the preview can read the saved values from it.
            PracticeInfoRef = practiceInfo
        End If
    End Sub

    ''' <summary>
    ''' Writes into the object passed in. When that is the same instance given to LoadSettings, the
    ''' preview then shows the new values.
    ''' </summary>
    Public Sub SaveSettings(ByRef practiceInfo As cPracticeInfo)
        If practiceInfo IsNot Nothing Then
            practiceInfo.PrintLine1 = txtPrintLine1.Text
            practiceInfo.PrintLine2 = txtPrintLine2.Text
            practiceInfo.PrintLine3 = txtPrintLine3.Text
            practiceInfo.PrintLine4 = txtPrintLine4.Text
            practiceInfo.PrintLine5 = txtPrintLine5.Text

            ' The logo is always encoded as PNG, whatever format the image was loaded in.
            practiceInfo.PrintLogo = modShared.imageToByteArray(CtlPicEditLogo.picDocument.Image, Imaging.ImageFormat.Png)

            practiceInfo.PrintGrandTotalInfo = MemoEditGrandTotalInfo.Text
            practiceInfo.PrintNotes = MemoEditPrintNotes.Text
            practiceInfo.PrintFooterLeft = TextEditFooterLeft.Text
            practiceInfo.PrintFooterCenter = TextEditFooterCenter.Text

            practiceInfo.EInvoiceUserName = TextEditEInvoiceUserName.Text
            practiceInfo.EInvoiceApiToken = TextEditEInvoiceApiToken.Text
            practiceInfo.EInvoiceSandbox = CheckEditEInvoiceSandbox.Checked

            practiceInfo.InvoiceEmailSubject = TextEditInvoiceEmailSubject.Text
            practiceInfo.InvoiceEmailBody = TextEditInvoiceEmailBody.Text

            ' Runs last, after every property above has been assigned.
            practiceInfo.SaveEInvoiceRelatedData()
        End If
    End Sub

    Private Sub btnPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPreview.Click
        ' Shows a one-line sample invoice built from the saved settings, not from text still
        ' unsaved in the editors; any error, including a missing LoadSettings call, is reported by
        ' the Catch.
        Try
            Cursor.Current = Cursors.WaitCursor

            'Fill Example Data
            Dim customerInvoice As New Invoice.CustomerInvoice
            FillOrderInfo(customerInvoice)

            Dim invoiceLine As Invoice.InvoiceLine = New Invoice.InvoiceLine
            invoiceLine.ItemDescription = rm.GetString("INVOICE_DENTAL_TREATMENT")
            invoiceLine.ItemNetPrice = 100
            invoiceLine.Quantity = 1
            invoiceLine.NetTotal = 100
            invoiceLine.VatTotal = 0


            customerInvoice.InvoiceItems = New List(Of Invoice.InvoiceLine)
            customerInvoice.InvoiceItems.Add(invoiceLine)
            ' There is no VAT on the sample line, so the gross total equals the net total: 1 × 100
            ' gives net 100, VAT 0 and gross 100.
            customerInvoice.GrossTotal = invoiceLine.NetTotal

            Dim report As Invoice.InvoiceReport = New Invoice.InvoiceReport
            report.SetCustomerInvoice(customerInvoice)

            Dim frmReportContainer As New Invoice.frmReportContainer
            frmReportContainer.Text = rm.GetString("INVOICE_PRINTING")

            frmReportContainer.SetReport(report)
            frmReportContainer.CreateReport()
            frmReportContainer.ShowDialog()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' Restores the cursor on both success and error.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Mixes fixed sample order and customer data with the issuer lines, logo, notes and footers
    ''' from PracticeInfoRef. A NullReferenceException is thrown if LoadSettings has not stored an
    ''' object yet.
    ''' </summary>
    Private Sub FillOrderInfo(ByRef customerInvoice As Invoice.CustomerInvoice)
        customerInvoice.DocumentType = rm.GetString("INVOICE")
        customerInvoice.SeriesAbbreviation = rm.GetString("SERIES_APY")
        customerInvoice.InvoiceSerialNumber = 1
        ' Uses the current moment, so each preview shows today's date.
        customerInvoice.IssueDate = Now
        customerInvoice.PaymentMethodName = rm.GetString("PAYMENT_METHOD_CASH")

        customerInvoice.Logo = modShared.byteArrayToImage(PracticeInfoRef.PrintLogo)
        customerInvoice.Issuer = New Invoice.TaxPayer

        customerInvoice.Issuer.Line1 = PracticeInfoRef.PrintLine1
        customerInvoice.Issuer.Line2 = PracticeInfoRef.PrintLine2
        customerInvoice.Issuer.Line3 = PracticeInfoRef.PrintLine3
        customerInvoice.Issuer.Line4 = PracticeInfoRef.PrintLine4
        customerInvoice.Issuer.Line5 = PracticeInfoRef.PrintLine5

        ' The grand-total info text is placed in the invoice's VAT exemption reason field.
        customerInvoice.VatExcemptionReason = PracticeInfoRef.PrintGrandTotalInfo
        customerInvoice.ReportNotes = PracticeInfoRef.PrintNotes
        customerInvoice.ReportFooterLeftMessage = PracticeInfoRef.PrintFooterLeft
        customerInvoice.ReportFooterCenterMessage = PracticeInfoRef.PrintFooterCenter

        customerInvoice.Customer = New Invoice.TaxPayer
        customerInvoice.Customer.FullName = rm.GetString("FAKE_NAME")
        customerInvoice.Customer.Profession = rm.GetString("STUDENT")
        customerInvoice.Customer.Address = rm.GetString("FAKE_ADDRESS")
        customerInvoice.Customer.City = rm.GetString("FAKE_CITY")
        customerInvoice.Customer.Vat = "112323234"
        customerInvoice.Customer.Phone = "2102121212"
    End Sub

    Private Sub SimpleButtonRegisterToMyData_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButtonRegisterToMyData.Click
        ' Opens the system's default handler for a web address, passing the current UI culture
        ' name (for example el-GR) as the lang query value.
        System.Diagnostics.Process.Start("http://www.practice-portal.example/custom/einvoice-redirect.php?lang=" & My.Application.UICulture.Name)
    End Sub

    Private Sub SimpleButtonCheckMyDataConnection_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButtonCheckMyDataConnection.Click
        'Check MyData Connection
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Builds a fresh manager from the unsaved editor values, so a connection can be
            ' checked before the settings are stored.
            Dim invocieManager As Invoice.InvoiceManager = New Invoice.InvoiceManager()

            invocieManager.AADE_UserID = TextEditEInvoiceUserName.Text
            invocieManager.AADE_ApiSubscriptionKey = TextEditEInvoiceApiToken.Text
            invocieManager.SandboxMode = CheckEditEInvoiceSandbox.Checked

            ' Gives one of three messages: success for an HTTP 200 result, a warning with details
            ' for any other result, and a cannot-complete warning when no result is returned.
            Dim res As Invoice.RequestDocTransmissionResult = invocieManager.CheckMyDataConnection()

            If res IsNot Nothing AndAlso res.StatusCode = Net.HttpStatusCode.OK Then
                XtraMessageBox.Show(rm.GetString("COMMUNICATION_SUCCESS"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf res IsNot Nothing Then
                ' CInt turns the status enum into its number, so a rejected key shows for example
                ' 401 rather than the enum name.
                XtraMessageBox.Show(rm.GetString("EINVOICE_PROBLEM_COMMUNICATING") & vbNewLine & vbNewLine & _
                    "Status Code: " & CInt(res.StatusCode).ToString() & ", " & _
                    "    Status Message: " & res.StatusDescription & vbNewLine & _
                    "Server Response: " & res.RawResponse, _
                    PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                XtraMessageBox.Show(rm.GetString("CHECK_CANNOT_COMPLETE"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch wex As System.Net.WebException
            ' Network failures get their own message with the full exception text, while other
            ' exceptions go to the general error handler below.
            XtraMessageBox.Show(rm.GetString("CHECK_CANNOT_COMPLETE") & vbNewLine & rm.GetString("PLEASE_CHECK_FOR_ACTIVE_CONNECTION") & vbNewLine & vbNewLine & wex.ToString(), rm.GetString("CANNOT_CHECK"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Leaves the method, but the Finally block still restores the cursor.
            Exit Sub
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
