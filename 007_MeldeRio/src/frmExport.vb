' Runs a background export that backs up data, loads the current user's appointments and hands
' them to a synchronization object, keeping the form responsive while it runs. The button handlers
' start RunAsyncWork, which saves the option controls to the "Settings" config and starts the
' BackgroundWorker. DoWork does the backup and synchronization, ProgressChanged updates the bar,
' and RunWorkerCompleted reports the outcome and restores the UI. The SelectedAsyncWork field is
' shared by these handlers as the busy flag, and both closing paths read it to decide between
' asking to cancel and simply closing. Backups go under a SyncBackup folder in the user's
' application data, which two links can open or delete.
Imports DevExpress.XtraBars
Imports Infragistics.Win.UltraWinGrid
Imports GenLib.modEnums
Imports Nini.Config
Imports Elvovex.Synchronization
Imports MeldeRio.AppointmentCustomEvents
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.IO.Compression
Imports System.Drawing.Imaging

Public Class frmExport
    Enum AsyncWork
        None = 0
        ''' <summary>
        ''' Only this member besides None is used, and only it has a branch in RunAsyncWork and
        ''' DoWork.
        ''' </summary>
        SynchronizeWithOutlook = 3
    End Enum

    ''' <summary>
    ''' Busy flag: set just before RunWorkerAsync and reset to None only in RunWorkerCompleted, so
    ''' FormClosing and btnClose_Click treat any other value as a running job.
    ''' </summary>
    Private SelectedAsyncWork As AsyncWork = AsyncWork.None

    Private Sub frmExport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        PubObjFrm.SaveFormPosition(Me)
        ' Clears the shared reference to this form once it is gone.
        PubFrmExport = Nothing
    End Sub

    Private Sub frmExport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Check if we still have any processes running because we might want to ask the user
        ' if he Is sure he wants To exit
        If (SelectedAsyncWork <> AsyncWork.None) Then
            ' Button2 (No) is the default, so pressing Enter keeps the job running and cancels the
            ' close. Answering Yes only requests cancellation and lets the form close without
            ' waiting for the worker.
            If (MessageBox.Show(rm.GetString("CANCEL_PROCESS"), PubAppName,
                 MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No) Then
                e.Cancel = True
            Else
                BackgroundWorkerExportOutlook.CancelAsync()
            End If
        End If
    End Sub

    Private Sub frmExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub

    ''' <summary>
    ''' The combo must be filled before LoadSettings, because the saved index is checked against the
    ''' item count.
    ''' </summary>
    Public Sub InitControls()
        FillCalendarNamesCombo()
        LoadSettings()
    End Sub

    Private Sub LoadSettings()
        With PubObjNINI.Configs("Settings")
            chDontSyncOlderAptThanXDays.Checked = .GetBoolean(Me.Name & "-chDontSyncOlderAptThanXDays", True)
            chBackupBeforeSync.Checked = .GetBoolean(Me.Name & "-chBackupBeforeSync", True)
            spinAptOlderSyncDays.Value = .GetInt(Me.Name & "-spinAptOlderSyncDays", 10)
            Dim nSelIndex As Integer = .GetInt(Me.Name & "-cbCalendarFolderPaths", 0)
            ' A saved index at or beyond the item count is ignored, so the combo keeps index 0 set
            ' by FillCalendarNamesCombo.
            If nSelIndex < cbCalendarFolderPaths.Properties.Items.Count Then
                cbCalendarFolderPaths.SelectedIndex = nSelIndex
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keys are prefixed with the form's Name, so each form's options stay separate inside the
    ''' shared "Settings" section.
    ''' </summary>
    Private Sub SaveSettings()
        With PubObjNINI.Configs("Settings")
            .Set(Me.Name & "-chDontSyncOlderAptThanXDays", chDontSyncOlderAptThanXDays.Checked)
            .Set(Me.Name & "-spinAptOlderSyncDays", spinAptOlderSyncDays.Value)
            .Set(Me.Name & "-cbCalendarFolderPaths", cbCalendarFolderPaths.SelectedIndex)
            .Set(Me.Name & "-chBackupBeforeSync", chBackupBeforeSync.Checked)
        End With
    End Sub

    Private Sub RunAsyncWork(ByVal asyncWrk As AsyncWork)
        If Validation(asyncWrk) = GenLib.modEnums.Validation.OK Then
            Select Case asyncWrk
                Case AsyncWork.SynchronizeWithOutlook
                    ' Disabling the tabs stops the user changing options that DoWork reads while
                    ' it runs.
                    Me.XtraTabControl1.Enabled = False
                    progressBar1.Position = 0
                    progressBar1.Visible = True
                    MarqueeProgressBarControl1.Visible = True
                    lblProgressCaption.Visible = True
                    ' The flag is set before the worker starts, so a close request arriving at
                    ' once already sees the job as busy.
                    SelectedAsyncWork = asyncWrk
                    btnClose.Text = rm.GetString("CANCEL")
                    BackgroundWorkerExportOutlook.RunWorkerAsync()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Always returns OK; its only effect is saving the current options, so each started run also
    ''' stores the settings.
    ''' </summary>
    Private Function Validation(ByVal asyncWrk As AsyncWork) As GenLib.modEnums.Validation
        SaveSettings()
        Validation = GenLib.modEnums.Validation.OK
    End Function

    Private Sub BackgroundWorkerExportOutlook_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerExportOutlook.DoWork
        Dim strFullPathArchiveName As String
        Dim strFullPath As String
        Select Case SelectedAsyncWork
            Case AsyncWork.SynchronizeWithOutlook
                ' backup for synchronization
                If chBackupBeforeSync.Checked Then
                    ' Builds a per-run folder name by joining date and time parts without padding:
                    ' month 3, day 14, 9:05:07.042 gives the year followed by "314-95742". The
                    ' result is SyncBackup\<stamp>\DBackup.zip under the user's application data.
                    strFullPathArchiveName = System.IO.Path.Combine(String.Concat(Now.Year, Now.Month, Now.Day, "-", Now.Hour, Now.Minute, Now.Second, Now.Millisecond), "DBackup.zip")
                    strFullPathArchiveName = System.IO.Path.Combine("SyncBackup", strFullPathArchiveName)
                    strFullPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, strFullPathArchiveName)
                    ' A new ProgressBar that is never added to the form is passed, so backup
                    ' progress is not displayed.
                    DoBackup(strFullPath, New System.Windows.Forms.ProgressBar, New CDZipNET, False)
                End If

                ' The worker opens its own connection from the main connection string rather than
                ' using PubObjDB's connection on this thread.
                Dim ObjData As New DataWrk.cData() With {.DBFace = New DataFace.Firebird_DBFace}
                ObjData.CreateConnection(PubObjDB.Connection.ConnectionString, False)
                Dim objAsthenwnRandevouCollection As New MainWrk.cAsthenwnRandevouCollection() With {.oDB = ObjData}
                Dim DateFuncs As New GenLib.cDateFuncs()
                ' Create the AppointmentSynchronization object
                Dim m_AppointmentSynchronization As New AppointmentsSynchronization() With {
                    .ObjDB = ObjData,
                    .SelectedCalendarPath = cbCalendarFolderPaths.SelectedItem.ToString()}
                If chDontSyncOlderAptThanXDays.Checked Then
                    ' With the default of 10, SyncFromDate becomes ten days before the current
                    ' time. Unchecked, DateTime.MinValue leaves no earlier limit.
                    m_AppointmentSynchronization.SyncFromDate = Now.AddDays(-1 * CInt(spinAptOlderSyncDays.Value))
                Else
                    m_AppointmentSynchronization.SyncFromDate = DateTime.MinValue
                End If

                ' Loads over the widest possible date range, for the current user and the chosen
                ' calendar path.
                objAsthenwnRandevouCollection.LoadAsthenwnRandevouInCollection(DataWrk.DataFunctions.getMySQLDateAndTime(Date.MinValue),
                                                         DataWrk.DataFunctions.getMySQLDateAndTime(Date.MaxValue),
                                                         -1,
                                                         MainWrk.AppointmentSyncHelper.CurrentUserID,
                                                         m_AppointmentSynchronization.SelectedCalendarPath)
                ' The worker and its DoWorkEventArgs are handed to the sync object. DoWork never
                ' checks CancellationPending itself, so a CancelAsync request only takes effect
                ' through what that object does with them.
                m_AppointmentSynchronization.MySyncWorker = sender
                m_AppointmentSynchronization.MySyncE = e
                ' X. Load the appointments
                m_AppointmentSynchronization.LoadAppointmentInStorage(objAsthenwnRandevouCollection)
                ' X. Synchronize with outlook
                m_AppointmentSynchronization.SynchronizeWithOutlook()
                ' The worker's own connection is closed when the sync is done.
                ObjData.Connection.Close()

        End Select
    End Sub

    Private Sub BackgroundWorkerExportOutlook_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerExportOutlook.ProgressChanged
        Try
            ' The marquee shows until the first progress report, then the percentage bar takes
            ' over.
            If MarqueeProgressBarControl1.Visible Then MarqueeProgressBarControl1.Visible = False
            progressBar1.Position = e.ProgressPercentage
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub BackgroundWorkerExportOutlook_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerExportOutlook.RunWorkerCompleted
        Try
            Me.XtraTabControl1.Enabled = True
            ' The other form's scheduler is reloaded on every outcome, including error and
            ' cancellation, whenever that form is open.
            If (PubFrmAsthenisRandevou IsNot Nothing) Then PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.Appointments, True, False)

            ' An error takes precedence; otherwise the Cancelled flag chooses between the
            ' completed and cancelled messages.
            If Not (e.Error Is Nothing) Then
                ' If there was an error, then notify the user
                PubObjErr.ShowBadError(e.Error, "")
            ElseIf Not (e.Cancelled) Then
                ' Else, everything executed as it should. Just notify the user.
                MessageBox.Show(rm.GetString("PROCESS_COMPLETED"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf e.Cancelled Then
                ' If the task cancelled, then notify user
                MessageBox.Show(rm.GetString("PROCESS_CANCELED"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Revert everything to the way it was before the task
            SelectedAsyncWork = AsyncWork.None
            ' Restoring the Close caption together with resetting the flag returns btnClose_Click
            ' to its close-the-form branch.
            btnClose.Text = rm.GetString("CLOSE")
            progressBar1.Visible = False
            lblProgressCaption.Visible = False
            MarqueeProgressBarControl1.Visible = False
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' If a background thread is running then cancel this thread
            ' If a background thread is not running then close the form
            If (SelectedAsyncWork <> AsyncWork.None) Then
                ' Ask the user if he wants To cancel the process
                Dim strQuest As String
                strQuest = rm.GetString("CANCEL_PROCESS")
                ' Yes only requests cancellation; the form stays open and RunWorkerCompleted
                ' resets the UI when the worker ends.
                If (MessageBox.Show(strQuest, PubAppName,
                     MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes) Then
                    ' Cancel the thread
                    BackgroundWorkerExportOutlook.CancelAsync()
                End If
            Else
                ' No process is running. We can close the form
                Me.Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnSynchronize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSynchronize.Click
        Try
            RunAsyncWork(AsyncWork.SynchronizeWithOutlook)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub FillCalendarNamesCombo()
        With Me.cbCalendarFolderPaths.Properties
            .BeginUpdate()
            .Items.Clear()
            .Items.AddRange(AppointmentsSynchronization.OutlookCalendarPaths)
            .EndUpdate()
        End With
        ' Preselects the first path; LoadSettings may replace this with the saved index.
        cbCalendarFolderPaths.SelectedIndex = 0
    End Sub

    Private Sub HyperLinkDeleteBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HyperLinkDeleteBackup.Click
        Dim strFullPath As String
        Try
            strFullPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "SyncBackup")
            If System.IO.Directory.Exists(strFullPath) Then
                ' Deletes the whole SyncBackup folder, so every timestamped backup goes at once. A
                ' missing folder only beeps.
                My.Computer.FileSystem.DeleteDirectory(strFullPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Else
                Beep()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub HyperLinκShowBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HyperLinκShowBackup.Click
        Dim strFullPath As String
        Try
            strFullPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "SyncBackup")
            If System.IO.Directory.Exists(strFullPath) Then
                ' Starts the folder path itself, quoted, so the shell opens it; a missing folder
                ' only beeps.
                System.Diagnostics.Process.Start("""" & strFullPath & """")
            Else
                Beep()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

End Class
