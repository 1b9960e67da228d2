Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' Invoices behind the licence check, with the payment methods that the schema ships: a new invoice
' from the invoice list (its series added in the options' series list) and from the patient card,
' voiding one, its print preview, and the e-invoice connection check of the options.
<Collection("MeldeRio main window")>
Public Class InvoiceTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' The fixture's database is shared by every test of this class.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    ' A control that a window of the program holds without a name (its Friend field or WithEvents property).
    Private Shared Function Part(Of T)(ByVal objOwner As Object, ByVal strName As String) As T
        ' The lookup covers public and non-public instance members. A property with the name is
        ' used first, otherwise a field. When neither exists, GetField returns Nothing and the
        ' call throws, failing the test.
        Const ANY As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim objProperty As Reflection.PropertyInfo = objOwner.GetType().GetProperty(strName, ANY)
        Return CType(If(objProperty IsNot Nothing, objProperty.GetValue(objOwner), objOwner.GetType().GetField(strName, ANY).GetValue(objOwner)), T)
    End Function

    ' What the practice's database holds for invoicing besides the shipped payment methods: a
    ' receipt series (none for Nothing) and the treatment work that a line names. Returns the
    ' treatment work's ID.
    Private Function InvoicingData(ByVal strSeries As String, ByVal strWork As String) As Integer
        ' DEFAULT is quoted because it is an SQL keyword. The series starts at SERIAL_NUMBER 0,
        ' and the tests expect the first invoice issued in it to carry number 1.
        If strSeries IsNot Nothing Then db.Scalar("INSERT INTO SERIES (NAME, ABBREVIATION, SERIAL_NUMBER, SERIES_TYPE, E_INVOICE_TYPE, ""DEFAULT"") VALUES (@p0, @p1, 0, 1, 2, 0)", "Απόδειξη " & strSeries, strSeries)
        ' A price of 45 gives the total of 90 that IssueOneLine checks with quantity 2. Every
        ' drawing and colour field is set to "0".
        Dim objWork As New MainWrk.cTreatmentWork(db.objDB) With {.Description = strWork, .DesignStyle = "0", .Price = "45", .XrwmaYparxousa = "0", .XrwmaPlano = "0", .XrwmaAllou = "0",
            .TransparentGemismatos = "0", .TransparentPerigrammatos = "0", .SxedioBrushDashColor = "0", .YparxousaBrushDashColor = "0", .AllouBrushDashColor = "0",
            .SxedioPerigrammaColor = "0", .YparxousaPerigrammaColor = "0", .AllouPerigrammaColor = "0", .BrushDashColorTrancparency = "0"}
        objWork.Prosthiki()
        ' The ID is read after Prosthiki has stored the treatment work.
        Return CInt(objWork.ID)
    End Function

    ' The options' invoice settings, on their issue tab (which loads the series list).
    Private Shared Function IssueSettings(ByVal s As MeldeRioSession) As ctlInvoiceSettings
        s.Click("BarEpiloges")
        Dim frm As Form = MeldeRioSession.Shown(s, Function() PubFrmEpiloges)
        Return s.OnUI(Function()
                          ' The outer tab is switched to the invoice settings first, then the
                          ' control's inner tab is switched to the issue page.
                          MeldeRioSession.Named(Of TabControl)(frm, "XtraTabControl1").SelectedTab = MeldeRioSession.Named(Of TabPage)(frm, "TabInvoices")
                          Dim c As ctlInvoiceSettings = MeldeRioSession.Named(Of ctlInvoiceSettings)(frm, "CtlInvoiceSettings1")
                          Part(Of TabControl)(c, "XtraTabControlContainer").SelectedTab = Part(Of TabPage)(c, "TabIssue")
                          Return c
                      End Function)
    End Function

    ''' <summary>
    ''' Formatted values are compared as the grid shows them, not as the underlying cell values.
    ''' </summary>
    Private Shared Function Texts(ByVal objRow As DataGridViewRow) As String()
        Return objRow.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.FormattedValue)).ToArray()
    End Function

    ' The invoice list from the main menu, with its rows loaded.
    Private Shared Function ShowList(ByVal s As MeldeRioSession, ByVal strRowText As String) As ctlListInvoices
        s.Click("BarInvoices")
        Dim ctl As ctlListInvoices = MeldeRioSession.Named(Of ctlListInvoices)(MeldeRioSession.Shown(s, Function() PubFrmListInvoices), "CtlListInvoices")
        ' With Nothing the condition is true at once. Otherwise the wait lasts until some row
        ' shows the text.
        Assert.True(s.WaitFor(Function() strRowText Is Nothing OrElse MeldeRioSession.RowOf(ctl, strRowText) IsNot Nothing), String.Join(" | ", s.Errors))
        Return ctl
    End Function

    ' The user picks the series, the treatment and its quantity, adds the line and issues the invoice;
    ' the window shows the number and the total, and closes.
    Private Shared Sub IssueOneLine(ByVal s As MeldeRioSession, ByVal frm As frmInvoice, ByVal strSeries As String, ByVal intWork As Integer)
        Dim ctl As ctlInvoice = s.OnUI(Function() MeldeRioSession.Named(Of ctlInvoice)(frm, "CtlInvoice"))
        s.OnUI(Sub()
                   Dim cboSeries = Part(Of DevExpress.XtraEditors.LookUpEdit)(ctl, "cboSeries")
                   ' The lookup's DataTable is searched for the series by its abbreviation, and
                   ' that row's ID becomes the selected value.
                   cboSeries.EditValue = CInt(CType(cboSeries.Properties.DataSource, DataTable).Select("ABBREVIATION = '" & strSeries & "'")(0)("ID"))
                   Part(Of DevExpress.XtraEditors.LookUpEdit)(ctl, "cboTreatment").EditValue = intWork
                   ' With quantity 2 at the work's price of 45, the line comes to 90.
                   Part(Of DevExpress.XtraEditors.SpinEdit)(ctl, "spinQuantity").Value = 2
                   Part(Of Button)(ctl, "btnAddLine").PerformClick()
               End Sub)
        ' Cash is expected to be already selected as the payment method before issuing.
        Assert.Equal("Μετρητά", s.OnUI(Function() Part(Of Control)(ctl, "cboPaymentMethod").Text))
        ' The click is posted, and the test then waits for the status text rather than for the
        ' click to return.
        s.Post(Sub() Part(Of Button)(ctl, "btnIssue").PerformClick())
        ' The status ends with the series abbreviation and the number 1, the first number of the
        ' series.
        Assert.True(s.WaitFor(Function() Part(Of Control)(ctl, "lblStatus").Text.EndsWith(" " & strSeries & " 1")), String.Join(" | ", s.Errors))
        ' The total label reads 2 × 45 = 90, formatted as currency in the current culture.
        Assert.Equal(rm.GetString("TOTAL") & ": " & Format(90D, "C"), s.OnUI(Function() Part(Of Control)(ctl, "lblTotal").Text))
        s.Post(Sub() Part(Of Button)(ctl, "btnClose").PerformClick())
        ' The invoice window was shown modally, so Modal turning False marks it as closed.
        Assert.True(s.WaitFor(Function()
                                  PubFrmMain.Invalidate()
                                  Return Not frm.Modal
                              End Function), String.Join(" | ", s.Errors))
    End Sub

    ' An invoice issued earlier (through MainWrk, as the invoice window issues one), with the
    ' e-invoice fields that a transmitted one holds when strQrUrl is given.
    Private Function IssuedInvoice(ByVal objAsthenis As MainWrk.cAsthenis, ByVal strSeries As String, ByVal intWork As Integer, Optional ByVal strQrUrl As String = Nothing) As Integer
        ' The series and payment-method IDs are read from the database, with the method chosen by
        ' its cash e-invoice type.
        Dim objInvoice As New MainWrk.cInvoice With {.objDB = db.objDB, .PatientID = CInt(objAsthenis.ID), .PatientFullName = objAsthenis.Eponimo & " " & objAsthenis.Onoma,
            .SeriesID = CInt(db.Scalar("SELECT ID FROM SERIES WHERE ABBREVIATION = @p0", strSeries)), .SeriesName = "Απόδειξη " & strSeries, .SeriesAbbreviation = strSeries,
            .EInvoiceInvoiceType = Invoice.InvoiceTypeEnum.Receipt, .PaymentMethodID = CInt(db.Scalar("SELECT ID FROM PAYMENT_METHODS WHERE E_INVOICE_TYPE = @p0", CInt(Invoice.PaymentMethodsEnum.Cash))), .PaymentMethodName = "Μετρητά",
            .EInvoicePaymentMethodType = Invoice.PaymentMethodsEnum.Cash, .IssueDate = Now, .EInvoiceQrUrl = strQrUrl}
        ' The e-invoice mark and UID are set only when a QR link is given, as on a transmitted
        ' invoice.
        If strQrUrl IsNot Nothing Then
            objInvoice.EInvoiceMARK = 400000000000001L
            objInvoice.EInvoiceUID = "A1B2C3"
        End If
        ' A single line of quantity 1 at 60 is added.
        objInvoice.InvoiceLines.Add(New Invoice.InvoiceLine With {.TreatmentID = intWork, .ItemDescription = "Εργασία " & strSeries, .Quantity = 1, .ItemNetPrice = 60, .NetTotal = 60})
        objInvoice.IssueNewInvoice(True)
        Return objInvoice.ID
    End Function

    <Fact>
    Public Sub ANewInvoiceFromTheInvoiceListIsIssuedInASeriesAddedInTheOptionsWithItsNumberLinesAndTotalSavedAndListed()
        ' No series is inserted here, because this test adds its RECEI series through the options
        ' window.
        Dim intWork As Integer = InvoicingData(Nothing, "Έμφραξη Λίστας")
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Λίστας")
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            ' The start (with its subscription alert, which reads the licence state) shows no error box.
            Assert.Empty(s.Errors)
            ' The user adds the series in the options' series list, with the list's navigator.
            Dim ctlSettings As ctlInvoiceSettings = IssueSettings(s)
            Dim ctlSeries As ctlListSeries = s.OnUI(Function() MeldeRioSession.Named(Of ctlListSeries)(ctlSettings, "CtlListSeries1"))
            Assert.True(s.WaitFor(Function() Not ctlSeries.LoadingData), String.Join(" | ", s.Errors))
            Dim objView = s.OnUI(Function() CType(MeldeRioSession.Named(Of DevExpress.XtraGrid.GridControl)(ctlSeries, "GridCtlList").MainView, DevExpress.XtraGrid.Views.Grid.GridView))
            Dim Navigate = Sub(strButton As String) objView.GridControl.EmbeddedNavigator.Items.Cast(Of ToolStripItem)().First(Function(t) t.Text = strButton).PerformClick()
            ' The series count is taken before the refused row, so the test can check that nothing
            ' was stored.
            Dim intSeries As Integer = db.Count("SELECT COUNT(*) FROM SERIES")
            ' A new row (+) ended (✓) with no name is refused: nothing is stored and the row stays for editing, at the name.
            s.OnUI(Sub()
                       ' The navigator buttons are found by their text: "+" starts a new row and
                       ' "✓" ends it.
                       Navigate("+")
                       Navigate("✓")
                   End Sub)
            Assert.Equal(intSeries, db.Count("SELECT COUNT(*) FROM SERIES"))
            ' The refused row must still be the new row, in edit with an editor open and focused
            ' on NAME, and its column error must begin with the validation message.
            Assert.True(s.OnUI(Function() objView.IsNewItemRow(objView.FocusedRowHandle) AndAlso objView.IsRowInEdit AndAlso objView.ActiveEditor IsNot Nothing AndAlso
                                         objView.GetColumnError(objView.FocusedColumn).StartsWith(rm.GetString("UPDATE_CONTACT_VALIDATION_ERROR")) AndAlso objView.FocusedColumn.FieldName = "NAME"))
            ' The user types the name there and ends the row: it is stored with the abbreviation the list fills in.
            s.OnUI(Sub()
                       ' The name is typed into the editor that the refused row left open.
                       objView.ActiveEditor.EditValue = "Receipt"
                       Navigate("✓")
                   End Sub)
            ' For the name "Receipt" the list is expected to fill in the abbreviation RECEI.
            Assert.Equal(1, db.Count("SELECT COUNT(*) FROM SERIES WHERE NAME = @p0 AND ABBREVIATION = @p1", "Receipt", "RECEI"))
            ' The patient is selected first. With no patient selected, New only asks for one, as
            ' the next test shows.
            MeldeRioSession.ShowPatient(s, "Λίστας")
            ' Nothing is passed because the list may have no rows yet.
            Dim ctl As ctlListInvoices = ShowList(s, Nothing)
            ' The list's buttons: new, show, void, refresh.
            Assert.Equal({rm.GetString("NEW_INVOICE"), rm.GetString("SHOW"), rm.GetString("VOIDED")},
                         s.OnUI(Function() {"btnNewInvoice", "btnShow", "btnVoid"}.Select(Function(n) Part(Of Control)(ctl, n).Text).ToArray()))
            s.Post(Sub() Part(Of Button)(ctl, "btnNewInvoice").PerformClick())
            IssueOneLine(s, MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmInvoice)().FirstOrDefault()), "RECEI", intWork)
            ' The issued invoice is found by series, number 1, patient, payment method name and
            ' STATUS 1.
            Dim intID As Integer = CInt(db.Scalar("SELECT ID FROM INVOICES WHERE SERIES_ABBREVIATION = @p0 AND SERIAL_NUMBER = 1 AND PATIENT_ID = @p1 AND PAYMENT_METHOD_NAME = @p2 AND STATUS = 1",
                                               "RECEI", CInt(objAsthenis.ID), "Μετρητά"))
            ' The stored line must carry quantity 2, net price 45 and total 90.
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM INVOICE_LINES WHERE INVOICE_ID = @p0 AND TREATMENT_ID = @p1 AND QUANTITY = 2 AND NET_ITEM_PRICE = 45 AND NET_TOTAL = 90", intID, intWork)))
            ' The list shows the new invoice with its number, patient and total.
            Assert.True(s.WaitFor(Function() MeldeRioSession.RowOf(ctl, "RECEI") IsNot Nothing), String.Join(" | ", s.Errors))
            Dim strRow As String() = s.OnUI(Function() Texts(MeldeRioSession.RowOf(ctl, "RECEI")))
            Assert.Contains("1", strRow)
            ' The patient column shows the last name given to NewPatient, followed by the first
            ' name Ελένη.
            Assert.Contains("Λίστας Ελένη", strRow)
            Assert.Contains(rm.GetString("ISSUED"), strRow)
            ' The test checks only that a cell starts with "90", so currency and decimal
            ' formatting do not matter.
            Assert.Contains(strRow, Function(t) t.StartsWith("90"))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub TheInvoiceListsNewAsksForAPatientWhenNoneIsSelected()
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            Dim ctl As ctlListInvoices = ShowList(s, Nothing)
            s.Post(Sub() Part(Of Button)(ctl, "btnNewInvoice").PerformClick())
            ' On failure the test prints the messages shown as well as the errors.
            Assert.True(s.WaitFor(Function() s.Messages.Contains(rm.GetString("PLEASE_SELECT_PATIENT_FOR_INVOICE"))), String.Join(" | ", s.Messages.Concat(s.Errors)))
            ' After the request for a patient, no invoice window may be open.
            Assert.False(s.OnUI(Function() Application.OpenForms.OfType(Of frmInvoice)().Any()))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ANewInvoiceFromThePatientCardIsIssuedForThatPatient()
        Dim intWork As Integer = InvoicingData("ΚΑΡ", "Έμφραξη Καρτέλας")
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Καρτέλας Παραστατικού")
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            Dim frmCard As frmAsthenis = MeldeRioSession.ShowPatient(s, "Καρτέλας Παραστατικού")
            ' The user goes to the card's tab with the payments and presses New invoice.
            s.Post(Sub()
                       ' The test climbs from the button to its TabPage and selects it.
                       ' PerformClick raises Click only when the button can be selected, which
                       ' needs its page shown.
                       Dim btnNew As Button = MeldeRioSession.Named(Of Button)(frmCard, "btnNewInvoice")
                       Dim objTab As Control = btnNew.Parent
                       While Not TypeOf objTab Is TabPage
                           objTab = objTab.Parent
                       End While
                       CType(objTab.Parent, TabControl).SelectedTab = CType(objTab, TabPage)
                       btnNew.PerformClick()
                   End Sub)
            Dim frm As frmInvoice = MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmInvoice)().FirstOrDefault())
            ' An invoice opened from the card must already hold that card's patient.
            Assert.Equal("Καρτέλας Παραστατικού Ελένη", s.OnUI(Function() Part(Of Control)(MeldeRioSession.Named(Of ctlInvoice)(frm, "CtlInvoice"), "txtPatient").Text))
            IssueOneLine(s, frm, "ΚΑΡ", intWork)
            Dim intID As Integer = CInt(db.Scalar("SELECT ID FROM INVOICES WHERE SERIES_ABBREVIATION = @p0 AND SERIAL_NUMBER = 1 AND PATIENT_ID = @p1 AND STATUS = 1", "ΚΑΡ", CInt(objAsthenis.ID)))
            ' The line totals of the stored invoice must add up to 2 × 45 = 90.
            Assert.Equal(90, CInt(db.Scalar("SELECT SUM(NET_TOTAL) FROM INVOICE_LINES WHERE INVOICE_ID = @p0", intID)))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub AnIssuedInvoiceVoidedFromTheListIsStoredAndListedAsVoided()
        Dim intWork As Integer = InvoicingData("ΑΚΥ", "Έμφραξη Ακύρωσης")
        ' This invoice is issued directly through MainWrk, so the test starts from a stored,
        ' issued invoice.
        Dim intID As Integer = IssuedInvoice(db.NewPatient("Ακύρωσης"), "ΑΚΥ", intWork)
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            Dim ctl As ctlListInvoices = ShowList(s, "ΑΚΥ")
            ' The user picks the invoice's row, presses Void and answers Yes.
            s.OnUI(Sub()
                       Dim objRow As DataGridViewRow = MeldeRioSession.RowOf(ctl, "ΑΚΥ")
                       ' DataGridView refuses a hidden cell as the current cell, so the first
                       ' visible cell of the row is used.
                       objRow.DataGridView.CurrentCell = objRow.Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                   End Sub)
            ' AnswerYes is set before the click, so the void confirmation gets Yes.
            s.AnswerYes = True
            s.Post(Sub() Part(Of Button)(ctl, "btnVoid").PerformClick())
            Assert.True(s.WaitFor(Function() Texts(MeldeRioSession.RowOf(ctl, "ΑΚΥ")).Contains(rm.GetString("VOIDED"))), String.Join(" | ", s.Errors))
            ' The stored STATUS must equal the Voided value of InvoiceStatus.
            Assert.Equal(CInt(MainWrk.modEnums.InvoiceStatus.Voided), CInt(db.Scalar("SELECT STATUS FROM INVOICES WHERE ID = @p0", intID)))
            ' After voiding, the payments linked to the invoice must add up to zero.
            Assert.Equal(0, CInt(db.Scalar("SELECT SUM(THEVALUE) FROM PAYMENTS WHERE RELATED_INVOICE_ID = @p0", intID)))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub AnInvoiceShownFromTheListPrintsIntoAPreviewWithItsQrCode()
        Dim intWork As Integer = InvoicingData("ΕΚΤ", "Έμφραξη Εκτύπωσης")
        ' A QR link is given, so the invoice carries e-invoice fields and its print includes a QR
        ' code.
        IssuedInvoice(db.NewPatient("Εκτύπωσης"), "ΕΚΤ", intWork, "https://example.invalid/invoice?mark=400000000000001")
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            Dim ctl As ctlListInvoices = ShowList(s, "ΕΚΤ")
            ' Selecting the row and pressing Show happen in one posted step.
            s.Post(Sub()
                       Dim objRow As DataGridViewRow = MeldeRioSession.RowOf(ctl, "ΕΚΤ")
                       objRow.DataGridView.CurrentCell = objRow.Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                       Part(Of Button)(ctl, "btnShow").PerformClick()
                   End Sub)
            Dim frm As frmInvoice = MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmInvoice)().FirstOrDefault())
            s.Post(Sub() Part(Of Button)(MeldeRioSession.Named(Of ctlInvoice)(frm, "CtlInvoice"), "btnPrint").PerformClick())
            Dim frmPreview As Invoice.frmReportContainer = MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of Invoice.frmReportContainer)().FirstOrDefault())
            ' The page as the preview shows it: its lowest drawing at the right is the QR code, a square.
            Dim objPage As New Drawing.Bitmap(s.OnUI(Function() MeldeRioSession.AllControls(frmPreview).OfType(Of PictureBox)().Single().Image))
            Dim rctLowest As Drawing.Rectangle = LowestDrawingAtTheRight(objPage)
            ' The drawing must be at least 40 pixels wide, with width and height differing by 2 or
            ' less, which makes it a square.
            Assert.True(rctLowest.Width >= 40 AndAlso Math.Abs(rctLowest.Width - rctLowest.Height) <= 2, "lowest drawing at the right: " & rctLowest.ToString())
            Assert.True(s.CloseWindow(frmPreview))
            ' The invoice window is closed after its preview, and the test waits until it is no
            ' longer modal.
            s.Post(Sub() Part(Of Button)(MeldeRioSession.Named(Of ctlInvoice)(frm, "CtlInvoice"), "btnClose").PerformClick())
            Assert.True(s.WaitFor(Function()
                                      PubFrmMain.Invalidate()
                                      Return Not frm.Modal
                                  End Function), String.Join(" | ", s.Errors))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    ' The bounds of the dark drawing that ends lowest in the right half of the page: from its
    ' last dark row up to a gap of more than 8 light rows (a QR code's light rows are single modules).
    Private Shared Function LowestDrawingAtTheRight(ByVal objPage As Drawing.Bitmap) As Drawing.Rectangle
        ' For each row y, the dark x positions in the right half are listed. For a width of 101
        ' the range starts at 50 and covers 51 columns, from 50 to 100, in ascending order.
        Dim intXs As Integer()() = Enumerable.Range(0, objPage.Height).Select(Function(y) Enumerable.Range(objPage.Width \ 2, objPage.Width - objPage.Width \ 2).
            Where(Function(x) objPage.GetPixel(x, y).GetBrightness() < 0.5).ToArray()).ToArray()
        ' This is the last row of the page that holds any dark pixel.
        Dim intBottom As Integer = Array.FindLastIndex(intXs, Function(r) r.Length > 0)
        Dim intTop As Integer = intBottom
        ' intTop moves up while any of the 9 rows above it has dark pixels. At intTop 100 that
        ' means rows 91 to 99. It stops at 9 light rows in a row, or at row 8.
        While intTop > 8 AndAlso Enumerable.Range(intTop - 9, 9).Any(Function(y) intXs(y).Length > 0)
            intTop -= 1
        End While
        Dim intRows = intXs.Skip(intTop).Take(intBottom - intTop + 1).Where(Function(r) r.Length > 0)
        ' FromLTRB takes exclusive right and bottom edges, hence the +1. Because the x lists
        ' ascend, First and Last give each row's leftmost and rightmost dark pixel.
        Return Drawing.Rectangle.FromLTRB(intRows.Min(Function(r) r.First()), intTop, intRows.Max(Function(r) r.Last()) + 1, intBottom + 1)
    End Function

    <Fact>
    Public Sub TheEInvoiceConnectionCheckOfTheOptionsSucceedsWithCredentialsAndIsRefusedWithout()
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            Dim ctl As ctlInvoiceSettings = IssueSettings(s)
            ' The check runs once with a user and token and once with both empty, each time
            ' against the sandbox.
            For Each strUser As String In {"melderio-test", ""}
                ' The message count is taken before the click, so the message the check adds is
                ' read at that index.
                Dim intMessages As Integer = s.Messages.Count
                s.OnUI(Sub()
                           Part(Of Control)(ctl, "TextEditEInvoiceUserName").Text = strUser
                           Part(Of Control)(ctl, "TextEditEInvoiceApiToken").Text = If(strUser = "", "", "0123456789abcdef")
                           Part(Of DevExpress.XtraEditors.CheckEdit)(ctl, "CheckEditEInvoiceSandbox").Checked = True
                       End Sub)
                s.Post(Sub() Part(Of Button)(ctl, "SimpleButtonCheckMyDataConnection").PerformClick())
                Assert.True(s.WaitFor(Function() s.Messages.Count > intMessages), String.Join(" | ", s.Errors))
                If strUser = "" Then
                    Assert.StartsWith(rm.GetString("EINVOICE_PROBLEM_COMMUNICATING"), s.Messages(intMessages))
                    ' Without credentials, the message must carry the refusal status 401.
                    Assert.Contains("401", s.Messages(intMessages))
                Else
                    ' With credentials, exactly the success message is expected.
                    Assert.Equal(rm.GetString("COMMUNICATION_SUCCESS"), s.Messages(intMessages))
                End If
            Next
            Assert.Empty(s.Errors)
        End Using
    End Sub
End Class
