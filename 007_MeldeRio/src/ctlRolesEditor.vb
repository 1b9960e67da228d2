''' <summary>
''' The user roles (USER_ROLES) and what each may do. The roles page is taken off the users
''' window at run time (ctlUserPermissionsTabContainer), so this shows the roles read-only.
''' </summary>
Public Class ctlRolesEditor
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend GridCtlRoles As New DevExpress.XtraGrid.GridControl
    Friend GridViewRoles As New DevExpress.XtraGrid.Views.Grid.GridView

    Public Sub New()
        MyBase.New()
        GridCtlRoles.MainView = GridViewRoles
        GridViewRoles.GridControl = GridCtlRoles
        GridViewRoles.OptionsBehavior.Editable = False
        GridCtlRoles.Dock = DockStyle.Fill
        Me.Dock = DockStyle.Fill
        Me.Controls.Add(GridCtlRoles)
    End Sub

    Private Sub ctlRolesEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode OrElse PubObjDB Is Nothing Then Exit Sub
        Try
            GridCtlRoles.DataSource = PubObjDB.GetDataSet("SELECT * FROM USER_ROLES ORDER BY ID").Tables(0)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

End Class
