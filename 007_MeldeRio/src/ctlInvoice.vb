Imports DevExpress.XtraEditors
Imports MainWrk
Imports MainWrk.modEnums

''' <summary>
''' One invoice or receipt through MainWrk.cInvoice: the patient's details, series, payment
''' method, date, notes and the lines (a treatment work, quantity, price, discount). A new one is
''' kept as a draft or issued at once; an issued one takes only private notes, prints, and can be
''' voided.
''' </summary>
Public Class ctlInvoice
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' The header editors: the constructor lays out these four with their captions, by index.
    ''' </summary>
    Friend txtPatient As New TextEdit
    Friend WithEvents cboSeries As New LookUpEdit
    Friend WithEvents cboPaymentMethod As New LookUpEdit
    Friend WithEvents dtIssueDate As New DateEdit
    Friend lblStatus As New LabelControl
    Friend WithEvents cboTreatment As New LookUpEdit
    Friend WithEvents spinQuantity As New SpinEdit
    Friend WithEvents spinPrice As New SpinEdit
    Friend WithEvents spinDiscount As New SpinEdit
    Friend WithEvents btnAddLine As New SimpleButton
    Friend WithEvents btnRemoveLine As New SimpleButton
    Friend WithEvents GridCtlLines As New DevExpress.XtraGrid.GridControl
    Friend GridViewLines As New DevExpress.XtraGrid.Views.Grid.GridView
    Friend lblTotal As New LabelControl
    Friend WithEvents txtPrintNotes As New MemoEdit
    Friend WithEvents txtPrivateNotes As New MemoEdit
    Friend WithEvents btnSaveDraft As New SimpleButton
    Friend WithEvents btnIssue As New SimpleButton
    Friend WithEvents btnVoid As New SimpleButton
    Friend WithEvents btnPrint As New SimpleButton
    Friend WithEvents btnClose As New SimpleButton

    ''' <summary>
    ''' The invoice being edited. InitAsNewRecord or InitAsExistingRecord replaces it, and almost
    ''' every other method uses it, so one of those must run first.
    ''' </summary>
    Private mobjInvoice As cInvoice
    ''' <summary>
    ''' Set by any edit made outside loading. Cleared at the end of each Init method and after every
    ''' write.
    ''' </summary>
    Private mblnIsDirty As Boolean
    ''' <summary>
    ''' True while the editors are filled from code, so Field_Changed does not mark the form as
    ''' changed.
    ''' </summary>
    Private mblnLoading As Boolean
    Private dtSeries As New dsSeries.SERIESDataTable
    Private dtPaymentMethods As New dsPaymentMethods.PAYMENT_METHODSDataTable
    ''' <summary>
    ''' Filled from TREATMENTWORKS in LoadLookups. Until then it is Nothing, which FindRow treats as
    ''' "no row".
    ''' </summary>
    Private dtTreatments As DataTable
    ''' <summary>
    ''' The grid is bound to this list. FillForm copies the invoice's lines into it, and FillObject
    ''' copies them back out.
    ''' </summary>
    Private lstLines As New System.ComponentModel.BindingList(Of Invoice.InvoiceLine)

    ''' <summary>The record the control shows (the cInvoice), for the callers that keep it.</summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property EpilegmeniEgrafi() As Object
        Get
            Return mobjInvoice
        End Get
        Set(ByVal value As Object)
            ' A value that is not a cInvoice sets the field to Nothing.
            mobjInvoice = TryCast(value, cInvoice)
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mblnIsDirty
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        ' Header rows are 26 pixels apart, with the caption at x 10 and the editor at x 110. For
        ' example, the fourth row (i = 3) puts the date editor at y 88.
        Dim captions() As String = {rm.GetString("PATIENTS"), rm.GetString("INVOICE"), rm.GetString("PAYMENT"), rm.GetString("DG_DATE")}
        Dim edits() As Control = {txtPatient, cboSeries, cboPaymentMethod, dtIssueDate}
        For i As Integer = 0 To 3
            Me.Controls.Add(New LabelControl With {.Text = captions(i), .Location = New Point(10, 13 + i * 26)})
            edits(i).SetBounds(110, 10 + i * 26, 280, 20)
            Me.Controls.Add(edits(i))
        Next
        txtPatient.Properties.ReadOnly = True
        lblStatus.Location = New Point(410, 13)
        For Each cbo As LookUpEdit In New LookUpEdit() {cboSeries, cboPaymentMethod, cboTreatment}
            ' Series and payment methods show NAME, treatments show DESCRIPTION, and all three use
            ' ID as their value.
            cbo.Properties.DisplayMember = If(cbo Is cboTreatment, "DESCRIPTION", "NAME")
            cbo.Properties.ValueMember = "ID"
            cbo.Properties.NullText = ""
        Next
        cboTreatment.SetBounds(10, 120, 260, 20)
        spinQuantity.SetBounds(275, 120, 55, 20)
        spinPrice.SetBounds(335, 120, 80, 20)
        spinDiscount.SetBounds(420, 120, 50, 20)
        btnAddLine.SetBounds(475, 118, 30, 24)
        btnRemoveLine.SetBounds(510, 118, 30, 24)
        btnAddLine.Text = "+"
        btnRemoveLine.Text = "-"
        spinQuantity.Value = 1
        GridCtlLines.MainView = GridViewLines
        GridViewLines.GridControl = GridCtlLines
        GridViewLines.OptionsBehavior.Editable = False
        GridCtlLines.SetBounds(10, 148, 530, 150)
        ' The column settings below look columns up by property name and skip any the grid did not
        ' create.
        GridCtlLines.DataSource = lstLines
        For Each hidden As String In New String() {"ID", "InvoiceID", "TreatmentID", "VatTotal", "ComputedNetTotal"}
            If GridViewLines.Columns(hidden) IsNot Nothing Then GridViewLines.Columns(hidden).Visible = False
        Next
        ' The line columns take their headers from the program's texts (the discount one without its stars).
        For Each cap As String() In New String()() {New String() {"ItemDescription", rm.GetString("MedicinesDescription")}, New String() {"ItemNetPrice", rm.GetString("TIMI_MONADAS")},
                                                    New String() {"Quantity", rm.GetString("QUANTITY")}, New String() {"Discount", rm.GetString("DISCOUNT_WITH_STARS").Trim("*"c, " "c)}, New String() {"NetTotal", rm.GetString("TOTAL")}}
            If GridViewLines.Columns(cap(0)) IsNot Nothing Then GridViewLines.Columns(cap(0)).Caption = cap(1)
        Next
        lblTotal.Location = New Point(400, 304)
        Me.Controls.Add(New LabelControl With {.Text = rm.GetString("DG_SIMIOSEIS"), .Location = New Point(10, 304)})
        txtPrintNotes.SetBounds(10, 322, 262, 60)
        txtPrivateNotes.SetBounds(278, 322, 262, 60)
        ' The action buttons sit in one row, 107 pixels apart, at x 10, 117, 224, 331 and 438.
        Dim x As Integer = 10
        btnSaveDraft.Text = rm.GetString("DRAFT_INVOICE")
        btnIssue.Text = rm.GetString("ISSUED")
        btnVoid.Text = rm.GetString("VOIDED")
        btnPrint.Text = rm.GetString("INVOICE_PRINTING")
        btnClose.Text = rm.GetString("CLOSE")
        For Each btn As SimpleButton In New SimpleButton() {btnSaveDraft, btnIssue, btnVoid, btnPrint, btnClose}
            btn.SetBounds(x, 392, 100, 25)
            x += 107
        Next
        Me.Controls.AddRange(New Control() {lblStatus, cboTreatment, spinQuantity, spinPrice, spinDiscount, btnAddLine, btnRemoveLine, GridCtlLines, lblTotal, _
                                            txtPrintNotes, txtPrivateNotes, btnSaveDraft, btnIssue, btnVoid, btnPrint, btnClose})
        Me.Size = New Size(550, 428)
        ' MinimumSize equals the layout size. ParentChanged uses it to enlarge the host window.
        Me.MinimumSize = Me.Size
        Me.Dock = DockStyle.Fill
    End Sub

