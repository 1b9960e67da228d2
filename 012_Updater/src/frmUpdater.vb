Imports System.IO

''' <summary>
''' Looks in the update folder for a newer version of the program and hands it to
''' UpdateInstaller.exe, which copies it beside the running version for the next start.
''' An update folder holds one sub-folder per version, named by its number ("2.1.0.0", or
''' "2.1.0.0-BETA" for a beta, offered only when beta updates are on).
''' </summary>
Public Class frmUpdater
    ' Event codes: 0 load, 1 close, 2 subscription alert, 3 subscription activation, 4 new version alert.
    Public Delegate Sub frmUpdaterEventsDelegate(ByVal frm As frmUpdater, ByVal frmEvent As Integer)
    Public frmUpdaterEventsDel As frmUpdaterEventsDelegate

    Public AppName As String
    Public strProductName As String
    Public oProductVersion As Version
    Public strUpdateDirectoryPath As String
    Public oRootDirectory As DirectoryInfo
    Public strAppPath As String
    Public SubsSerial As String
    Public SubsDateStart As Date
    Public SubsDateEnd As Date
    Public DisplayAlertOnly As Boolean
    Public PubLicense As GenLib.cProgman

    ''' <summary>The newest version found by CheckNewVersion (Nothing when none is newer).</summary>
    Public NewVersion As Version
    Public NewVersionFolder As DirectoryInfo

    Public Sub ShowLblBETA()
        lblBETA.Visible = True
    End Sub

    ''' <summary>
    ''' Returns True when the update folder holds a version newer than strVersion. With
    ''' DisplayAlertOnly the form only reports the finding (event 4, or 2 when the subscription
    ''' does not cover updates) and closes itself, since it is not shown.
    ''' </summary>
    Public Function CheckNewVersion(ByVal strProduct As String, ByVal strVersion As String, ByVal blnBeta As Boolean) As Boolean
        Dim oCurrent As Version = Nothing
        If Not Version.TryParse(strVersion, oCurrent) Then oCurrent = oProductVersion
        NewVersion = Nothing
        NewVersionFolder = Nothing

        If Directory.Exists(strUpdateDirectoryPath) Then
            For Each di As DirectoryInfo In New DirectoryInfo(strUpdateDirectoryPath).GetDirectories()
                Dim saName As String() = di.Name.Split("-"c)
                Dim oVer As Version = Nothing
                If Not Version.TryParse(saName(0), oVer) Then Continue For
                If saName.Length > 1 AndAlso (Not blnBeta OrElse saName(1).ToUpper <> "BETA") Then Continue For
                If oVer > oCurrent AndAlso (NewVersion Is Nothing OrElse oVer > NewVersion) Then
                    NewVersion = oVer
                    NewVersionFolder = di
                End If
            Next
        End If

        Me.Text = String.Format("{0} - {1}", AppName, rm.GetString("NEW_VERSION"))
        lblCurrentVersion.Text = String.Format(rm.GetString("VERSION_1_PARAM"), oCurrent) & "  " & SubsSerial
        btnClose.Text = rm.GetString("CLOSE")
        Dim blnMayInstall As Boolean = MayInstall()
        If NewVersion Is Nothing Then
            lblNewVersion.Text = rm.GetString("NO_NEW_VERSION")
        Else
            lblNewVersion.Text = rm.GetString("NEW_VERSION") & ": " & NewVersion.ToString
            btnInstall.Text = rm.GetString("NEW_VERSION")
            btnInstall.Enabled = blnMayInstall
            If Not blnMayInstall Then
                lblInfo.Text = rm.GetString("UPDATE_NOT_IN_TRIAL") & ControlChars.NewLine & String.Format(rm.GetString("SUBSCRIPTION_WILL_EXPIRE_UPDATES"), "")
                btnRenew.Text = rm.GetString("RENEW_SUBSCRIPTION")
                btnRenew.Visible = True
            End If
        End If

        If DisplayAlertOnly Then
            If NewVersion IsNot Nothing Then RaiseFrmEvent(If(blnMayInstall, 4, 2))
            RaiseFrmEvent(1)
            Me.Dispose()
        End If
        Return NewVersion IsNot Nothing
    End Function

    ''' <summary>Updates are for registered licences whose subscription has not ended.</summary>
    Private Function MayInstall() As Boolean
        If PubLicense Is Nothing OrElse Date.Today > SubsDateEnd Then Return False
        Try
            Return PubLicense.isRegistered()
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub RaiseFrmEvent(ByVal frmEvent As Integer)
        If frmUpdaterEventsDel IsNot Nothing Then frmUpdaterEventsDel(Me, frmEvent)
    End Sub

    Private Sub btnInstall_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInstall.Click
        If NewVersionFolder Is Nothing OrElse Not MayInstall() Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim prc As New Process
            prc.StartInfo.FileName = Path.Combine(strAppPath, "UpdateInstaller.exe")
            prc.StartInfo.Arguments = String.Format("/lang {0} /sourcepath ""{1}"" /destinationpath ""{2}"" /newversion {3} /assemblyname ""{4}""", _
                Threading.Thread.CurrentThread.CurrentUICulture.Name, NewVersionFolder.FullName, _
                Path.Combine(oRootDirectory.FullName, NewVersion.ToString), NewVersion.ToString, Path.GetFileName(Application.ExecutablePath))
            prc.Start()
            prc.WaitForExit()
            Cursor.Current = Cursors.Default
            Select Case prc.ExitCode
                Case 0
                    btnInstall.Enabled = False
                    MessageBox.Show(rm.GetString("UPDATE_RECIEVED") & ControlChars.NewLine & rm.GetString("UPDATE_WILL_COMPLETE_NEXT_START"), AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case 1
                    MessageBox.Show(rm.GetString("CANCEL_UPDATE"), AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show(rm.GetString("UPDATE_ERROR"), AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(rm.GetString("UPDATE_ERROR") & ControlChars.NewLine & ex.Message, AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnRenew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRenew.Click
        RaiseFrmEvent(3)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmUpdater_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        RaiseFrmEvent(0)
    End Sub

    Private Sub frmUpdater_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        RaiseFrmEvent(1)
    End Sub
End Class
