' Settings form logic: it reads its editors and writes them into the Nini configuration sections
' "Database" and "Settings", then saves the bridge entry being edited, the Google Calendar sync
' values and the invoice settings. SaveSettings is the central path. btnSave_Click calls it, and
' it fans out to DatabaseSettingsChanged, ValidateBridgeData, ValidateGoogleSync and the bridge
' fill helpers. btnSave.Enabled works as the shared "unsaved changes" flag: DataChanged sets it,
' SaveSettings clears it, and FormClosing and the bridge list selection handler read it. The
' bridge list uses an entry with Id "-1" as the placeholder for a new bridge.
Imports System.IO
Imports System.Windows.Forms
Imports Bridges
Imports Elvovex.Synchronization
Imports GenLib
Imports Google.Apis.Calendar.v3.Data
Imports MainWrk
Imports Nini.Config

Partial Public Class frmEpiloges
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Steps run in a fixed order: the database keys, then the general keys, then one Save of the
    ''' config file, then the reconnect, the bridge, Google sync and invoice settings. The reconnect
    ''' comes after Save, so it runs only once the new location, path and host are stored. Every
    ''' exit path, including the early Exit Sub calls, passes through Finally, which turns
    ''' CheckRandevouTimer back on.
    ''' </summary>
    Public Sub SaveSettings()

        Try

            Dim mSaveConnSettings As Boolean = False
            Dim mDatabaseLocation As String

            'Check if the database settings have changed and if they have, save the settings and then build the database connection
            If DatabaseSettingsChanged() Then

                ' When OpenForms(Me) returns True, the method leaves before anything is written,
                ' so none of the settings are saved. Finally still re-enables the timer.
                If Not OpenForms(Me) Then
                    If PubFrmMain IsNot Nothing Then
                        ' The appointment check timer stays off while the connection settings
                        ' change and are rebuilt. The Finally block below turns it on again.
                        PubFrmMain.CheckRandevouTimer.Enabled = False
                    End If
                    If radioLocalDB.Checked Then
                        mDatabaseLocation = "local"
                    Else
                        mDatabaseLocation = "remote"
                    End If
                    PubObjNINI.Configs("Database").Set("DatabaseLocation", mDatabaseLocation)
                    PubObjNINI.Configs("Database").Set("DatabaseRemotePath", txtRemoteDBPath.Text)
                    PubObjNINI.Configs("Database").Set("DatabaseHost", txtHost.Text)
                    ' Remembers that the connection must be rebuilt after the config file has been
                    ' saved further down.
                    mSaveConnSettings = True
                Else
                    Exit Sub
                End If

            End If

            ' These keys are written on every save, whether or not the database settings changed.
            ' The combo box's selected item must be a cGeneralObject, because its Id is stored as
            ' the Locale.
            PubObjNINI.Configs("Database").Set("AutomaticBackup", chAutoBackup.Checked)
            PubObjNINI.Configs("Settings").Set("StoixeiaAstheni", RadioStoixeiaAstheni.SelectedIndex)
            PubObjNINI.Configs("Settings").Set("Locale", CType(cboLanguage.SelectedItem, cGeneralObject).Id)
            PubObjNINI.Configs("Settings").Set("UIStyle", RadioDiepafi.SelectedIndex)
            PubObjNINI.Configs("Settings").Set("LoadAppointmentsOnStartup", chLoadAppointments.Checked)
            PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", chLoadPatients.Checked)
            PubObjNINI.Configs("Settings").Set("LoadInvoiceListOnStartup", chLoadInvoiceList.Checked)
            PubObjNINI.Configs("Settings").Set("PaymentsRecall", chPaymentRecall.Checked)
            PubObjNINI.Configs("Settings").Set("AppointmentsRecall", ChRecall.Checked)
            PubObjNINI.Configs("Settings").Set("PaymentsRecallDays", NumPaymentRecallDays.EditValue)
            PubObjNINI.Configs("Settings").Set("AppointmentsRecallDays", NumRecallDays.EditValue)
            PubObjNINI.Configs("Settings").Set("ShowTreatmentWokrsForNewPatient", chPlanoShowTreatments.Checked)
            PubObjNINI.Configs("Settings").Set("ShowPerioForNewPatient", chPlanoShowPerio.Checked)
            PubObjNINI.Configs("Settings").Set("EpilogiFragmou", (RadioEpilogiFragmou.EditValue).ToString)
            PubObjNINI.Configs("Settings").Set("ScrollbarsPlanoy", (RadioScrollbarsPlanoy.EditValue).ToString)
            PubObjNINI.Configs("Settings").Set("ProvoliOdontiatrikwnPraksewn", (RadioProvoliOdontPraksewn.EditValue).ToString)
            ' Writes both sections to the config file in one step, before any database or Google
            ' work that could fail.
            PubObjNINI.Save()

            'Disable the save and save settings button
            btnSave.Enabled = False

            'Build the connection if the database settings have changed
            If mSaveConnSettings Then
                CreateDBConnection()
            End If

            'Kane validate kai gemise to bridge
            Dim myDialogResult As DialogResult
            ' OK means the bridge fields hold a title and a path. No means validation failed and a
            ' message was shown. Abort means all three text fields are empty. In both of the last
            ' two cases, no bridge is saved.
            myDialogResult = ValidateBridgeData()

            If myDialogResult = Windows.Forms.DialogResult.OK Then
                Dim oBrg As cBridge
                Dim oCGO As cGeneralObject

                oCGO = CType(lstBridges.SelectedItem, cGeneralObject)

                'Neo bridge dld uparxei to id == -1
                If oCGO.Id = "-1" Then
                    oBrg = New cBridge
                    oBrg.objDB = PubObjDB
                    FillBridgeObjectWithFormData(oBrg)
                    ' Insert gives the bridge its ID. A new list item is then built from that ID,
                    ' so the placeholder stays in the list for the next new bridge. With title
                    ' "X-Ray" and application "C:\xr.exe", the item text is "X-Ray (C:\xr.exe)".
                    oBrg.Insert()
                    oCGO = New cGeneralObject(oBrg.ID.ToString(), $"{oBrg.ButtonTitle} ({oBrg.BridgeApplication})")
                    oCGO.Obj = oBrg
                    ' Items.Add returns the index of the added item, so the new bridge becomes the
                    ' selected entry.
                    lstBridges.SelectedIndex = lstBridges.Items.Add(oCGO)

                Else   'Edit
                    oBrg = CType(oCGO.Obj, cBridge)
                    ' Editing changes the same cBridge object the list item holds. The item's
                    ' Description is then rebuilt so the list shows the new title and path.
                    FillBridgeObjectWithFormData(oBrg)
                    oBrg.Update()
                    oCGO.Obj = oBrg
                    oCGO.Description = $"{oBrg.ButtonTitle} ({oBrg.BridgeApplication})"
                    lstBridges.SelectedValue = oCGO
                    lstBridges.Refresh()

                End If

                ' Rebuilds the bridge buttons so an added or edited bridge appears right away.
                LoadBridgeButtons()
            End If

            'OK, tora psakse an exei kanei save ta google sync params
            If LoadDatabaseObjects Then
                If ValidateGoogleSync() = Windows.Forms.DialogResult.OK Then
                    ' The refresh token from the text box is stored in
                    ' PracticeInfo.GooglePassword.
                    PracticeInfo.GooglePassword = txtGoogleRefreshToken.Text

                    PracticeInfo.GoogleCalendarSyncFlag = chSyncGoogleCalendar.Checked
                    PracticeInfo.GoogleCalendarDaysBefore = spinSyncGoogleCalDaysBefore.EditValue
                    PracticeInfo.GoogleCalendarDaysAfter = spinSyncGoogleCalDaysAfter.EditValue

                    If cboGoogleCalendar.EditValue IsNot Nothing Then
                        ' The calendar GUID and name are replaced only when the selected item has
                        ' a non-blank Id. Otherwise the values already stored stay as they are.
                        If CType(cboGoogleCalendar.EditValue, cGeneralObject).Id.Trim <> "" Then
                            PracticeInfo.GoogleCalendarGUID = CType(cboGoogleCalendar.EditValue, cGeneralObject).Id
                            PracticeInfo.GoogleCalendarName = CType(cboGoogleCalendar.EditValue, cGeneralObject).Description
                        End If
                    End If
                Else
                    ' A missing calendar stops the save here, after the config file and bridge are
                    ' already written. Save is enabled again so the user can pick a calendar and
                    ' retry.
                    Me.btnSave.Enabled = True
                    Exit Sub
                End If

                'Do the Dirty Settings Storing
                PracticeInfo.ApothikefsiStoixeiwn()

                ' Reloads the shared PubPracticeInfo from the data just stored.
                PubPracticeInfo.LoadPracticeInfoData()
            End If

            ' The invoice control saves only when it reports unsaved changes of its own.
            If CtlInvoiceSettings1.IsDirty Then
                CtlInvoiceSettings1.SaveSettings(PracticeInfo)
            End If

            If PubPracticeInfo IsNot Nothing Then
                PubPracticeInfo.LoadPracticeInfoData()
            End If

            ' Starts or stops the Google sync workers from the current PracticeInfo values. This
            ' runs even when database objects are not loaded.
            StartOrStopGoogleSyncWorkers(PracticeInfo)

        Catch ex As Exception
            ' Any exception is shown to the user rather than passed on. Settings written before
            ' the failure stay written.
            PubObjErr.ShowBadError(ex, "")

        Finally

            If PubFrmMain IsNot Nothing Then
                PubFrmMain.CheckRandevouTimer.Enabled = True
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Writes only the AutomaticBackup key from the current checkbox state. It does not call
    ''' PubObjNINI.Save itself; in this file, that happens in SaveSettings.
    ''' </summary>
    Private Sub AutoSaveSettingsOnClose()

        PubObjNINI.Configs("Database").Set("AutomaticBackup", chAutoBackup.Checked)

    End Sub

    ''' <summary>
    ''' Shared change handler for almost every editor on the form, including the bridge fields and
    ''' the invoice control. Any edit marks the form as having unsaved changes by enabling Save. The
    ''' remote path, the host and the connection test are enabled only when the local database
    ''' option is not checked.
    ''' </summary>
    Public Sub DataChanged(sender As Object, e As EventArgs) Handles _
        RadioStoixeiaAstheni.SelectedIndexChanged,
        cboLanguage.SelectedIndexChanged,
        RadioScrollbarsPlanoy.SelectedIndexChanged,
        chLoadPatients.CheckedChanged,
        chLoadAppointments.CheckedChanged,
        chPlanoShowPerio.CheckedChanged,
        chPlanoShowTreatments.CheckedChanged,
        RadioEpilogiFragmou.SelectedIndexChanged,
        txtHost.TextChanged,
        RadioDiepafi.SelectedIndexChanged,
        radioLocalDB.CheckedChanged,
        radioRemoteDB.CheckedChanged,
        txtRemoteDBPath.TextChanged,
        txtBridgeButtonTitle.TextChanged,
        txtBridgeApplicationPath.TextChanged,
        txtBridgeParameters.TextChanged,
        txtBridgeProcessName.TextChanged,
        chBridgeHide.CheckedChanged,
        txtBridgeTimeout.TextChanged,
        RadioProvoliOdontPraksewn.SelectedIndexChanged,
        chPaymentRecall.CheckedChanged,
        NumPaymentRecallDays.EditValueChanged,
        NumRecallDays.EditValueChanged,
        ChRecall.CheckedChanged,
        spinSyncGoogleCalDaysBefore.EditValueChanged,
        cboGoogleCalendar.EditValueChanged,
        spinSyncGoogleCalDaysAfter.EditValueChanged,
        txtGoogleRefreshToken.EditValueChanged,
        chSyncGoogleCalendar.EditValueChanged,
        CtlInvoiceSettings1.DataChanged,
        chLoadInvoiceList.CheckedChanged

        btnSave.Enabled = True
        txtRemoteDBPath.Enabled = Not radioLocalDB.Checked
        btnCheckDBConnection.Enabled = Not radioLocalDB.Checked
        txtHost.Enabled = Not radioLocalDB.Checked

    End Sub

    ''' <summary>
    ''' Copies the bridge editors into the given cBridge. The application path is trimmed, but the
    ''' title, parameters and process name are stored as typed.
    ''' </summary>
    Private Sub FillBridgeObjectWithFormData(oBrg As cBridge)

        With oBrg
            .ButtonTitle = txtBridgeButtonTitle.Text
            .BridgeApplication = txtBridgeApplicationPath.Text.Trim
            .BridgeParameters = txtBridgeParameters.Text
            .BridgeHide = chBridgeHide.Checked
            .ProcessName = txtBridgeProcessName.Text
            ' A timeout that is not numeric is stored as "0". For example, "15" stays "15", while
            ' "abc" or an empty box becomes "0".
            .Timeout = IIf(IsNumeric(txtBridgeTimeout.Text), txtBridgeTimeout.Text, "0")

        End With

    End Sub

    ''' <summary>
    ''' The reverse of FillBridgeObjectWithFormData. Setting these editors raises DataChanged, which
    ''' is why lstBridges_SelectedIndexChanged restores btnSave.Enabled afterwards.
    ''' </summary>
    Private Sub FillFormWithBridgeObject(oBrg As cBridge)

        With oBrg
            txtBridgeButtonTitle.Text = .ButtonTitle
            txtBridgeApplicationPath.Text = .BridgeApplication
            txtBridgeParameters.Text = .BridgeParameters
            chBridgeHide.Checked = .BridgeHide
            txtBridgeProcessName.Text = .ProcessName
            txtBridgeTimeout.Text = .Timeout

        End With

    End Sub

    ''' <summary>
    ''' The outer test compares the untrimmed text. A field holding only spaces therefore counts as
    ''' filled there, and the trimmed checks inside then reject it. For example, title "  " with
    ''' empty path and parameters shows the title message and returns No.
    ''' </summary>
    Private Function ValidateBridgeData() As DialogResult

        If txtBridgeApplicationPath.Text <> vbNullString Or txtBridgeButtonTitle.Text <> vbNullString Or txtBridgeParameters.Text <> vbNullString Then

            If txtBridgeButtonTitle.Text.Trim = vbNullString Then

                ' Brings the bridge tab forward so the missing field is visible behind the
                ' message.
                TabGefyrwsi.Show()
                MessageBox.Show(String.Format(rm.GetString("PLEASE_FILL_IN_FIELD"), lblBridgeButtonTitle.Text), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return DialogResult.No

            ElseIf txtBridgeApplicationPath.Text.Trim = vbNullString Then

                TabGefyrwsi.Show()
                MessageBox.Show(String.Format(rm.GetString("PLEASE_FILL_IN_FIELD"), lblBridgeApplicationPath.Text), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return DialogResult.No

            End If

            Return DialogResult.OK

        End If

        ' Abort tells SaveSettings that there is no bridge to save, without showing a message.
        Return DialogResult.Abort

    End Function

    ''' <summary>
    ''' The check applies only when a refresh token is present and sync is turned on. Otherwise the
    ''' result is OK, even with no calendar selected.
    ''' </summary>
    Private Function ValidateGoogleSync() As DialogResult

        If txtGoogleRefreshToken.Text <> "" And chSyncGoogleCalendar.Checked = True Then

            If cboGoogleCalendar.EditValue Is Nothing Then

                'Kane cancel to save an den exei kanei select to calendar gia sync
                Windows.Forms.MessageBox.Show(rm.GetString("PLEASE_SELECT_SYNC_CALENDAR"), "Google", MessageBoxButtons.OK)
                ' Opens the calendar list so the user can pick a calendar straight away.
                cboGoogleCalendar.ShowPopup()
                Return Windows.Forms.DialogResult.No

            End If

        End If

        Return Windows.Forms.DialogResult.OK

    End Function

    ''' <summary>
    ''' Compares the form's location, remote path and host with the stored keys. Missing keys count
    ''' as "local", "" and "". With a fresh config, the local option checked and empty path and
    ''' host, the result is False and no reconnect happens.
    ''' </summary>
    Private Function DatabaseSettingsChanged() As Boolean

        Dim mDatabaseLocation As String

        If radioLocalDB.Checked Then
            mDatabaseLocation = "local"
        Else
            mDatabaseLocation = "remote"
        End If

        If mDatabaseLocation <> PubObjNINI.Configs("Database").GetString("DatabaseLocation", "local") _
        Or txtRemoteDBPath.Text <> PubObjNINI.Configs("Database").GetString("DatabaseRemotePath", "") Or txtHost.Text <> PubObjNINI.Configs("Database").GetString("DatabaseHost", "") Then

            Return True

        End If

        Return False

    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Try

            ' This comparison must run before SaveSettings, because SaveSettings overwrites Locale
            ' and UIStyle with the new values. The restart notice appears only when the language
            ' or UI style actually differs from what is stored.
            If CType(cboLanguage.SelectedItem, cGeneralObject).Id <> PubObjNINI.Configs("Settings").GetString("Locale", "") Or RadioDiepafi.SelectedIndex <> PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) Then
                MessageBox.Show(rm.GetString("ALLAGES_META_EPANEKINISI"), PubAppName, MessageBoxButtons.OK)
            End If

            SaveSettings()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")

        End Try

    End Sub

    Private Sub frmEpiloges_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        AutoSaveSettingsOnClose()

    End Sub

    Private Sub frmEpiloges_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' DefaultButton2 makes No the default answer. Pressing Enter therefore keeps the window
        ' open.
        Dim msgboxStyle As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2

        ' An enabled Save button means there are unsaved edits. Without them, the form closes with
        ' no prompt.
        If btnSave.Enabled Then

            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), msgboxStyle, PubAppName)

                Case MsgBoxResult.Yes
                    e.Cancel = False 'Sulose to window xwris na kanei etsi kai alliws ta gemise yparxei periptwsh na teli3ei to Form sth mesh
                    Exit Sub

                Case MsgBoxResult.No
                    ' Cancelling the close keeps the form open so the user can still press Save.
                    e.Cancel = True
                    Exit Sub

            End Select

        End If

    End Sub

    Private Sub frmEpiloges_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        ' Each character typed while the form has focus is appended to PubUpdateBETA. The variable
        ' is reset when the form loads.
        PubUpdateBETA &= e.KeyChar

    End Sub

    Private Sub frmEpiloges_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        PubUpdateBETA = "" 'Arxikopoihse to metavlhto thn proth fora

        PubObjFrm.LoadFormPosition(Me)

        ' The sync and invoice tabs show only when database objects are loaded and the active
        ' user's role allows each tab.
        TabSync.PageVisible = LoadDatabaseObjects AndAlso PubActiveUserRole.DisplayGoogleCalendarSyncSettings
        TabInvoices.PageVisible = LoadDatabaseObjects AndAlso PubActiveUserRole.DisplayInvoiceSettings

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnSettingsPath_Click(sender As Object, e As EventArgs) Handles btnSettingsPath.Click

        Try
            ' Finds the per-user roaming-and-local .NET configuration file. Its folder is then
            ' opened with the shell.
            Dim toConfig As System.Configuration.Configuration = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal)
            Dim tiPath = New FileInfo(toConfig.FilePath)

            ' The folder path is wrapped in quotes so that paths with spaces open as one argument.
            System.Diagnostics.Process.Start("""" & tiPath.Directory.ToString & """")
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")

        End Try

    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click

        Try
            If MessageBox.Show(rm.GetString("SURE_RESET_PROEPILOGES"), PubAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Restores the My.Settings defaults, then calls PubObjFrm.SaveSettings.
                My.Settings.Reset()
                PubObjFrm.SaveSettings()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub txtRemoteDBPath_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtRemoteDBPath.ButtonClick

        Try
            'mEditButtonPosition == 0 , against 0.. , an thelw na pernw to remote db path
            If e.Button.Index = 0 Then
                Dim ofileDialog As New OpenFileDialog
                ofileDialog.Title = rm.GetString("SELECT_DATABASE")

                ofileDialog.Filter = rm.GetString("DB_FILE_TYPE")

                ' When the dialog is cancelled, FileName stays empty, so the path box keeps its
                ' current value.
                ofileDialog.ShowDialog()

                Dim mStr As String
                mStr = ofileDialog.FileName
                If mStr <> vbNullString Then
                    txtRemoteDBPath.Text = mStr
                End If
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try


    End Sub

    Private Sub btnCheckDBConnection_Click(sender As Object, e As EventArgs) Handles btnCheckDBConnection.Click

        Try
            Cursor.Current = Cursors.WaitCursor
            btnCheckDBConnection.Enabled = False
            ' Lets the disabled button and the wait cursor repaint before the connection check
            ' blocks the UI thread.
            Application.DoEvents()

            ' Tests the values currently typed into the form, not the stored ones. The success
            ' message is reached only if this call does not throw.
            CheckDatabaseConnection(txtHost.Text, txtRemoteDBPath.Text, radioLocalDB.Checked)

            MessageBox.Show(rm.GetString("DATABASE_CONNECTION_SUCCEEDED"), rm.GetString("DATABASE"), MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, rm.GetString("DATABASE_CONNECTION_FAILED"))

        Finally
            ' The button comes back on after both success and failure.
            btnCheckDBConnection.Enabled = True
            Cursor.Current = Cursors.Default

        End Try



    End Sub

    Private Sub btnTerminate_Click(sender As Object, e As EventArgs) Handles btnTerminate.Click

        ' Cleanup runs first, because End stops the process at once without raising the form's
        ' closing events.
        Cleanup()

        End

    End Sub

    Private Sub txtBridgeApplicationPath_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtBridgeApplicationPath.ButtonClick

        Try
            'mEditButtonPosition == 0 , against 0.. , an thelw na pernw to path gia to diko mou application
            If e.Button.Index = 0 Then
                Dim ofileDialog As New OpenFileDialog

                ofileDialog.Filter = rm.GetString("ALL_FILE_TYPES")

                ' As with the database path, a cancelled dialog leaves the application path
                ' unchanged.
                ofileDialog.ShowDialog()

                Dim mStr As String
                mStr = ofileDialog.FileName
                If mStr <> vbNullString Then
                    txtBridgeApplicationPath.Text = mStr
                End If
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub lstBridges_KeyPress(sender As Object, e As KeyPressEventArgs) Handles lstBridges.KeyPress



    End Sub

    Private Sub lstBridges_KeyUp(sender As Object, e As KeyEventArgs) Handles lstBridges.KeyUp

        'Se periptwsh pou kataferei na diagrapsei kati..
        If e.KeyCode = Keys.Delete Then

            Dim oCGO As cGeneralObject
            Dim oBrg As cBridge

            ' Reads the selection through SelectedValue and expects a cGeneralObject there.
            oCGO = CType(lstBridges.SelectedValue, cGeneralObject)

            'An einai neo bridge den ginetai tpt
            If oCGO.Id <> "-1" _
            AndAlso MessageBox.Show(rm.GetString("Q_DELETE"), rm.GetString("DELETE"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then

                oBrg = CType(oCGO.Obj, cBridge)
                ' Gives the bridge the shared database object before Delete. The list item and the
                ' bridge buttons are then updated to match.
                oBrg.objDB = PubObjDB
                oBrg.Delete()
                Me.lstBridges.Items.RemoveAt(lstBridges.SelectedIndex)
                LoadBridgeButtons()

            End If

        End If

    End Sub

    Private Sub lstBridges_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstBridges.SelectedIndexChanged

        ' Nothing is loaded when the selection is cleared.
        If lstBridges.SelectedItem Is Nothing Then
            Exit Sub
        End If

        'Krathse to btnSave.Enabled
        Dim lSaveEnabled As Boolean

        ' Filling the editors below raises DataChanged, which enables Save. The earlier state is
        ' put back at the end, so just browsing bridges does not count as an unsaved change.
        lSaveEnabled = btnSave.Enabled

        Dim oCGO As cGeneralObject

        oCGO = CType(lstBridges.SelectedItem, cGeneralObject)

        'Neo bridge dld uparxei to id == -1
        If oCGO.Id = "-1" Then
            ' Picking the placeholder clears the editors for a new bridge. The timeout is set to
            ' "0", the same value FillBridgeObjectWithFormData uses for a non-numeric entry.
            txtBridgeButtonTitle.Text = ""
            txtBridgeParameters.Text = ""
            txtBridgeApplicationPath.Text = ""
            chBridgeHide.Checked = False
            txtBridgeProcessName.Text = ""
            txtBridgeTimeout.Text = "0"

        Else
            Dim mBridge As New cBridge
            mBridge = DirectCast(oCGO.Obj, cBridge)
            FillFormWithBridgeObject(mBridge)

        End If

        btnSave.Enabled = lSaveEnabled

    End Sub

    Private Sub btnRestoreDatabase_Click(sender As Object, e As EventArgs) Handles btnRestoreDatabase.Click

        Try

            Cursor.Current = Cursors.WaitCursor

            ' Only one restore form is created, held in PubFrmRestore. If one already exists, it
            ' is activated instead of opened again.
            If PubFrmRestore Is Nothing Then
                PubFrmRestore = New frmRestore
                PubFrmRestore.StartPosition = FormStartPosition.CenterScreen
                PubFrmRestore.ShowDialog()
            Else
                PubFrmRestore.Activate()
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")

        Finally
            Cursor.Current = Cursors.Default

        End Try

    End Sub

    Private Sub btnBackupDatabase_Click(sender As Object, e As EventArgs) Handles btnBackupDatabase.Click

        Try

            Cursor.Current = Cursors.WaitCursor

            ' Same single-instance rule as the restore button, using PubFrmBackup.
            If PubFrmBackup Is Nothing Then
                PubFrmBackup = New frmBackup
                PubFrmBackup.StartPosition = FormStartPosition.CenterScreen
                PubFrmBackup.ShowDialog()
            Else
                PubFrmBackup.Activate()
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")

        Finally
            Cursor.Current = Cursors.Default

        End Try

    End Sub

    Private Sub chAutoBackup_CheckedChanged(sender As Object, e As EventArgs) Handles chAutoBackup.CheckedChanged

        'Save The Settings to the Config file
        Call AutoSaveSettingsOnClose()

    End Sub

    ''' <summary>
    ''' This runs before the value changes, so Checked still holds the old state. True means the
    ''' user is turning backup off and is asked to confirm. Otherwise the backup worker is added.
    ''' </summary>
    Private Sub chAutoBackup_EditValueChanging(sender As Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles chAutoBackup.EditValueChanging

        ' Changes made while the settings are first loaded neither prompt nor add or remove the
        ' worker.
        If LoadingSettingsForFirstTime Then
            Exit Sub

        ElseIf chAutoBackup.Checked Then
            If MessageBox.Show(rm.GetString("AUTOMATIC_BACKUP_DEACTIVATION_WARNING"), rm.GetString("AUTOMATIC_BACKUP"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                RemoveBackupWorker()
            Else
                ' Answering No cancels the change, so the checkbox stays on and the worker keeps
                ' running.
                e.Cancel = True
            End If

        Else
            AddBackupWorker()

        End If

    End Sub

    Private Sub cboGoogleCalendar_QueryPopUp(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cboGoogleCalendar.QueryPopUp

        Try
            Cursor.Current = Cursors.WaitCursor

            ' The calendar list is rebuilt each time the popup is about to open, so it always
            ' reflects the token in the text box.
            Me.cboGoogleCalendar.Properties.Items.Clear()

            Dim oMeldeRioSync As New MeldeRioGoogleCalendarSynchronizer

            With oMeldeRioSync
                .SetSyncronizationSettings()
                ' Authenticates with the token currently typed, which may not be saved yet.
                .RefreshToken = txtGoogleRefreshToken.Text
                .Authenticate()

                For Each ojEntry As CalendarListEntry In .GetCalendarList()

                    ' Calendars where the account's access role is "reader" are left out of the
                    ' list.
                    If ojEntry.AccessRole <> "reader" Then

                        cboGoogleCalendar.Properties.Items.Add(New cGeneralObject(ojEntry.Id, ojEntry.Summary))

                    End If

                Next
            End With

        Catch ex As Exception
            ' Google errors go to the shared sync exception handler with True as its second
            ' argument. The cursor is reset in Finally either way.
            HangleGoogleCalendarSyncExceptions(ex, True)

        Finally
            Cursor.Current = Cursors.Default

        End Try

    End Sub

    Public Sub chSyncGoogleCalendar_CheckedChanged(sender As Object, e As EventArgs) Handles chSyncGoogleCalendar.CheckedChanged

        ' Updates the sync controls each time the sync checkbox is ticked or cleared.
        SetGoogleCalendarSyncUI()

    End Sub

End Class