#Region "Loading"

    Private Sub LoadLookups()
        ' Series and payment methods are read through the invoice object, so this must run after
        ' mobjInvoice is set.
        mobjInvoice.LoadSeriesTable(dtSeries)
        mobjInvoice.LoadPaymentMethodsTable(dtPaymentMethods)
        ' Treatments flagged DEFAULT_FOR_INVOICE are listed first, then the rest in order of
        ' description.
        dtTreatments = PubObjDB.GetDataSet("SELECT ID, DESCRIPTION, PRICE FROM TREATMENTWORKS ORDER BY DEFAULT_FOR_INVOICE DESC, DESCRIPTION").Tables(0)
        cboSeries.Properties.DataSource = dtSeries
        cboPaymentMethod.Properties.DataSource = dtPaymentMethods
        cboTreatment.Properties.DataSource = dtTreatments
    End Sub

    ''' <summary>A new invoice, for the given patient when there is one.</summary>
    Public Sub InitAsNewRecord(ByVal PatientID As Integer?)
        Try
            ' Stays True until the Finally, so the defaults chosen below do not mark the form as
            ' changed.
            mblnLoading = True
            mobjInvoice = New cInvoice
            mobjInvoice.objDB = PubObjDB
            mobjInvoice.IssueDate = Now
            LoadLookups()
            If PatientID.HasValue Then
                Dim oAsthenis As New cAsthenis(PubObjDB)
                ' The patient's details are copied only when the patient record loads. FillObject
                ' refuses to save while PatientID is 0 or less.
                If oAsthenis.LipsiStixeiwn(CStr(PatientID.Value)) Then
                    mobjInvoice.PatientID = PatientID.Value
                    mobjInvoice.PatientFullName = Trim(oAsthenis.Eponimo & " " & oAsthenis.Onoma)
                    mobjInvoice.PatientAddress = oAsthenis.Dieftinsi
                    mobjInvoice.PatientCity = oAsthenis.Poli
                    ' The phone is PerTil1 when it is not empty, otherwise Til1.
                    mobjInvoice.PatientPhoneNumber = If(oAsthenis.PerTil1 <> "", oAsthenis.PerTil1, oAsthenis.Til1)
                    mobjInvoice.PatientProfession = oAsthenis.Epagelma
                    mobjInvoice.PatientVatNumber = oAsthenis.AFM
                End If
            End If
            ' The series is the one flagged DEFAULT, else the first row, else none is selected.
            Dim defaults() As DataRow = dtSeries.Select("[DEFAULT] = True")
            If defaults.Length > 0 Then
                cboSeries.EditValue = defaults(0)("ID")
            ElseIf dtSeries.Rows.Count > 0 Then
                cboSeries.EditValue = dtSeries.Rows(0)("ID")
            End If
            If dtPaymentMethods.Rows.Count > 0 Then cboPaymentMethod.EditValue = dtPaymentMethods.Rows(0)("ID")
            FillForm()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            mblnLoading = False
        End Try
        ' The changed flag is cleared after the Finally, even when loading failed.
        mblnIsDirty = False
    End Sub

    Public Sub InitAsExistingRecord(ByVal InvoiceID As Integer)
        Try
            mblnLoading = True
            mobjInvoice = New cInvoice
            mobjInvoice.objDB = PubObjDB
            ' The invoice is loaded before the lookups so that its stored series and payment
            ' method can then be selected in them.
            mobjInvoice.Load(InvoiceID)
            LoadLookups()
            cboSeries.EditValue = mobjInvoice.SeriesID
            cboPaymentMethod.EditValue = mobjInvoice.PaymentMethodID
            FillForm()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            mblnLoading = False
        End Try
        mblnIsDirty = False
    End Sub

    Private Sub FillForm()
        txtPatient.Text = mobjInvoice.PatientFullName
        dtIssueDate.DateTime = mobjInvoice.IssueDate
        txtPrintNotes.Text = mobjInvoice.PrintNotes
        txtPrivateNotes.Text = mobjInvoice.PrivateNotes
        ' The bound list is rebuilt, so the grid shows exactly the loaded lines.
        lstLines.Clear()
        For Each line As Invoice.InvoiceLine In mobjInvoice.InvoiceLines
            lstLines.Add(line)
        Next
        ShowState()
    End Sub

    ''' <summary>Status, total and which editors and buttons are open.</summary>
    Private Sub ShowState()
        ' An issued invoice locks every editor except the private notes. Void needs an issued
        ' invoice that is not yet voided; Print needs only an issued one.
        Dim issued As Boolean = mobjInvoice.IsImmutable
        ' The series abbreviation and serial number are appended only once the invoice has a
        ' number.
        lblStatus.Text = cInvoice.GetInvoiceStatusString(mobjInvoice.Status, rm) & If(mobjInvoice.SerialNumber.HasValue, " " & mobjInvoice.SeriesAbbreviation & " " & CStr(mobjInvoice.SerialNumber), "")
        Dim total As Decimal = 0
        ' The total is the sum of the lines' NetTotal, formatted as currency ("C") in the current
        ' culture.
        For Each line As Invoice.InvoiceLine In lstLines
            total += line.NetTotal
        Next
        lblTotal.Text = rm.GetString("TOTAL") & ": " & Format(total, "C")
        For Each ctl As Control In New Control() {cboSeries, cboPaymentMethod, dtIssueDate, cboTreatment, spinQuantity, spinPrice, spinDiscount, btnAddLine, btnRemoveLine, txtPrintNotes, btnSaveDraft, btnIssue}
            ctl.Enabled = Not issued AndAlso mobjInvoice.Status <> InvoiceStatus.Voided
        Next
        btnVoid.Enabled = issued AndAlso mobjInvoice.Status <> InvoiceStatus.Voided
        btnPrint.Enabled = issued
    End Sub

