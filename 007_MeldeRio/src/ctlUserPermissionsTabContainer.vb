''' <summary>
''' At run time, but not in the designer, the roles tab page is removed from the tab control when
''' this control loads, so users never see it.
''' </summary>
Public Class ctlUserPermissionsTabContainer

    Private Sub ctlUserPermissionsTabContainer_Load(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) _
                                                    Handles MyBase.Load
        If Not Me.DesignMode Then
            'remove role tab for now.
            Me.XtraTabControl.TabPages.Remove(Me.XtraTabPageRoles)

        End If
    End Sub
End Class
