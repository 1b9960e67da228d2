' Restores the application's database from a user-chosen zip backup. The restore handler stops
' background services and asks for confirmation. It refuses to continue while other users are
' connected, then closes the connection and extracts the archive into a restore folder. It checks
' that the archive's recorded data version matches the running application, restores Database.fbk
' through the database layer, and copies the remaining extracted files into the database folder. A
' shared restoring flag stops the form from closing during this, and the Finally block reopens the
' connection and restarts timers and services whatever the outcome.
Imports System.IO

Public Class frmRestore

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Dim RestorePath As String = Nothing
        Try
            If OpenForms(Me) Then Exit Sub

            ' The service is stopped before the confirmation prompt, and the Finally block
            ' restarts it even when the user cancels or an early Exit Sub is taken.
            If Not AsyncServiceProvider Is Nothing Then AsyncServiceProvider.Stop()

            If MessageBox.Show(rm.GetString("Q_RESTORE_START") & vbNewLine & rm.GetString("RESTORE_EXISTING_DATA_DELETE"), rm.GetString("RESTORE"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                ' An empty path opens the folder chooser instead of restoring. The Finally block
                ' still runs, so the connection is recreated and services restart.
                If txtSelectedPath.Text.Trim = "" Then
                    Button1_Click(sender, e)
                    Exit Sub
                End If
                If Not File.Exists(txtSelectedPath.Text) Then
                    MessageBox.Show(rm.GetString("RESTORE_FILE_NOT_EXIST") & "DBackup.zip" & rm.GetString("RESTORE_SELECTED_PATH"), rm.GetString("RESTORE"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Button1_Click(sender, e)
                    Exit Sub
                End If

                If PubObjDB.Connection.State = ConnectionState.Open Then
                    Dim ActiveUsers As ArrayList = PubObjDB.DBFace.ActiveUsers(PubObjDB)
                    ' A count of one is tolerated. Two or more abort the restore before any state
                    ' is changed.
                    If ActiveUsers.Count > 1 Then
                        Dim str As String = String.Format(rm.GetString("RESTORE_NOT_POSSIBLE_USERS_CONNECTED"), ActiveUsers.Count, PubAppName)
                        MessageBox.Show(str, PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If

                ' The flag is set before the connection is closed, so FormClosing refuses to close
                ' the form until Finally clears it.
                PubRestoringDatabase = True
                btnChooseSource.Enabled = False
                btnRestore.Enabled = False
                If PubFrmMain IsNot Nothing Then
                    PubFrmMain.CheckRandevouTimer.Enabled = False
                    PubFrmMain.tmrCheckForUpdates.Enabled = False
                End If

                PubObjDB.CloseConnection()

                Dim DirRestore As DirectoryInfo
                ' Only the value "Local" puts the restore folder under the database path. Any
                ' other value, including the "HardDisk" default, uses the all-users application
                ' data folder.
                If PubObjNINI.Configs("Database").GetString("BackupFbkDrive", "HardDisk") = "Local" Then
                    DirRestore = New DirectoryInfo(My.Computer.FileSystem.CombinePath(PubDatabasePath, "Dent0SoftRestore"))
                Else
                    DirRestore = New DirectoryInfo(My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, "Dent0SoftRestore"))
                End If
                DirRestore.Create()

                With CdUnZipNET1
                    .ZIPFile = txtSelectedPath.Text
                    .Destination = """" & DirRestore.FullName & """"
                    .OverwriteFlag = True

                    .Filespec = "*.*"
                    .MajorStatusFlag = True
                    ' Enabling the message callback routes every extractor prompt to the handler
                    ' below, which answers each one with 1.
                    .MessageCallbackFlag = True

                    ProgressBar.Value = 0
                    ' Assigning ActionDZ performs the extraction, and ErrorCode is read straight
                    ' after it to judge success.
                    .ActionDZ = CDUnZipNET.DUZACTION.DUZ_UNZIP_EXTRACT

                    If .ErrorCode <> CDUnZipNET.UNZIPRESPONSE.SUCCESS Then
                        MessageBox.Show(rm.GetString("RESTORE_CANNOT_COMPLETE") & vbNewLine & rm.GetString("ERROR_CODE") & CInt(.ErrorCode), rm.GetString("RESTORE"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' On failure the partly extracted folder is removed recursively, so a
                        ' later attempt starts empty.
                        DirRestore.Delete(True)
                        Exit Sub
                    End If
                End With

                Dim VerFile As String = My.Computer.FileSystem.CombinePath(DirRestore.FullName, "DataVersion.txt")
                Dim VerRestore As New Version(0, 0, 0, 0)
                If My.Computer.FileSystem.FileExists(VerFile) Then
                    VerRestore = New Version(My.Computer.FileSystem.ReadAllText(VerFile).Trim)
                End If
                If VerRestore <> My.Application.Info.Version Then
                    MessageBox.Show(String.Format(rm.GetString("RESTORE_CANNOT_COMPLETE_OTHER_VERSION"), PubAppName, VerRestore.ToString), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    DirRestore.Delete(True)
                    Exit Sub
                End If

                ' The path is kept because SOutputDlg appends service output to the same text box.
                ' Finally puts the path back.
                RestorePath = txtSelectedPath.Text
                AddHandler PubObjDB.DBFace.ServiceOutput, AddressOf SOutputDlg
                Dim FileFbk As New FileInfo(My.Computer.FileSystem.CombinePath(DirRestore.FullName, "Database.fbk"))
                PubObjDB.DBFace.RestoreDatabase(PubObjDB, FileFbk)

                ' The .fbk file is deleted first so the copy loop below moves only the other
                ' extracted files.
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.CombinePath(DirRestore.FullName, "Database.fbk"))

                Dim DirDatabase As New DirectoryInfo(PubDatabasePath)

                ' Each file overwrites its namesake in the database folder and is then deleted.
                ' The restore folder itself is left in place.
                For Each File As FileInfo In DirRestore.GetFiles
                    File.CopyTo(My.Computer.FileSystem.CombinePath(DirDatabase.FullName, File.Name), True)
                    File.Delete()
                Next

                MessageBox.Show(rm.GetString("RESTORE_SUCCESSFUL"), rm.GetString("RESTORE"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                ProgressBar.Value = 0
            Else
                MessageBox.Show(rm.GetString("RESTORE_CANCELED"), rm.GetString("RESTORE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Try
                PubRestoringDatabase = False
                btnChooseSource.Enabled = True
                btnRestore.Enabled = True
                ' The connection is recreated on every exit path, including the ones that return
                ' before it was closed.
                CreateDBConnection()
                If PubFrmMain IsNot Nothing Then
                    PubFrmMain.CheckRandevouTimer.Enabled = True
                    PubFrmMain.tmrCheckForUpdates.Enabled = True
                End If
                RemoveHandler PubObjDB.DBFace.ServiceOutput, AddressOf SOutputDlg
                If RestorePath IsNot Nothing Then txtSelectedPath.Text = RestorePath
                If Not AsyncServiceProvider Is Nothing Then AsyncServiceProvider.Start()
            Catch ex As Exception
                PubObjErr.ShowBadError(ex, "")
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Receives output lines from the database service during RestoreDatabase. DoEvents lets the
    ''' text box repaint while the restore runs on the UI thread.
    ''' </summary>
    Public Sub SOutputDlg(ByVal Message As String)
        txtSelectedPath.AppendText(vbNewLine & Message)
        Application.DoEvents()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseSource.Click
        Try
            With FolderBrowserDialog1
                .Description = rm.GetString("CHOOSE_SOURCE")
                .ShowDialog()
                ' The chosen folder is saved to settings, and the path box is rebuilt from that
                ' setting.
                My.Settings.BackupRestorePath = .SelectedPath
            End With
            LoadTXTSelectedPath()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub frmRestore_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While a restore is running, closing is cancelled and a beep is played.
        If PubRestoringDatabase Then
            Beep()
            e.Cancel = True
        End If
    End Sub

    Private Sub frmRestore_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        PubObjFrm.LoadFormPosition(Me)
        FolderBrowserDialog1.SelectedPath = My.Settings.BackupRestorePath
        LoadTXTSelectedPath()
    End Sub

    Private Sub frmRestore_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
        ' Clears the shared reference to this form once it has closed.
        PubFrmRestore = Nothing
    End Sub

    Private Sub CdUnZipNET1_UnZipMajorStatus(ByVal ItemName As String, ByVal Percent As Integer, ByRef bCancel As Integer) Handles CdUnZipNET1.UnZipMajorStatus
        ' Percent is assigned directly, so the bar relies on its range covering the values the
        ' extractor reports.
        ProgressBar.Value = Percent
    End Sub

    Private Sub CdUnZipNET1_UnZipMessageCallback(ByVal MsgID As CDUnZipNET.MSGID, ByVal mbType As UInteger, ByVal p1 As Integer, ByVal p2 As Integer, ByRef lpsz1 As String, ByRef lpsz2 As String, ByRef rc As Integer) Handles CdUnZipNET1.UnZipMessageCallback
        Try
            ' Every message type is answered with 1, so no extractor prompt waits for the user.
            rc = 1
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub LoadTXTSelectedPath()
        Dim strSelectedPath As String = My.Settings.BackupRestorePath
        If strSelectedPath <> "" Then
            ' A trailing backslash is dropped before the file name is appended. For example,
            ' "C:\Backup\" and "C:\Backup" both give "C:\Backup\DBackup.zip".
            If strSelectedPath.EndsWith("\") Then
                txtSelectedPath.Text = strSelectedPath.Substring(0, strSelectedPath.Length - 1) & "\DBackup.zip"
            Else
                txtSelectedPath.Text = strSelectedPath & "\DBackup.zip"
            End If
        Else
            txtSelectedPath.Text = ""
        End If
    End Sub
End Class
