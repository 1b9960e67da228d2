Imports DevExpress.XtraEditors

''' <summary>
''' The users (PROVIDERS) with their role: add, open and delete a user.
''' </summary>
Public Class ctlListUsers
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents GridCtlUsers As New DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewUsers As New DevExpress.XtraGrid.Views.Grid.GridView
    Friend PanelButtons As New PanelControl
    Friend WithEvents btnAdd As New SimpleButton
    Friend WithEvents btnShow As New SimpleButton
    Friend WithEvents btnDelete As New SimpleButton
    Friend lblLoadingData As New LabelControl

    Private mblnLoadingData As Boolean = False

    Public Sub New()
        MyBase.New()
        GridCtlUsers.MainView = GridViewUsers
        GridViewUsers.GridControl = GridCtlUsers
        GridViewUsers.OptionsBehavior.Editable = False
        GridCtlUsers.Dock = DockStyle.Fill
        PanelButtons.Dock = DockStyle.Bottom
        PanelButtons.Height = 36
        btnAdd.Text = rm.GetString("NEW_RECORD")
        btnShow.Text = "..."
        btnDelete.Text = rm.GetString("DELETE")
        ' Buttons are 95 wide with a 6-pixel gap, starting at 6, 107 and 208. After the loop x is
        ' 309, which places the label at 319.
        Dim x As Integer = 6
        For Each btn As SimpleButton In New SimpleButton() {btnAdd, btnShow, btnDelete}
            btn.SetBounds(x, 6, 95, 25)
            PanelButtons.Controls.Add(btn)
            x += 101
        Next
        lblLoadingData.Location = New Point(x + 10, 11)
        lblLoadingData.Text = "..."
        lblLoadingData.Visible = False
        PanelButtons.Controls.Add(lblLoadingData)
        Me.Controls.Add(GridCtlUsers)
        Me.Controls.Add(PanelButtons)
        Me.Size = New Size(600, 400)
        Me.Dock = DockStyle.Fill
    End Sub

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
    ''' The grid is rebound on each call, and the focused user is kept across the reload by ID.
    ''' </summary>
    Public Sub LoadGridData()
        Try
            LoadingData = True
            ' The focused ID is captured before the new DataSource replaces the rows, so the same
            ' user can be found and focused again afterwards.
            Dim id As Object = GridViewUsers.GetFocusedRowCellValue("ID")
            ' LEFT JOIN keeps users whose ROLE matches no USER_ROLES row, and their
            ' ROLE_DESCRIPTION is then null. Rows follow LISTPOSITION.
            GridCtlUsers.DataSource = PubObjDB.GetDataSet("SELECT P.ID, P.NAME, P.LAST_NAME, P.ABBREVIATION, R.DESCRIPTION AS ROLE_DESCRIPTION, P.MOBILE_PHONE, P.LANDLINE_PHONE " & _
                                                          "FROM PROVIDERS P LEFT JOIN USER_ROLES R ON R.ID = P.ROLE ORDER BY P.LISTPOSITION").Tables(0)
            If GridViewUsers.Columns("ID") IsNot Nothing Then GridViewUsers.Columns("ID").Visible = False
            ' The columns take their headers from the program's texts.
            For Each cap As String() In New String()() {New String() {"NAME", "DG_ONOMA"}, New String() {"LAST_NAME", "DG_EPONYMO"}, New String() {"ABBREVIATION", "ABBREVIATION"},
                                                        New String() {"ROLE_DESCRIPTION", "ROLE"}, New String() {"MOBILE_PHONE", "KINITO"}, New String() {"LANDLINE_PHONE", "DG_PHONE"}}
                If GridViewUsers.Columns(cap(0)) IsNot Nothing Then GridViewUsers.Columns(cap(0)).Caption = rm.GetString(cap(1))
            Next
            If id IsNot Nothing Then
                ' LocateByValue searches the ID column from row 0. A negative handle means the
                ' user is gone, for example after a delete, and the focus is left where the
                ' rebinding put it.
                Dim handle As Integer = GridViewUsers.LocateByValue(0, GridViewUsers.Columns("ID"), id)
                If handle >= 0 Then GridViewUsers.FocusedRowHandle = handle
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' The raw cell value is returned, which is Nothing when no row is focused. Callers beep on
    ''' Nothing.
    ''' </summary>
    Private Function FocusedUserID() As Object
        Return GridViewUsers.GetFocusedRowCellValue("ID")
    End Function

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddNewProvider2(Me.ParentForm)
    End Sub

    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click, GridViewUsers.DoubleClick
        If FocusedUserID() Is Nothing Then
            Beep()
            Exit Sub
        End If
        ' The ID goes to ShowUserInfo as a string, while DeleteProvider below receives it as an
        ' Integer.
        ShowUserInfo(Me.ParentForm, CStr(FocusedUserID()))
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If FocusedUserID() Is Nothing Then
            Beep()
            Exit Sub
        End If
        ' The grid is reloaded only when DeleteProvider returns True.
        If DeleteProvider(CInt(FocusedUserID())) Then LoadGridData()
    End Sub

End Class
