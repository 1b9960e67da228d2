''' <summary>
''' Shows an expiry notice with a link to subscription activation; a caller runs one of the two
''' localize methods before showing it, and loading always opens the first tab page.
''' </summary>
Public Class frmSubsrciptionExpired

    Public Sub LocalizeTrialControls()

        ' Trial mode reuses the subscription labels, filling them with the trial wording before
        ' the application name is formatted in.
        lblExpiredSubscription.Text = lblExpiredTrial.Text
        lblInternetSubscription.Text = lblInternetTrial.Text
        lblThanxSubscription.Text = lblThanxTrial.Text
        lblThanxSubscription.Text = String.Format(lblThanxSubscription.Text, PubAppName)
        Me.Text = rm.GetString("TRIAL_VERSION_EXPIRED_CAPTION")

    End Sub

    Public Sub LocalizeSubscriptionControls()

        ' Formats the label text in place, so it relies on that text still holding its
        ' placeholder.
        lblThanxSubscription.Text = String.Format(lblThanxSubscription.Text, PubAppName)

    End Sub

    Private Sub HyperLinkEditActivateSubscription_OpenLink(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles HyperLinkEditActivateSubscription.OpenLink
        LoadFrmSubscriptionActivate(Me)
    End Sub

    Private Sub frmSubsrciptionExpired_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.XtraTabControlMain.SelectedTabPage = Me.XtraTabPage1
    End Sub
End Class
