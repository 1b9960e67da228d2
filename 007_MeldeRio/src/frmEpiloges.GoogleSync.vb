' Drives the Google Calendar sync options on this form and fetches a new Google refresh token
' without blocking the UI. The button click starts a background thread that builds a synchronizer,
' loads its settings and creates an authenticator. The resulting refresh token is passed back to
' the UI thread through Invoke, where it fills the token box, shows the received label and
' reactivates the main form. Any exception is shown in a message box.
Imports System.Threading

Partial Public Class frmEpiloges
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Every dependent label and spinner is enabled only while the sync checkbox is checked, so
    ''' call this after the checkbox changes.
    ''' </summary>
    Private Sub SetGoogleCalendarSyncUI()
        lblHmerologio.Enabled = chSyncGoogleCalendar.Checked
        cboGoogleCalendar.Enabled = chSyncGoogleCalendar.Checked
        lblGCalApo.Enabled = chSyncGoogleCalendar.Checked
        lblGCalMeta.Enabled = chSyncGoogleCalendar.Checked
        lblGCalPrin.Enabled = chSyncGoogleCalendar.Checked
        lblGCalTrexousa.Enabled = chSyncGoogleCalendar.Checked
        spinSyncGoogleCalDaysAfter.Enabled = chSyncGoogleCalendar.Checked
        spinSyncGoogleCalDaysBefore.Enabled = chSyncGoogleCalendar.Checked
        lblGCalNotes1.Enabled = chSyncGoogleCalendar.Checked
    End Sub


    Private Sub btnGetRefreshToken_Click(sender As Object, e As EventArgs) Handles btnGetRefreshToken.Click
        lblTokenRecieved.Visible = False

        Dim getRefreshTokenThread As New Threading.Thread(AddressOf GetNewGoogleRefreshToken)
        ' As a background thread it will not keep the process alive if the application exits
        ' first.
        getRefreshTokenThread.IsBackground = True

        getRefreshTokenThread.Start()

    End Sub

    Private Sub GetNewGoogleRefreshToken()
        Try
            Dim sync As New MeldeRioGoogleCalendarSynchronizer
            sync.SetSyncronizationSettings()
            sync.CreateAuthenticator(True)


            ' Controls may only be touched on their own thread; Invoke runs the update there and
            ' waits for it to finish.
            If Me.InvokeRequired Then
                Dim dlg As New dlg_SetNewGoogleRefreshToken(AddressOf SetNewGoogleRefreshToken)
                Me.Invoke(dlg, sync.AuthState.RefreshToken)
            Else
                SetNewGoogleRefreshToken(sync.AuthState.RefreshToken)
            End If
        Catch ex As Exception
            ' The caption shows the message, and the body shows the full exception text with its
            ' stack trace.
            MessageBox.Show(ex.ToString, ex.Message)
        End Try

    End Sub
    Public Delegate Sub dlg_SetNewGoogleRefreshToken(refreshToken As String)
    Private Sub SetNewGoogleRefreshToken(refreshToken As String)
        txtGoogleRefreshToken.Text = refreshToken
        lblTokenRecieved.Visible = True

        PubFrmMain.Activate()
    End Sub
End Class
