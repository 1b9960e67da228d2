' Lists active providers in a combo and logs one in when the hash of the typed password equals the
' stored one. InitControls must run first to fill the combo and preselect the entry saved in
' settings. A successful login loads the provider's role, publishes the role and provider
' globally, saves the chosen item's Id and closes the form. Failed attempts count down a limit,
' and closing with no active provider ends the application.
Imports MainWrk
Imports GenLib
Imports System.ComponentModel
Imports Nini.Config
Public Class frmRoleSelect
    ''' <summary>
    ''' Remaining failed attempts; when it drops below one the form closes, which ends the program
    ''' because no provider is set.
    ''' </summary>
    Private TotalTries As Integer = 10
    Public Sub InitControls()
        Call LoadProvidersCombos()
    End Sub

    Private Sub LoadProvidersCombos()
        Dim rExergasies As New cReportErgasiesAnaIatro(PubObjDB)

        For Each o As cProvider In rExergasies.GetAllProviders(cProvider.ProviderStatus.Active)
            Dim a As New cGeneralObject(o.ID.ToString, o.GetFullName)
            a.Obj = o
            Me.cboUser.Properties.Items.Add(a)
        Next

        SelectItemInCombo(PubObjNINI.Configs("Settings").GetString("FrmRoleSelectedUserIndex", "0"), cboUser)
    End Sub


    Private Sub btnTermatismos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTermatismos.Click
        Me.Close()
    End Sub


    Private Sub btnEpilogi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEpilogi.Click
        If Me.cboUser.SelectedIndex = -1 Then
            Exit Sub
        End If


        Dim isLogged As Boolean = False
        Dim selectedPRovider = DirectCast(DirectCast(Me.cboUser.EditValue, cGeneralObject).Obj, cProvider)
        ' Only hashes are compared; the typed text is hashed with the provider's own method.
        If selectedPRovider.Password = selectedPRovider.GetPasswordHash(Me.txtPassword.Text) Then
            'set active user role
            Dim userRole As New cUserRole(PubObjDB)

            ' A role that fails to load exits silently, sets nothing active and does not consume a
            ' try.
            If Not userRole.LoadRole(selectedPRovider.Role) Then
                Exit Sub
            End If

            PubActiveUserRole = userRole

            isLogged = True
            PubActiveProvider = selectedPRovider
        End If


        If isLogged Then
            PubObjNINI.Configs("Settings").Set("FrmRoleSelectedUserIndex", DirectCast(Me.cboUser.SelectedItem, cGeneralObject).Id)
            Me.Close()
        Else
            MessageBox.Show(rm.GetString("PASSWORD_NOT_VALID"), rm.GetString("ACCESS_DENIED"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.TotalTries -= 1
            ' Example: the tenth wrong password leaves TotalTries at 0, so the form closes.
            If Me.TotalTries < 1 Then
                Me.Close()
            End If
            Me.txtPassword.Focus()
        End If
    End Sub

    Private Sub frmRoleSelect_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Covers the cancel button and the try limit alike; End stops the process immediately
        ' after Application.Exit.
        If PubActiveProvider Is Nothing Then
            Application.Exit()
            End
        End If
    End Sub

    Private Sub cboUser_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cboUser.EditValueChanged
        Me.txtPassword.Focus()
    End Sub
End Class
