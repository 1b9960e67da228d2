Imports DevExpress.XtraEditors
Imports MainWrk
Imports MainWrk.modEnums

''' <summary>
''' The invoices and receipts (INVOICES), newest first: issue a new one, open one, void one.
''' </summary>
Public Class ctlListInvoices
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents GridCtlInvoices As New DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewInvoices As New DevExpress.XtraGrid.Views.Grid.GridView
    Friend PanelButtons As New PanelControl
    Friend WithEvents btnNewInvoice As New SimpleButton
    Friend WithEvents btnShow As New SimpleButton
    Friend WithEvents btnVoid As New SimpleButton
    Friend WithEvents btnRefresh As New SimpleButton
    Friend lblLoadingData As New LabelControl

    Private mblnLoadingData As Boolean = False

    Public Sub New()
        MyBase.New()
        GridCtlInvoices.MainView = GridViewInvoices
        GridViewInvoices.GridControl = GridCtlInvoices
        GridViewInvoices.OptionsBehavior.Editable = False
        GridCtlInvoices.Dock = DockStyle.Fill
        PanelButtons.Dock = DockStyle.Bottom
        PanelButtons.Height = 36
        btnNewInvoice.Text = rm.GetString("NEW_INVOICE")
        btnShow.Text = rm.GetString("SHOW")
        btnVoid.Text = rm.GetString("VOIDED")
        btnRefresh.Text = "↻"
        ' The buttons are laid out left to right, each 110 wide with a 6-pixel gap, so they start
        ' at 6, 122, 238 and 354. After the loop x is 470, which puts the label at 480.
        Dim x As Integer = 6
        For Each btn As SimpleButton In New SimpleButton() {btnNewInvoice, btnShow, btnVoid, btnRefresh}
            btn.SetBounds(x, 6, 110, 25)
            PanelButtons.Controls.Add(btn)
            x += 116
        Next
        lblLoadingData.Location = New Point(x + 10, 11)
        lblLoadingData.Text = "..."
        lblLoadingData.Visible = False
        PanelButtons.Controls.Add(lblLoadingData)
        Me.Controls.Add(GridCtlInvoices)
        Me.Controls.Add(PanelButtons)
        Me.Size = New Size(800, 500)
        Me.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' The setter also shows or hides the "..." label, so LoadGridData's True at the start and
    ''' False in Finally mark a load on screen.
    ''' </summary>
    Public Property LoadingData() As Boolean
        Get
            Return mblnLoadingData
        End Get
        Set(ByVal value As Boolean)
            mblnLoadingData = value
            lblLoadingData.Visible = value
        End Set
    End Property

    Public Sub InitControl()
        LoadGridData()
    End Sub

    ''' <summary>
    ''' The grid is rebuilt from the database on every call. InitControl, Refresh, Show and a
    ''' successful void all use it, so the grid matches the stored invoices afterwards.
    ''' </summary>
    Public Sub LoadGridData()
        Try
            LoadingData = True
            Cursor.Current = Cursors.WaitCursor
            ' NET_TOTAL is a per-invoice subquery summing the lines, and an invoice with no lines
            ' gets NULL there. The sort puts the newest issue date first, and the higher ID wins
            ' between invoices of the same day.
            Dim dt As DataTable = PubObjDB.GetDataSet("SELECT I.ID, I.SERIES_ABBREVIATION, I.SERIAL_NUMBER, I.ISSUE_DATE, I.PATIENT_FULL_NAME, I.PAYMENT_METHOD_NAME, " & _
                                                      "(SELECT SUM(L.NET_TOTAL) FROM INVOICE_LINES L WHERE L.INVOICE_ID = I.ID) AS NET_TOTAL, I.STATUS " & _
                                                      "FROM INVOICES I ORDER BY I.ISSUE_DATE DESC, I.ID DESC").Tables(0)
            ' STATUS_TEXT exists only in the DataTable. Each row's numeric STATUS is cast to
            ' InvoiceStatus and turned into display text, with 0 given to ConvertDBNull for a null
            ' status.
            dt.Columns.Add("STATUS_TEXT", GetType(String))
            For Each row As DataRow In dt.Rows
                row("STATUS_TEXT") = cInvoice.GetInvoiceStatusString(CType(CInt(ConvertDBNull(row("STATUS"), 0)), InvoiceStatus), rm)
            Next
            GridCtlInvoices.DataSource = dt
            ' Columns are looked up by field name and each lookup is checked for Nothing, so a
            ' column the query does not return is skipped instead of throwing.
            For Each hidden As String In New String() {"ID", "STATUS"}
                If GridViewInvoices.Columns(hidden) IsNot Nothing Then GridViewInvoices.Columns(hidden).Visible = False
            Next
            ' The columns take their headers from the program's texts.
            For Each cap As String() In New String()() {New String() {"SERIES_ABBREVIATION", "SERIES"}, New String() {"SERIAL_NUMBER", "NUMBER"}, New String() {"ISSUE_DATE", "DG_DATE"},
                                                        New String() {"PATIENT_FULL_NAME", "FRM_PATIENT_TITLE"}, New String() {"PAYMENT_METHOD_NAME", "PAYMENT_METHOD"}, New String() {"NET_TOTAL", "TOTAL"}, New String() {"STATUS_TEXT", "STATUS"}}
                ' cap(0) is the field name of the column and cap(1) the key of its header text.
                If GridViewInvoices.Columns(cap(0)) IsNot Nothing Then GridViewInvoices.Columns(cap(0)).Caption = rm.GetString(cap(1))
            Next
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' These run even when the query fails, so the loading label and wait cursor never stay
            ' on.
            LoadingData = False
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The result is -1 when no row is focused or the ID cell is null. Show and Void treat any
    ''' negative value as "nothing selected" and only beep.
    ''' </summary>
    Private Function FocusedInvoiceID() As Integer
        Dim id As Object = GridViewInvoices.GetFocusedRowCellValue("ID")
        Return If(id Is Nothing OrElse IsDBNull(id), -1, CInt(id))
    End Function

    Private Sub btnNewInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewInvoice.Click
        ' A new invoice is created only for PubEpilegmenosAsthenis. When it is Nothing, the user
        ' gets a message and nothing is created.
        If PubEpilegmenosAsthenis Is Nothing Then
            MessageBox.Show(rm.GetString("PLEASE_SELECT_PATIENT_FOR_INVOICE"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        CreateInvoice(Me.ParentForm, CInt(PubEpilegmenosAsthenis.ID))
    End Sub

    ''' <summary>
    ''' This handler serves both the Show button and a double-click on the grid. The grid is
    ''' reloaded once LoadInvoice returns, so changes made there show up.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click, GridViewInvoices.DoubleClick
        If FocusedInvoiceID() < 0 Then
            Beep()
            Exit Sub
        End If
        LoadInvoice(Me.ParentForm, FocusedInvoiceID())
        LoadGridData()
    End Sub

    Private Sub btnVoid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVoid.Click
        Try
            If FocusedInvoiceID() < 0 Then
                Beep()
                Exit Sub
            End If
            ' The invoice is loaded fresh from the database instead of being read from the grid
            ' row, so the status check below uses the stored state.
            Dim oInvoice As New cInvoice
            oInvoice.objDB = PubObjDB
            oInvoice.Load(FocusedInvoiceID())
            ' Only an issued invoice is voided; a draft has no number to cancel.
            If Not oInvoice.IsImmutable OrElse oInvoice.Status = InvoiceStatus.Voided Then
                Beep()
                Exit Sub
            End If
            ' The default button is No, so pressing Enter does not void the invoice.
            If MessageBox.Show(rm.GetString("Q_VOID_INVOICE"), PubAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            oInvoice.VoidInvoice()
            LoadGridData()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadGridData()
    End Sub

End Class
