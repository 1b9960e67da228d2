' Lets the user pick a folder and write the database backup there as DBackup.zip. The chosen
' folder is kept in My.Settings.BackupRestorePath and shown, with the file name, in
' txtSelectedPath. During a backup that same text box also receives the database service's output
' lines. PubBackingupDatabase is set around DoBackup, and FormClosing uses it to refuse closing
' meanwhile.
Imports System.Windows.Forms
Imports System.IO

Public Class frmBackup

    Private Sub cmdCreateBackup_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmdCreateBackup.Click

        ' Each Exit Sub below still runs the Finally block, which resets the flag and buttons and
        ' removes a handler that may never have been added; removing an unattached delegate does
        ' nothing.
        Try
            If txtSelectedPath.Text.Trim = "" Then
                cmdChooseDestination_Click(sender, e)
                Exit Sub
            End If
            ' The file goes into FolderBrowserDialog1.SelectedPath, not the path shown in the text
            ' box; declining to replace it reopens the folder chooser instead of backing up.
            If File.Exists(System.IO.Path.Combine(FolderBrowserDialog1.SelectedPath, "DBackup.zip")) Then
                If MessageBox.Show(String.Format(rm.GetString("FILE_EXIST"), "DBackup.zip") & Chr(13) & Chr(10) & rm.GetString("Q_REPLACE_FILE"), _
                                   rm.GetString("BACKUP"), _
                                   MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    cmdChooseDestination_Click(sender, e)
                    Exit Sub
                End If
            End If

            PubBackingupDatabase = True
            cmdChooseDestination.Enabled = False
            cmdCreateBackup.Enabled = False

            ' SOutputDlg pumps messages with Application.DoEvents as output arrives, so a close
            ' request can reach the form mid-backup; the flag set above lets FormClosing refuse
            ' it.
            AddHandler PubObjDB.DBFace.ServiceOutput, AddressOf Me.SOutputDlg
            DoBackup(System.IO.Path.Combine(FolderBrowserDialog1.SelectedPath, "DBackup.zip"), Me.ProgressBar, Me.CdZipNET, True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, rm.GetString("BACKUP_FAILED"))
        Finally
            PubBackingupDatabase = False
            cmdChooseDestination.Enabled = True
            cmdCreateBackup.Enabled = True
            RemoveHandler PubObjDB.DBFace.ServiceOutput, AddressOf Me.SOutputDlg
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Public Sub SOutputDlg(ByVal Message As String)
        txtSelectedPath.AppendText(Chr(13) & Chr(10) & Message)
        Application.DoEvents()
    End Sub

    Private Sub frmBackup_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        PubObjFrm.SaveFormPosition(Me)
        PubFrmBackup = Nothing
    End Sub

    ''' <summary>
    ''' Percent is assigned straight to the bar, so it must stay within the bar's Minimum to Maximum
    ''' range.
    ''' </summary>
    Private Sub CdZipNET_ZipMajorStatus(ByVal ItemName As String, ByVal Percent As Integer, ByRef bCancel As Integer) Handles CdZipNET.ZipMajorStatus
        ProgressBar.Value = Percent
    End Sub

    Private Sub frmBackup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If PubBackingupDatabase Then
            Beep()
            e.Cancel = True
        End If
    End Sub

    Private Sub frmBackup_Load(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
        FolderBrowserDialog1.SelectedPath = My.Settings.BackupRestorePath
        Call LoadTXTSelectedPath()
    End Sub

    Private Sub CdZipNET_ZipMessageCallback(ByVal MsgID As CDZipNET.MSGID, ByVal mbType As UInteger, ByVal p1 As Integer, ByVal p2 As Integer, ByRef lpsz1 As String, ByRef lpsz2 As String, ByRef rc As Integer) Handles CdZipNET.ZipMessageCallback
        Try
            ' Answers every message from the zip component with 1.
            rc = 1
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub cmdChooseDestination_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdChooseDestination.Click

        Try
            Dim FBrowse As FolderBrowserDialog = FolderBrowserDialog1

            FBrowse.Description = rm.GetString("BACKUP_CHOOSE_DESTINATION")
            ' The dialog result is ignored: on cancel SelectedPath keeps its previous value, and
            ' that value is saved again.
            FBrowse.ShowDialog()
            My.Settings.BackupRestorePath = FBrowse.SelectedPath
            PubObjFrm.SaveSettings()
            FBrowse = Nothing
            Call LoadTXTSelectedPath()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the full backup file path, dropping one trailing backslash first, so both C:\Bak\ and
    ''' C:\Bak give C:\Bak\DBackup.zip. An empty setting leaves the box empty, which makes the
    ''' create button open the folder chooser.
    ''' </summary>
    Private Sub LoadTXTSelectedPath()
        Select Case My.Settings.BackupRestorePath
            Case ""
                txtSelectedPath.Text = ""
            Case Else
                If My.Settings.BackupRestorePath.EndsWith("\") Then
                    txtSelectedPath.Text = My.Settings.BackupRestorePath.Substring(0, My.Settings.BackupRestorePath.Length - 1) & "\DBackup.zip"
                Else
                    txtSelectedPath.Text = My.Settings.BackupRestorePath & "\DBackup.zip"
                End If
        End Select
    End Sub

End Class