#End Region

#Region "Editing"

    Private Sub Field_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSeries.EditValueChanged, cboPaymentMethod.EditValueChanged, _
        dtIssueDate.EditValueChanged, txtPrintNotes.TextChanged, txtPrivateNotes.TextChanged
        ' Edits from code during loading are ignored; any other edit marks the form as changed.
        If Not mblnLoading Then mblnIsDirty = True
    End Sub

    Private Sub cboTreatment_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTreatment.EditValueChanged
        Dim row As DataRow = FindRow(dtTreatments, cboTreatment.EditValue)
        ' Picking a treatment copies its PRICE into the price editor; a null price leaves the
        ' editor as it was. The price can still be edited before the line is added.
        If row IsNot Nothing AndAlso Not IsDBNull(row("PRICE")) Then spinPrice.Value = CDec(row("PRICE"))
    End Sub

    Private Shared Function FindRow(ByVal table As DataTable, ByVal id As Object) As DataRow
        ' A missing table, Nothing or DBNull gives no row; otherwise rows are compared by ID as
        ' integers.
        If table Is Nothing OrElse id Is Nothing OrElse IsDBNull(id) Then Return Nothing
        For Each row As DataRow In table.Rows
            If CInt(row("ID")) = CInt(id) Then Return row
        Next
        Return Nothing
    End Function

    Private Sub btnAddLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddLine.Click
        Dim row As DataRow = FindRow(dtTreatments, cboTreatment.EditValue)
        ' A line needs a chosen treatment and a quantity above zero.
        If row Is Nothing OrElse spinQuantity.Value <= 0 Then
            Beep()
            Exit Sub
        End If
        Dim line As New Invoice.InvoiceLine
        line.TreatmentID = CInt(row("ID"))
        line.ItemDescription = CStr(row("DESCRIPTION"))
        line.Quantity = spinQuantity.Value
        line.ItemNetPrice = spinPrice.Value
        line.Discount = spinDiscount.Value
        ' VAT is 0 on every line, and NetTotal is taken from ComputedNetTotal once, when the line
        ' is added.
        line.VatTotal = 0
        line.NetTotal = line.ComputedNetTotal
        lstLines.Add(line)
        mblnIsDirty = True
        ShowState()
    End Sub

    Private Sub btnRemoveLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveLine.Click
        Dim line As Invoice.InvoiceLine = TryCast(GridViewLines.GetFocusedRow(), Invoice.InvoiceLine)
        If line Is Nothing Then
            Beep()
            Exit Sub
        End If
        ' The focused grid row is the line object itself, so removing it from the bound list
        ' removes it from the grid.
        lstLines.Remove(line)
        mblnIsDirty = True
        ShowState()
    End Sub

    ''' <summary>Copies the editors into the cInvoice; False (with a beep) when something is missing.</summary>
    Private Function FillObject() As Boolean
        Dim series As DataRow = FindRow(dtSeries, cboSeries.EditValue)
        Dim method As DataRow = FindRow(dtPaymentMethods, cboPaymentMethod.EditValue)
        ' Series, payment method and patient are checked first, and a missing one only beeps.
        ' Lines are checked next, with a message.
        If series Is Nothing OrElse method Is Nothing OrElse mobjInvoice.PatientID <= 0 Then
            Beep()
            Return False
        End If
        If lstLines.Count = 0 Then
            MessageBox.Show(rm.GetString("PLEASE_ADD_AT_LEAST_ONE_SERVICE"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        With mobjInvoice
            .SeriesID = CInt(series("ID"))
            .SeriesName = CStr(ConvertDBNull(series("NAME"), ""))
            .SeriesAbbreviation = CStr(ConvertDBNull(series("ABBREVIATION"), ""))
            ' A null E_INVOICE_TYPE becomes 0 of the enum; the same rule applies to the payment
            ' method below.
            .EInvoiceInvoiceType = CType(ConvertDBNull(series("E_INVOICE_TYPE"), 0), Invoice.InvoiceTypeEnum)
            .PaymentMethodID = CInt(method("ID"))
            .PaymentMethodName = CStr(ConvertDBNull(method("NAME"), ""))
            .EInvoicePaymentMethodType = CType(ConvertDBNull(method("E_INVOICE_TYPE"), 0), Invoice.PaymentMethodsEnum)
            .IssueDate = dtIssueDate.DateTime
            .PrintNotes = txtPrintNotes.Text
            .PrivateNotes = txtPrivateNotes.Text
            ' The invoice gets a new list, so later additions to or removals from lstLines do not
            ' change it until FillObject runs again.
            .InvoiceLines = New List(Of Invoice.InvoiceLine)(lstLines)
        End With
        Return True
    End Function

    Private Sub btnSaveDraft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveDraft.Click
        Try
            If Not FillObject() Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            ' A record not yet written is inserted as a draft; an existing draft is updated.
            If mobjInvoice.Status = InvoiceStatus.NewRecord Then
                mobjInvoice.InsertDraftInvoice()
            Else
                mobjInvoice.UpdateDraftInvoice()
            End If
            Saved()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnIssue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIssue.Click
        Try
            If Not FillObject() Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            ' Issuing follows the same split: a new record is issued directly, while a stored
            ' draft is issued from that draft.
            If mobjInvoice.Status = InvoiceStatus.NewRecord Then
                mobjInvoice.IssueNewInvoice(True)
            Else
                mobjInvoice.IssueInvoiceFromDraft(True)
            End If
            Saved()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnVoid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVoid.Click
        Try
            ' No is the default button, so pressing Enter does not void.
            If MessageBox.Show(rm.GetString("Q_VOID_INVOICE"), PubAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            mobjInvoice.VoidInvoice()
            ' Status is set here so that ShowState disables Void and all editing.
            mobjInvoice.Status = InvoiceStatus.Voided
            Saved()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>After a write: clean state, and the invoice list shows it.</summary>
    Private Sub Saved()
        mblnIsDirty = False
        ShowState()
        ' The invoice list, when its form is open, is reloaded to show the change.
        If PubFrmListInvoices IsNot Nothing Then PubFrmListInvoices.CtlListInvoices.LoadGridData()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' Changed private notes on an issued invoice are saved before the report is built.
            If mobjInvoice.IsImmutable AndAlso mblnIsDirty Then
                mobjInvoice.PrivateNotes = txtPrivateNotes.Text
                mobjInvoice.UpdatePrivateNotesOnly()
                mblnIsDirty = False
            End If
            Dim report As New Invoice.InvoiceReport
            ' The report is built from the practice details and the invoice as they are now.
            report.SetCustomerInvoice(InvoiceHelper.GetCustomerInvoice(PubPracticeInfo, mobjInvoice))
            Dim frmReportContainer As New Invoice.frmReportContainer
            frmReportContainer.Text = rm.GetString("INVOICE_PRINTING")
            frmReportContainer.SetReport(report)
            frmReportContainer.CreateReport()
            frmReportContainer.ShowDialog()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' On an issued invoice only the private notes can change; they are kept on close.
            If mobjInvoice IsNot Nothing AndAlso mobjInvoice.IsImmutable AndAlso mblnIsDirty Then
                mobjInvoice.PrivateNotes = txtPrivateNotes.Text
                mobjInvoice.UpdatePrivateNotesOnly()
                mblnIsDirty = False
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
        ' The host form closes even if saving the notes failed; the error is shown first.
        If Me.ParentForm IsNot Nothing Then Me.ParentForm.Close()
    End Sub

#End Region

    ''' <summary>The window hosting the control grows to the control's size.</summary>
    Private Sub ctlInvoice_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        ' The host only ever grows: each side becomes the larger of its current client size and
        ' MinimumSize. For example, a 400 by 300 client becomes 550 by 428.
        If Me.Parent IsNot Nothing Then
            Me.Parent.ClientSize = New Size(Math.Max(Me.Parent.ClientSize.Width, Me.MinimumSize.Width), Math.Max(Me.Parent.ClientSize.Height, Me.MinimumSize.Height))
        End If
    End Sub

End Class
