''' <summary>
''' Hosts the contact list control: restores its saved position on load, refuses to close until the
''' control reports ready, and saves the grid layout before closing. Afterward it saves its position
''' only for a nonzero UIStyle or a non-MDI form, then clears PubfrmListContacts.
''' </summary>
Public Class frmListContacts

    Private Sub frmListContacts_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) <> 0 _
            Or Me.IsMdiChild = False Then
            PubObjFrm.SaveFormPosition(Me)
        End If
        PubfrmListContacts = Nothing
    End Sub

    Private Sub frmListContacts_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not CtlListContacts.CtlReady Then
            ' Cancelling keeps the form open and skips the layout save below.
            e.Cancel = True
            Exit Sub
        End If

        CtlListContacts.SaveControlLayout()
    End Sub

    Private Sub frmListAppointmentLabels_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' When focus leaves the form, a row edit with column errors is discarded rather than kept.
        If Me.CtlListContacts.GridViewListContacts.HasColumnErrors Then Me.CtlListContacts.GridViewListContacts.CancelUpdateCurrentRow()
    End Sub

    Private Sub frmListContacts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub

End Class
