' Boots a Windows Forms desktop application and keeps it running until the message loop ends. Main
' runs a fixed chain of startup steps: paths, configuration, command-line arguments, UI language,
' single-instance and update checks, splash, database connection, license check, user role, main
' window, startup forms and background workers. Module-level shared values such as pubAppPath,
' pubObjNINI, pubObjDB, rm and argInsertData are filled by earlier steps and read by later ones,
' so the order of calls in Main has to be kept. Unhandled exceptions from UI and non-UI threads go
' to dialogs and the event log, and background worker events are marshalled onto the UI thread
' through the main form. The license check can end the process before the main window appears.
Imports DataWrk
Imports DataFace

Module modMain

    ''' <summary>
    ''' Same signature as ExitFlagChanger. The registration form in ProgressA is handed its own
    ''' delegate type that points at that method.
    ''' </summary>
    Public Delegate Sub ExitFlagDelegate(ByVal value As Boolean)
    ''' <summary>
    ''' Written only through ExitFlagChanger, which the registration form calls. ProgressA reads it
    ''' after that form closes and terminates the process when it is True.
    ''' </summary>
    Private ExitFlag As Boolean
    ''' <summary>
    ''' Named mutex created when the module initialises, not owned at first. A second process that
    ''' uses the same name gets the same mutex, so CheckPrevInstance can detect an earlier instance.
    ''' Being a module field, it lives for the whole process.
    ''' </summary>
    Private prevInstanceMutex As New Threading.Mutex(False, "MeldeRio")

    Public Sub Main()

        Try
            Cursor.Current = Cursors.WaitCursor

            rm = Localization.Language.GetResources()

            Threading.Thread.CurrentThread.Name = "UI Thread"

            ' The AppDomain handler receives exceptions no thread caught. ThreadException receives
            ' exceptions raised inside the Windows Forms message loop. Exceptions thrown directly
            ' by the startup steps, before Application.Run, land in Main's own Catch instead.
            AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf Handle_CurrentDomain_UnhandledException
            AddHandler System.Windows.Forms.Application.ThreadException, AddressOf Handle_Application_UI_UnhandledException
            AddHandler Microsoft.Win32.SystemEvents.TimeChanged, AddressOf Handle_SystemEvents_TimeChanged

            pubAppName = "MeldeRio"
            PubCompanyName = "Example Software House"
            ' Must run before SetRelativePaths and the configuration load, because both build
            ' their paths from pubAppPath.
            GetApplicationPath()

            ' Also sets pubRootDirectory, which CheckUpdate reads.
            SetRelativePaths()
            ' Created before the configuration load, because CreatePublicObjXML_ObjFrm reports its
            ' failures through pubObjErr.
            CreateObjErr()
            CreatePublicObjXML_ObjFrm()
            ' Runs after pubObjNINI exists, because -setlang writes Locale into it and saves it.
            ' Runs before SetUILanguage, which reads that Locale and also uses argInsertData set
            ' by -updatedata.
            AcceptCommandLineParams()
            SetUILanguage()
            ' Needs rm for the warning text and pubObjNINI for the multiple-instance setting, so
            ' it cannot move above those steps.
            CheckPrevInstance()
            CheckUpdate()
            ShowSplashForm()
            DevExpress.UserSkins.OfficeSkins.Register()
            LoadEortologio()
            ' The connection must exist before LoadGlobalPracticeInfo, CreateUserRole and
            ' ProgressA, whose trial branch queries patients through pubObjDB.
            CreateDBObject()
            LoadGlobalPracticeInfo()

            CreateUserRole()
            CheckRemainingParams()

            ' License check while the splash is visible. It may close and reopen the splash, or
            ' end the process.
            ProgressA()
            CreatePubCollectionOfAsthenisObject()
            ' Creates PubFrmMain, which LoadStartupForms and the async event handlers both depend
            ' on.
            ShowMDI()

            ' Replaces the built-in DevExpress grid, scheduler and print-preview strings with the
            ' application's localizers before the startup forms are built.
            DevExpress.XtraGrid.Localization.GridLocalizer.Active = New MeldeRio.cGridLocalizer
            DevExpress.Utils.Localization.XtraLocalizer(Of DevExpress.XtraScheduler.Localization.SchedulerStringId).Active = New cSchedulerLocalizer()
            DevExpress.XtraPrinting.Localization.PreviewLocalizer.Active = New cPrintPreviewLocalizer()


            LoadStartupForms()
            LoadPublicCollections()

            ' Started last, because the worker event handlers marshal through PubFrmMain, which
            ' must already exist with a window handle.
            StartAsyncServices()

            Cursor.Current = Cursors.Default
            ' Run without a form: the loop does not end when the main form closes. It returns only
            ' after something calls Application.Exit or ExitThread, and only then does Cleanup
            ' run.
            Application.Run()
            Cleanup()
            Application.Exit()

        Catch ex As Exception
            ' Any exception escaping a startup step is shown with its full text, and Main then
            ' returns.
            MessageBox.Show(ex.ToString, "MeldeRio Main")
        End Try

    End Sub

    ''' <summary>
    ''' Last-chance handler for exceptions on any thread. It logs the message and stack trace to the
    ''' Application event log under the source "ThreadException", creating that source if needed,
    ''' and then shows them. If any of this fails, a shorter box is shown and Application.Exit is
    ''' called.
    ''' </summary>
    Private Sub Handle_CurrentDomain_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Try
            ' ExceptionObject is typed Object. A thrown object that is not an Exception makes this
            ' cast fail, which lands in the fallback Catch.
            Dim exc As Exception = CType(e.ExceptionObject, Exception)
            Dim errorMsg As String = "An application error occurred. Please contact the adminstrator " & _
            "with the following information:" & ControlChars.Lf & ControlChars.Lf

            ' Since we can't prevent the app from terminating, log this error to the event log. 
            If (Not EventLog.SourceExists("ThreadException")) Then
                ' Creating an event source normally needs administrative rights. If it throws
                ' here, the Catch shows the "could not write" message and exits.
                EventLog.CreateEventSource("ThreadException", "Application")
            End If

            ' Create an EventLog instance and assign its source.
            Dim myLog As New EventLog()
            myLog.Source = "ThreadException"
            myLog.WriteEntry(errorMsg & exc.Message & ControlChars.Lf & ControlChars.Lf & _
         "Stack Trace:" & ControlChars.Lf & exc.StackTrace)

            MessageBox.Show("Fatal Non-UI Error. Error writen to the event log (ThreadException). Reason: " & exc.Message & ControlChars.Lf & ControlChars.Lf & "Stack Trace:" & ControlChars.Lf & exc.StackTrace, "Fatal Non-UI Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)

        Catch exc As Exception
            Try
                MessageBox.Show("Fatal Non-UI Error. " & "Could not write the error to the event log. Reason: " & exc.Message, "Fatal Non-UI Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                ' In Finally, so the exit happens even when showing the fallback box itself
                ' throws.
                Application.Exit()
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' UI-thread exception handler. Only Abort exits; Retry and Ignore both just return and leave
    ''' the message loop running. result starts as Cancel, so if the dialog fails the Abort test
    ''' stays false; the fallback path already calls Exit.
    ''' </summary>
    Private Sub Handle_Application_UI_UnhandledException(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Dim result As DialogResult = DialogResult.Cancel
        Try
            result = ShowThreadExceptionDialog("Windows Forms Error", e.Exception)
        Catch
            Try
                ' This fallback box offers Abort/Retry/Ignore, but its result is discarded and the
                ' Finally exits regardless.
                MessageBox.Show("Fatal Windows Forms Error", "Fatal Windows Forms Error", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Stop)
            Finally
                Application.Exit()
            End Try
        End Try

        ' Exits the program when the user clicks Abort. 
        If (result = DialogResult.Abort) Then
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Combines the exception message and stack trace into one text and returns the button the user
    ''' pressed, so the caller decides whether to exit.
    ''' </summary>
    Private Function ShowThreadExceptionDialog(ByVal title As String, ByVal e As Exception) As DialogResult
        Dim errorMsg As String = "An application error occurred with the following information:" & ControlChars.Lf & ControlChars.Lf
        errorMsg = errorMsg & e.Message & ControlChars.Lf & ControlChars.Lf & "Stack Trace:" & ControlChars.Lf & e.StackTrace
        Return MessageBox.Show(errorMsg, title, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Stop)
    End Function

    ''' <summary>
    ''' Builds the background worker host. Handlers are attached before any worker is added or the
    ''' provider starts, so no event is missed. An optional backup worker and a Google calendar
    ''' worker are registered, timing is set, and then the provider starts.
    ''' </summary>
    Private Sub StartAsyncServices()

        ' Stored in the module-level AsyncServiceProvider, which UIThread_AsyncWorkError also
        ' stops and restarts.
        AsyncServiceProvider = New Elvovex.Async.AsyncServiceProvider()
        AddHandler AsyncServiceProvider.AsyncWorkError, AddressOf Handle_AsyncWorkError
        AddHandler AsyncServiceProvider.AsyncWorkDone, AddressOf Handle_AsyncWorkDone

        ' Automatic backup is on unless the Database section sets AutomaticBackup to false.
        If pubObjNINI.Configs("Database").GetBoolean("AutomaticBackup", True) = True Then
            AddBackupWorker()
        End If

        ' A separate instance from pubPracticeInfo, loaded again from PubObjDB and handed only to
        ' StartOrStopGoogleSyncWorkers.
        Dim objPracticeInfo As New MainWrk.cPracticeInfo(PubObjDB)
        objPracticeInfo.LoadPracticeInfoData()

        Dim googleWorker As New GoogleCalendarSyncWorker()
        ' Registered in the disabled state. Whether it runs is left to
        ' StartOrStopGoogleSyncWorkers, which receives the loaded practice info.
        googleWorker.Disable()
        AsyncServiceProvider.Workers.Add(googleWorker)
        StartOrStopGoogleSyncWorkers(objPracticeInfo)

        AsyncServiceProvider.Interval = 100
        AsyncServiceProvider.InitialDelay = 0

        ' Called only after Interval and InitialDelay are set, so the first cycle uses these
        ' values.
        AsyncServiceProvider.Start()

    End Sub

    ''' <summary>
    ''' Matches the worker event signature, so Control.Invoke can call the UIThread_ methods with an
    ''' argument array.
    ''' </summary>
    Private Delegate Sub dlgAsyncEvent(ByVal sender As Object, ByVal e As Elvovex.Async.WorkerEventArgs)

    ''' <summary>
    ''' Worker events can be raised on a background thread. When InvokeRequired is true, Invoke runs
    ''' the UI method on PubFrmMain's thread and blocks the worker until it returns. Otherwise the
    ''' method is called directly.
    ''' </summary>
    Private Sub Handle_AsyncWorkError(ByVal sender As Object, ByVal e As Elvovex.Async.WorkerEventArgs)

        If PubFrmMain.InvokeRequired Then
            Dim args As Object() = {sender, e}
            PubFrmMain.Invoke(New dlgAsyncEvent(AddressOf UIThread_AsyncWorkError), args)
        Else
            UIThread_AsyncWorkError(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Google sync errors go to their own handler. For any other worker, the provider stays stopped
    ''' for as long as the modal error dialog is open and is started again after it closes.
    ''' </summary>
    Private Sub UIThread_AsyncWorkError(ByVal sender As Object, ByVal e As Elvovex.Async.WorkerEventArgs)

        If TypeOf sender Is GoogleCalendarSyncWorker Then
            HangleGoogleCalendarSyncExceptions(e.Exception, False)
        Else
            AsyncServiceProvider.Stop()
            pubObjErr.ShowBadError(e.Exception, "")
            AsyncServiceProvider.Start()
        End If

    End Sub

    ''' <summary>
    ''' Same marshalling pattern as Handle_AsyncWorkError, applied to completed work.
    ''' </summary>
    Private Sub Handle_AsyncWorkDone(ByVal sender As Object, ByVal e As Elvovex.Async.WorkerEventArgs)

        If PubFrmMain.InvokeRequired Then
            Dim args As Object() = {sender, e}
            PubFrmMain.Invoke(New dlgAsyncEvent(AddressOf UIThread_AsyncWorkDone), args)
        Else
            UIThread_AsyncWorkDone(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Only Google sync completions update the UI, and only while the appointments form exists. The
    ''' scheduler data is reloaded only when the sync reports local changes. The sync button then
    ''' shows the synchronised caption in green.
    ''' </summary>
    Private Sub UIThread_AsyncWorkDone(ByVal sender As Object, ByVal e As Elvovex.Async.WorkerEventArgs)

        If TypeOf sender Is GoogleCalendarSyncWorker Then

            ' Parsed as (x Is Nothing) = False, so the block runs only when the form exists.
            If pubFrmAsthenisRandevou Is Nothing = False Then
                pubFrmAsthenisRandevou.CtlAppointments1.BarButtonCalendarSync.Hint = ""
                ' For this worker, Tag is expected to carry the SyncResults of the finished run.
                Dim syncResults As Elvovex.Synchronization.SyncResults = CType(e.Tag, Elvovex.Synchronization.SyncResults)

                If syncResults.LocalChangesOccured = True Then
                    pubFrmAsthenisRandevou.CtlAppointments1.ReloadShedulerData(False)
                End If

                pubFrmAsthenisRandevou.CtlAppointments1.BarButtonCalendarSync.Caption = rm.GetString("CALENDAR_IS_SYNCHRONIZED")
                pubFrmAsthenisRandevou.CtlAppointments1.BarButtonCalendarSync.Appearance.ForeColor = Color.Green
            End If

        End If

    End Sub

    Private Sub Handle_SystemEvents_TimeChanged(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Uses the Firebird data interface and repeats until CreateDBConnection returns True. Each
    ''' failed attempt opens the settings form on its database tab, with the terminate button
    ''' visible, so the connection settings can be changed. Exceptions from that form are shown, and
    ''' the loop tries again.
    ''' </summary>
    Private Sub CreateDBObject()
        Try

            pubObjDB = New cData()

            pubObjDB.DBFace = New Firebird_DBFace

            Do While CreateDBConnection() <> True
                Try
                    PubFrmEpiloges = New frmEpiloges
                    ' Set before LoadSettings; at this point no working database connection
                    ' exists.
                    PubFrmEpiloges.LoadDatabaseObjects = False
                    PubFrmEpiloges.LoadSettings()
                    PubFrmEpiloges.StartPosition = FormStartPosition.CenterScreen

                    PubFrmEpiloges.XtraTabControl1.SelectedTabPage = PubFrmEpiloges.TabDatabase
                    PubFrmEpiloges.btnTerminate.Visible = True
                    ' The splash is already on screen from ShowSplashForm; TopMost keeps this
                    ' dialog in front of it.
                    PubFrmEpiloges.TopMost = True
                    PubFrmEpiloges.ShowDialog()

                Catch ex As Exception
                    pubObjErr.ShowBadError(ex, "")
                End Try
            Loop
        Catch ex As Exception
            ' Drops the splash out of the top-most layer so the error dialog is not hidden behind
            ' it.
            PubFrmSplash.TopMost = False
            pubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Takes the executing assembly's full file path and cuts it at the last directory separator.
    ''' For example, C:\Apps\Bin\MeldeRio.exe gives C:\Apps\Bin, with no trailing separator, which
    ''' is why later paths add "\" themselves.
    ''' </summary>
    Private Sub GetApplicationPath()

        Dim sPath As String
        Dim lPos As Integer

        sPath = Reflection.Assembly.GetExecutingAssembly().Location

        lPos = sPath.LastIndexOf(IO.Path.DirectorySeparatorChar)

        pubAppPath = sPath.Substring(0, lPos)

    End Sub

    Private Sub ShowMDI()

        PubFrmMain = New frmMain
        PubFrmMain.Show()
        ' Lets the main form paint before the bridge buttons load and the splash closes.
        Application.DoEvents()
        LoadBridgeButtons()
        PubFrmSplash.Close()

        ' The chat thread starts unless the Chat section sets SyzitiseisSyndesiAtStartup to false.
        If pubObjNINI.Configs("Chat").GetBoolean("SyzitiseisSyndesiAtStartup", True) Then
            PubFrmMain.StartThreadSyzitiseis()
        End If

    End Sub

    Private Sub CreateObjErr()

        pubObjErr = New GenLib.cErrorHandling

    End Sub

    ''' <summary>
    ''' Loads AppConfig.nini.xml from the application directory into pubObjNINI and prepares
    ''' pubObjFrm with the application settings. An XmlException means the file did not parse:
    ''' cFixXMLFile rewrites it and the method calls itself to load again.
    ''' </summary>
    Private Sub CreatePublicObjXML_ObjFrm()

        Dim sAppConfigFilePath As String = pubAppPath & "\" & "AppConfig.nini.xml"

        Try
            pubObjNINI = New Nini.Config.XmlConfigSource(sAppConfigFilePath)
            pubObjFrm = New GenLib.cWinForms
            pubObjFrm.Settings = My.Settings
        Catch ex As Xml.XmlException
            Try
                Dim xmlFixer As New GenLib.cFixXMLFile
                Dim xmlFI As IO.FileInfo

                xmlFI = New IO.FileInfo(sAppConfigFilePath)
                xmlFixer.FixXMLFile(xmlFI)
                CreatePublicObjXML_ObjFrm()
            Catch auxEx As Exception
                pubObjErr.ShowBadError(auxEx, "")
            End Try
        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Uses Start.xms in the root directory when present, otherwise Start.xml. When its
    ''' Update/NewVersion flag is set, it runs the Firebird updater alongside a separate progress
    ''' window. A successful update shows a message; any other result ends the application at once
    ''' with End.
    ''' </summary>
    Private Sub CheckUpdate()

        Dim configFilePath As String
        If My.Computer.FileSystem.FileExists(pubRootDirectory.FullName & "\" & "Start.xms") = True Then
            configFilePath = pubRootDirectory.FullName & "\" & "Start.xms"
        Else
            configFilePath = pubRootDirectory.FullName & "\" & "Start.xml"
        End If

        Dim objINI As New GenLib.cINI_XML(configFilePath)
        Dim bolAreNewVersions As Boolean

        ' Falls back to "False" when the setting is missing, so no update runs.
        bolAreNewVersions = objINI.GetSetting("Update", "NewVersion", "Flag", "False")

        If bolAreNewVersions = True Then
            Dim objUpdater As New Updater.cUpdater
            Dim objProcessProgress As New Process
            Dim progressStarted As Boolean = False

            Try
                ' Progress.exe gets the current UI culture name and /showmarquee, and the process
                ' object is also passed to UpdateFireBird.
                objProcessProgress.StartInfo.FileName = My.Computer.FileSystem.CombinePath(pubAppPath, "Progress.exe")
                objProcessProgress.StartInfo.Arguments = _
                    String.Format("/lang {0} /showmarquee", Threading.Thread.CurrentThread.CurrentUICulture.Name)
                ' Start returns False when no new process was created. progressStarted stops the
                ' Finally block from killing a process this code did not start.
                progressStarted = objProcessProgress.Start()

                ' Hands the update library the same resource manager, so its messages use the same
                ' language.
                Updater.modMain.rm = rm
                Dim result As Updater.cUpdater.UpdaterResult = objUpdater.UpdateFireBird( _
                                                                           objINI, _
                                                                           pubRootDirectory, _
                                                                           pubObjNINI, _
                                                                           objProcessProgress)

                ' Kill throws on a process that has already exited, hence the HasExited test.
                If objProcessProgress.HasExited = False Then
                    objProcessProgress.Kill()
                End If

                If result = Updater.cUpdater.UpdaterResult.Successful Then
                    MessageBox.Show(rm.GetString("UPDATE_SUCCESSFUL"), pubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    End
                End If
            Catch ex As Exception
                pubObjErr.ShowBadError(ex, rm.GetString("UPDATE_ERROR"))

            Finally
                ' Covers the path where UpdateFireBird throws before the earlier kill is reached.
                If progressStarted AndAlso objProcessProgress IsNot Nothing AndAlso objProcessProgress.HasExited = False Then
                    objProcessProgress.Kill()
                End If
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Also called again from ProgressA after the registration form closes. DoEvents lets the
    ''' splash paint before the long startup continues, and the wait cursor is set again afterwards.
    ''' </summary>
    Private Sub ShowSplashForm()

        PubFrmSplash = New frmSplash

        PubFrmSplash.StartPosition = FormStartPosition.CenterScreen
        PubFrmSplash.Show()
        PubFrmSplash.InitC()
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

    End Sub

    ''' <summary>
    ''' Adds a key under RunLog in AppLog.xml made of "Go_" and the current time. Slashes and colons
    ''' become hyphens and spaces become underscores, so the text can serve as a setting key.
    ''' </summary>
    Private Sub LogRun()

        Dim objINI As New GenLib.cINI_XML(pubAppPath & "\" & "AppLog.xml")

        objINI.WriteSetting("RunLog", _
            "Go_" & Now().ToString.Replace("/", "-").Replace(" ", "_").Replace(":", "-"), "", "")

    End Sub

    ''' <summary>
    ''' Derives every working path from pubAppPath and the per-user application data folder.
    ''' </summary>
    Private Sub SetRelativePaths()

        Dim diProfileAppDataDir As IO.DirectoryInfo

        diProfileAppDataDir = New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)

        ' CreateSubdirectory returns the existing folder when Temp is already there.
        pubTmpPath = diProfileAppDataDir.CreateSubdirectory("Temp")

        pubPatientImagesPath = pubAppPath & "\Data\Images\Patients\"
        pubDatabaseLocation = IO.Path.Combine(pubAppPath, "Data", "Database.fdb")
        pubDatabasePath = IO.Path.Combine(pubAppPath, "Data")

        pubUpdateFolderPath = My.Computer.FileSystem.CombinePath(diProfileAppDataDir.FullName, "Update")

        pubMapsPath = New IO.DirectoryInfo(pubAppPath & "\Maps\")

        Dim diInstallDirectory As New IO.DirectoryInfo(pubAppPath)

        ' The parent of the install directory, where CheckUpdate looks for Start.xms or Start.xml.
        pubRootDirectory = diInstallDirectory.Parent

    End Sub

    Private Sub CreatePubCollectionOfAsthenisObject()

        pubFormsCollection = New cformsCollection

    End Sub

    ''' <summary>
    ''' Each startup form depends on its own Settings flag. By default the subscription alert and
    ''' the appointments open, while the patient list, invoice list and recalls check stay closed.
    ''' One exception stops the remaining steps and is shown.
    ''' </summary>
    Private Sub LoadStartupForms()
        Try
            If CBool(pubObjNINI.Configs("Settings").GetBoolean("SubscriptionAlertCheckAtStartup", True)) = True Then
                SubscriptionAlert(PubFrmMain, False)
            End If

            If pubObjNINI.Configs("Settings").GetBoolean("LoadPatientListOnStartup", False) = True Then
                LoadListAstheneis(PubFrmMain)
            End If

            If pubObjNINI.Configs("Settings").GetBoolean("LoadAppointmentsOnStartup", True) = True Then
                LoadAppointments(PubFrmMain, True, Date.MinValue)
            End If

            If pubObjNINI.Configs("Settings").GetBoolean("LoadInvoiceListOnStartup", False) = True Then
                LoadInvoiceList(PubFrmMain)
            End If

            If pubObjNINI.Configs("Settings").GetBoolean("RecallsCheckAtStartup", False) = True Then
                pubFrmMain.EidopoiiseisClick(True)
            End If
        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' The collection is published to pubToothCollection only after LoadInternationalCollection has
    ''' finished filling it.
    ''' </summary>
    Public Sub LoadPublicCollections()

        Dim objToothCollection As New MainWrk.cToothCollection

        objToothCollection.LoadInternationalCollection(rm)

        pubToothCollection = objToothCollection

    End Sub

    ''' <summary>
    ''' License check run during startup, reading Progman.pak from the application directory. A
    ''' registered license must pass three confirmations. A license with no PCID opens web
    ''' registration. Any other license is checked for lock state, machine ID, date window and, for
    ''' trials, patient dates. Each failed check ends the process with exit code -1, mostly after
    ''' showing the expired dialog.
    ''' </summary>
    Public Sub ProgressA()


        Try
            pubLicense = New GenLib.cProgman

            pubLicense.OpenProgmanPak(pubAppPath & "\" & "Progman.pak")
            pubLicense.LoadProgmanData()

            Dim Hash As String
            Dim HH As String

            Hash = pubLicense.Hash
            HH = pubLicense.HH

            Dim objReg As New GenLib.cReg
            Dim Onoma As String
            Dim ProductIDar As String
            Dim counter As Integer
            Dim num As Double

            Onoma = pubLicense.getOwner
            ProductIDar = pubLicense.getProductID
            ' First confirmation: owner name and product ID are both non-empty.
            If pubLicense.isRegistered_ = True Then
                If (Onoma <> "") And (ProductIDar <> "") Then
                    pubFrmSplash.setNomimosKatoxos(Onoma, True)
                    counter += 1
                End If
                'floppy'
                Dim objRead = New Win32Lib.cSectorsReadWrite
                Dim XXX As String
                Dim Arit As String
                Dim sNomidio As String
                Dim values As String()
                values = IO.Directory.GetLogicalDrives
                ' Walks the logical drives from last to first and skips drives a and b. The first
                ' drive whose two read values pass chRegMB with 10 adds one confirmation and ends
                ' the loop.
                For I As Integer = values.GetUpperBound(0) To 0 Step -1
                    XXX = values(I).Substring(0, 1)
                    If (XXX.Substring(0, 1).ToLower <> "a") And (XXX.Substring(0, 1).ToLower <> "b") Then
                        ' A failed read is swallowed. Because sNomidio and Arit are declared
                        ' outside the loop, the check then reuses the previous drive's values, or
                        ' Nothing on the first drive.
                        Try
                            sNomidio = (objRead.DirectReadFloppy(XXX.ToLower, 0, &H3E, 1)(0).ToString)
                            Arit = (objRead.DirectReadFloppy(XXX, 0, &H3F, 1)(0).ToString)

                        Catch ex As Exception

                        End Try
                        If ((pubLicense.chRegMB(sNomidio, Arit)) = 10) Then
                            counter += 1
                            Exit For
                        End If
                    End If
                Next

                'harddrive'
                Dim Megethos As String
                Dim objReg3 = New GenLib.cReg
                Dim xm3 As System.Management.ManagementObject
                ' Each WMI Win32_DiskDrive whose size, and whose property named by WProperty, pass
                ' chRegWM with 10 adds a confirmation. There is no Exit For, so several matching
                ' disks each count.
                For Each xm3 In objReg3.getManagmntObjColl("Win32_DiskDrive")
                    Try
                        Megethos = CULng(xm3.SystemProperties("Size").Value()).ToString
                        If ((pubLicense.chRegWM(Megethos, CStr(xm3.SystemProperties.Item(pubLicense.WProperty).Value))) = 10) Then
                            counter += 1
                        End If
                    Catch ex As Exception

                    End Try
                Next
                Try
                    ' Integer division throws DivideByZeroException only when counter is exactly
                    ' 3; the empty Catch then lets startup continue. Any other count divides
                    ' normally: for example, counter 2 gives 2 \ -1 = -2 and counter 4 gives 2 \ 1
                    ' = 2. Either way the warning shows and the process exits.
                    num = 2 \ (counter - 3)
                    MessageBox.Show(rm.GetString("KEY_NOT_FOUND"), rm.GetString("KEY_TERMINATION"), _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Environment.Exit(-1)
                Catch ex As Exception
                End Try

            Else
                ' With no PCID stored, the web registration form opens instead. The splash is
                ' closed first so it does not cover the modal form, and the form reports
                ' cancellation through ExitFlagChanger.
                If (pubLicense.getPCID = "") Then
                    Dim frm As New Progman.frmWebReg
                    Progman.modPub.rm = rm
                    frm.StartPosition = FormStartPosition.CenterScreen
                    System.Threading.Thread.Sleep(1000)
                    pubFrmSplash.Close()
                    frm.ExitFlagDel = New Progman.frmWebReg.ExitFlagDelegate(AddressOf ExitFlagChanger)
                    pubFrmReg = frm
                    frm.ShowDialog()
                    ' When the form did not set the flag, the license data is reloaded from its
                    ' source and the splash is shown again.
                    If (ExitFlag = True) Then
                        Environment.Exit(-1)
                    End If
                    pubLicense.ReloadData()
                    ShowSplashForm()
                Else
                    Dim Enarksi As Date
                    Dim Liksi As Date
                    Enarksi = pubLicense.Enarksi
                    Liksi = pubLicense.Liksi
                    If pubLicense.isLocked_ = True Then
                        ReEn()

                        Environment.Exit(-1)
                    End If

                    Dim PCID As String
                    Dim IDT As String
                    PCID = pubLicense.PCID
                    IDT = pubLicense.IDType
                    ' IDT is parsed as an integer selecting which machine ID GetID computes. Text
                    ' that is not a number throws and reaches the outer Catch, which also exits.
                    If (PCID <> objReg.GetID(CInt(IDT))) Then
                        ReEn()

                        Environment.Exit(-1)
                    End If
                    ' Valid from Enarksi up to one second before two days after Liksi. If Liksi is
                    ' at midnight on some day, the last accepted moment is 23:59:59 of the
                    ' following day.
                    If (Now() >= Enarksi) And (Now() <= Liksi.AddDays(2).AddSeconds(-1)) Then
                        Dim kata As String
                        kata = pubLicense.DateDiff
                        ' The stored day count must equal the whole days between Enarksi and Liksi
                        ' as text. For example, a span of 30 days must be stored as "30",
                        ' otherwise the license is rejected.
                        If kata <> DateDiff(DateInterval.Day, Enarksi, Liksi).ToString Then
                            LoAp(Hash, HH)

                            ReEn()

                            Environment.Exit(-1)
                        End If
                    Else
                        LoAp(Hash, HH)
                        ReEn()

                        Environment.Exit(-1)
                    End If
                    ' Subscription licenses show the owner on the splash. Trials instead check,
                    ' through the database, whether patients were added outside the period
                    ' starting at Enarksi, then show the trial label and end date.
                    If pubLicense.isSubscriptionVersion() = True Then
                        pubFrmSplash.setNomimosKatoxos(Onoma, True)
                    Else
                        'Trial version behaviors

                        Dim fdbPatient As New MainWrk.cAsthenis(pubObjDB)

                        If fdbPatient.AstheneisAddedOuterOf(Enarksi) = True Then
                            LoAp(Hash, HH)
                            ReEn()
                            Environment.Exit(-1)
                        End If

                        pubFrmSplash.setNomimosKatoxos(rm.GetString("TRIAL_VERSION") & " - " & rm.GetString("LIKSI") & ": " & pubLicense.Liksi.ToShortDateString(), False)
                    End If
                End If
            End If


        Catch ex As Exception
            ' Any exception during the license check is shown and ends the process, so startup
            ' never continues past a failed check.
            pubObjErr.ShowBadError(ex, "")
            Environment.Exit(-1)

        End Try

    End Sub
    ''' <summary>
    ''' Writes the text "True", encrypted with the license's HH and Hash values, into setting d/d/d
    ''' of Progman.pak. Called before ReEn on the date and trial failures.
    ''' </summary>
    Private Sub LoAp(ByVal Hash As String, ByVal HH As String)
        Dim objCrypto As New GenLib.cCryptography
        Dim objINI As New GenLib.cINI_XML(pubAppPath & "\" & "Progman.pak")
        objINI.WriteSetting("d", "d", "d", _
                    objCrypto.EncryptString(Boolean.TrueString, HH, Hash))
    End Sub

    ''' <summary>
    ''' Shows the modal expired dialog. Its texts and link depend on whether the license is a
    ''' subscription version, and the link carries the current UI culture name as its lang query
    ''' value. The splash loses TopMost first so the dialog is visible above it.
    ''' </summary>
    Private Sub ReEn()

        DevExpress.UserSkins.OfficeSkins.Register()


        Dim frm As New frmSubsrciptionExpired
        If PubFrmSplash Is Nothing = False Then
            pubFrmSplash.TopMost = False
        End If
        frm.StartPosition = FormStartPosition.CenterScreen

        If pubLicense.isSubscriptionVersion() = True Then
            frm.LocalizeSubscriptionControls()
            frm.HyperLinkEditBuySubscription.EditValue = "http://www.vendor.example/custom/subscription-redirect.php?lang=" + My.Application.UICulture.Name
            frm.HyperLinkEditBuySubscription.Properties.Caption = rm.GetString("CLICK_TO_RENEW_SUBSCRIPTION")
        Else
            frm.LocalizeTrialControls()
            frm.HyperLinkEditBuySubscription.EditValue = "http://www.vendor.example/custom/buy-redirect.php?lang=" + My.Application.UICulture.Name
            frm.HyperLinkEditBuySubscription.Properties.Caption = String.Format(rm.GetString("CLICK_TO_BUY_APPLICATION"), _
                                                                                pubAppName)
        End If

        frm.HyperLinkEditActivateSubscription.Properties.Caption = rm.GetString("CLICK_TO_ACTIVATE")

        frm.ShowDialog()

    End Sub

    Private Sub ExitFlagChanger(ByVal value As Boolean)
        ExitFlag = value
    End Sub

    ''' <summary>
    ''' Fills pubPracticeInfo from the database. CreateUserRole reads RolesEnabled from it and
    ''' CheckRemainingParams overwrites and saves it.
    ''' </summary>
    Sub LoadGlobalPracticeInfo()

        Dim globalPracticeInfo As New MainWrk.cPracticeInfo(pubObjDB)

        globalPracticeInfo.LoadPracticeInfoData()

        pubPracticeInfo = globalPracticeInfo

    End Sub

    ''' <summary>
    ''' pubActiveUserRole is created before the branch. With roles enabled, a role selection dialog
    ''' is shown and the wait cursor is restored after it closes; otherwise single-user mode is set
    ''' directly.
    ''' </summary>
    Public Sub CreateUserRole()

        pubActiveUserRole = New MainWrk.cUserRole(pubObjDB)

        If pubPracticeInfo.RolesEnabled = True Then
            Dim frm As New frmRoleSelect
            frm.InitControls()
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.ShowDialog()
            Cursor.Current = Cursors.WaitCursor
        Else
            pubActiveUserRole.SetSingleUserModeRole()
        End If

    End Sub

    Private Sub CheckPrevInstance()

        ' WaitOne(0, False) returns at once; False means another process owns the mutex. AndAlso
        ' reads the setting only then. Multiple instances are refused unless
        ' AllowApplicationMultipleInstances is true, and End stops the process immediately.
        If Not prevInstanceMutex.WaitOne(0, False) AndAlso Not pubObjNINI.Configs("Settings").GetBoolean("AllowApplicationMultipleInstances", False) Then
            MessageBox.Show(rm.GetString("INSTANCE_EXISTS"), pubAppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End
        End If

    End Sub

    Public Sub LoadEortologio()
        Try
            ' The file name uses the two-letter language of the UI culture chosen in
            ' SetUILanguage. For example, "el" gives Data\Eortologio.el.xml.
            pubEortologioFile = New IO.FileInfo(pubDatabasePath & "\" & "Eortologio." & My.Application.UICulture.TwoLetterISOLanguageName & ".xml")
            pubObjEortes = New Eortologio.cEortesControler
            pubObjEortes.DatabaseFile = pubEortologioFile
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error 301108: modMain.LoadEortologio failed to load")
        End Try
    End Sub

    Private Sub SetUILanguage()

        ' With no Locale saved, the UI culture is set to el-GR on Greek systems and en-US
        ' otherwise, so the language chooser opens in that language. Locale is then read again and
        ' falls back to en-US.
        If pubObjNINI.Configs("Settings").GetString("Locale", "NO_LOCALE") = "NO_LOCALE" Then
            Dim cultureNameStr As String
            Select Case My.Application.UICulture.TwoLetterISOLanguageName
                Case "el"
                    cultureNameStr = "el-GR"
                Case Else
                    cultureNameStr = "en-US"
            End Select
            Dim cultureInfo As New System.Globalization.CultureInfo(cultureNameStr)
            Threading.Thread.CurrentThread.CurrentUICulture = cultureInfo

            Dim formChooseLang As New frmChooseLang
            formChooseLang.StartPosition = FormStartPosition.CenterScreen
            formChooseLang.ShowDialog()
        End If

        Dim culInfo As New System.Globalization.CultureInfo(pubObjNINI.Configs("Settings").GetString("Locale", "en-US"))
        Threading.Thread.CurrentThread.CurrentUICulture = culInfo

        Dim dataLocaleStr As String

        ' Data localization follows -updatedata when given, otherwise the UI culture.
        If argInsertData <> "" Then
            dataLocaleStr = argInsertData
        Else
            dataLocaleStr = System.Globalization.CultureInfo.CurrentUICulture.Name
        End If

        Dim dataLocaleDirectoryStr As String
        ' Prefers a folder named by the full culture name, otherwise its first two letters. For
        ' example, "en-US" uses pubAppPath\en-US if it exists, else pubAppPath\en;
        ' Data.resources.xml is loaded from there into pubObjLocaleNINI.
        If My.Computer.FileSystem.DirectoryExists(pubAppPath & "\" & dataLocaleStr) = True Then
            dataLocaleDirectoryStr = dataLocaleStr
        Else
            dataLocaleDirectoryStr = dataLocaleStr.Substring(0, 2)
        End If

        pubObjLocaleNINI = New Nini.Config.XmlConfigSource(pubAppPath & "\" & dataLocaleDirectoryStr & _
                                                               "\" & "Data.resources.xml")
    End Sub

    ''' <summary>
    ''' Set only by -updatedata, to "el-GR", "en-US" or "". An empty value means no data
    ''' localization in SetUILanguage or CheckRemainingParams.
    ''' </summary>
    Dim argInsertData As String = ""

    Private Sub AcceptCommandLineParams()

        ' Every argument loses its first character, so "-setlang" and "/setlang" both match
        ' case-insensitively. The value after a switch is also visited as its own argument: "en"
        ' becomes "n" and matches nothing.
        For i As Integer = 0 To My.Application.CommandLineArgs.Count - 1

            Dim argParam As String = My.Application.CommandLineArgs(i).Substring(1)

            Select Case argParam.ToLower

                Case "setlang"
                    Dim cultupeNameStr As String = My.Application.CommandLineArgs(i + 1)

                    If cultupeNameStr = "el" Then
                        cultupeNameStr = "el-GR"
                    End If

                    If cultupeNameStr = "en" Then
                        cultupeNameStr = "en-US"
                    End If

                    ' An invalid culture name throws here, before Locale is saved, and the
                    ' exception reaches Main's Catch.
                    Dim cultureInfo As New Globalization.CultureInfo(cultupeNameStr)

                    ' Stored in AppConfig and saved at once, so the choice persists and
                    ' SetUILanguage reads it.
                    pubObjNINI.Configs("Settings").Set("Locale", cultupeNameStr)
                    pubObjNINI.Save()

                Case "updatedata"
                    Dim cultupeNameStr As String = My.Application.CommandLineArgs(i + 1)

                    ' Only "el" and "en" are accepted; any other value becomes "", which the
                    ' CultureInfo constructor accepts and which disables data localization.
                    If cultupeNameStr = "el" Then
                        cultupeNameStr = "el-GR"
                    ElseIf cultupeNameStr = "en" Then
                        cultupeNameStr = "en-US"
                    Else
                        cultupeNameStr = ""
                    End If

                    Dim cultureInfo As New Globalization.CultureInfo(cultupeNameStr)

                    argInsertData = cultupeNameStr


                Case "help", "?"

                    Dim helpText As New Text.StringBuilder
                    helpText.Append("Using: " & pubAppName & ".exe [[-setlang string] [-updatedata string]]" & vbNewLine)
                    helpText.Append("Parameters:" & vbNewLine)
                    helpText.Append("-setlang--------------------Sets the application locale (el-GR, en-US e.t.c)" & vbNewLine)
                    helpText.Append("-updatedata-----------------Localize data based on input locale (el-GR, en-US e.t.c). " & _
                                    "WARNING! This option might delete existing insurance carriers" & vbNewLine)

                    MessageBox.Show(helpText.ToString, "MeldeRio v" & My.Application.Info.Version.ToString)

                    End
            End Select

        Next

    End Sub

    ''' <summary>
    ''' With -updatedata en-US, the seed data is reset: two insurance carriers from the locale file,
    ''' with "1" and "2" as fallbacks, replace all existing carriers. Drug notes are deleted, nine
    ''' appointment labels are rewritten and treatment category names are set. Then, for any
    ''' non-empty data locale, practice info, two sample patients and several lookup tables are
    ''' renamed from the locale file.
    ''' </summary>
    Private Sub CheckRemainingParams()

        If argInsertData = "en-US" Then

            Dim insuranceCompanies As New MainWrk.cAsfalistikoTameio
            insuranceCompanies.objDB = pubObjDB
            insuranceCompanies.DeleteALL()
            insuranceCompanies.Description = pubObjLocaleNINI.Configs("InsuranceCarriers").GetString("IC1", "1")
            insuranceCompanies.Insert()
            insuranceCompanies.Description = pubObjLocaleNINI.Configs("InsuranceCarriers").GetString("IC2", "2")
            insuranceCompanies.Insert()

            insuranceCompanies = Nothing

            Dim fdbFarmako As New MainWrk.cFarmako
            fdbFarmako.objDB = pubObjDB
            fdbFarmako.DeleteAllNotes()
            fdbFarmako = Nothing

            pubObjDB.ExecuteSQLArray(New String() {"DELETE FROM APPOINTMENT_LABELS", _
                        "INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, 'ATTENTION', -29556)", _
                        "INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, 'UNCONFIRMED', -16129)", _
                        "INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, 'CONFIRMED', -4128832)", _
                        "INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, 'WAITING ROOM', -5374161)", _
                        "INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, 'IN OPERATORY', -5192482)", _
                        "INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, 'URGENT', -32768)", _
                        "INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, 'PERIODONTICS', -128)", _
                        "INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, 'SURGERY', -16728065)", _
                        "INSERT INTO APPOINTMENT_LABELS (ID, ""NAME"", COLOR) VALUES (NULL, 'ENDODONTICS', -4144897)"})

            ' Sort order does not follow ID order: ID 2 is sorted first after ID 0, then ID 1, and
            ' ID 7 is not touched.
            pubObjDB.ExecuteSQLArray(New String() {"UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = '-- Without selection --', SORT_ORDER = 0 WHERE ID = 0", _
                                                    "UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = 'Health Problems', SORT_ORDER = 1 WHERE ID = 2", _
                                                    "UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = 'Fillings', SORT_ORDER = 2 WHERE ID = 1", _
                                                    "UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = 'Crowns - Bridges', SORT_ORDER = 3 WHERE ID = 3", _
                                                    "UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = 'Implants', SORT_ORDER = 4 WHERE ID = 4", _
                                                    "UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = 'Extractions and Surgical Procedures', SORT_ORDER = 5 WHERE ID = 5", _
                                                    "UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = 'Root Canal Treatment', SORT_ORDER = 6 WHERE ID = 6", _
                                                    "UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = 'Dentures', SORT_ORDER = 7 WHERE ID = 8", _
                                                    "UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = 'X-Rays - Intraoral Images', SORT_ORDER = 8 WHERE ID = 9", _
                                                    "UPDATE TREATMENT_CATEGORIES SET DESCRIPTION = 'General Procedures', SORT_ORDER = 9 WHERE ID = 10"})
        End If

        If String.IsNullOrEmpty(argInsertData) = False Then
            ' Begin practice info localization
            Dim objPracticeInfo As MainWrk.cPracticeInfo = pubPracticeInfo
            ' Loaded first so fields not assigned below keep their stored values when the record
            ' is saved.
            objPracticeInfo.LoadPracticeInfoData()
            objPracticeInfo.Onoma = pubObjLocaleNINI.Configs("PracticeInfo").GetString("DoctorName")
            objPracticeInfo.Eponimo = pubObjLocaleNINI.Configs("PracticeInfo").GetString("DoctorSurname")
            objPracticeInfo.Eidikotita = pubObjLocaleNINI.Configs("PracticeInfo").GetString("Speciality")
            objPracticeInfo.Dieftinsi = pubObjLocaleNINI.Configs("PracticeInfo").GetString("Address")
            objPracticeInfo.NomosPerioxi = pubObjLocaleNINI.Configs("PracticeInfo").GetString("StateRegion")
            objPracticeInfo.Poli = pubObjLocaleNINI.Configs("PracticeInfo").GetString("City")
            objPracticeInfo.TK = pubObjLocaleNINI.Configs("PracticeInfo").GetString("ZipCode")
            objPracticeInfo.Alla = pubObjLocaleNINI.Configs("PracticeInfo").GetString("ContactInfo")
            objPracticeInfo.EMail = pubObjLocaleNINI.Configs("PracticeInfo").GetString("EMail")
            objPracticeInfo.Istoselida = pubObjLocaleNINI.Configs("PracticeInfo").GetString("Webpage")
            objPracticeInfo.AFM = pubObjLocaleNINI.Configs("PracticeInfo").GetString("VAT")
            ' Phone labels come from the UI resources, not from the locale file.
            objPracticeInfo.PerTil1 = rm.GetString("OIKIAS")
            objPracticeInfo.PerTil2 = rm.GetString("ERGASIAS")
            objPracticeInfo.PerTil3 = rm.GetString("KINITO")
            objPracticeInfo.PerTil4 = rm.GetString("FAX")
            objPracticeInfo.PrintLine1 = pubObjLocaleNINI.Configs("PracticeInfo").GetString("PRINT_LINE1")
            objPracticeInfo.PrintLine2 = pubObjLocaleNINI.Configs("PracticeInfo").GetString("PRINT_LINE2")
            objPracticeInfo.PrintLine3 = pubObjLocaleNINI.Configs("PracticeInfo").GetString("PRINT_LINE3")
            objPracticeInfo.PrintLine4 = pubObjLocaleNINI.Configs("PracticeInfo").GetString("PRINT_LINE4")
            objPracticeInfo.PrintLine5 = pubObjLocaleNINI.Configs("PracticeInfo").GetString("PRINT_LINE5")
            objPracticeInfo.PrintGrandTotalInfo = pubObjLocaleNINI.Configs("PracticeInfo").GetString("PRINT_GRAND_TOTAL_INFO")
            objPracticeInfo.PrintFooterLeft = pubObjLocaleNINI.Configs("PracticeInfo").GetString("PRINT_FOOTER_LEFT")
            objPracticeInfo.PrintFooterCenter = pubObjLocaleNINI.Configs("PracticeInfo").GetString("PRINT_FOOTER_CENTER")
            objPracticeInfo.EInvoiceSandbox = CBool(pubObjLocaleNINI.Configs("PracticeInfo").GetString("EINVOICE_SANDBOX"))
            objPracticeInfo.InvoiceEmailSubject = pubObjLocaleNINI.Configs("PracticeInfo").GetString("INVOICE_EMAIL_SUBJECT")
            objPracticeInfo.InvoiceEmailBody = pubObjLocaleNINI.Configs("PracticeInfo").GetString("INVOICE_EMAIL_BODY")
            objPracticeInfo.ApothikefsiStoixeiwn()
            objPracticeInfo.SaveEInvoiceRelatedData()

            objPracticeInfo = Nothing
            ' End practice info localization

            Dim objAsthenis As New MainWrk.cAsthenis(pubObjDB)

            ' Begin asthenis 100 localization

            With objAsthenis
                ' One object serves both patients; each LipsiStixeiwn call loads that record
                ' before its fields are overwritten and written back with Metavoli.
                .LipsiStixeiwn("100")
                .Onoma = pubObjLocaleNINI.Configs("Patients").GetString("100-NAME")
                .PerTil1 = rm.GetString("OIKIAS")
                .PerTil2 = rm.GetString("ERGASIAS")
                .PerTil3 = rm.GetString("KINITO")
                .PerTil4 = rm.GetString("FAX")
                .Simioseis = pubObjLocaleNINI.Configs("Patients").GetString("100-NOTES")
                .Metavoli()

                ' End asthenis 100 localization

                ' Begin asthenis 101 localization

                .LipsiStixeiwn("101")
                .Onoma = pubObjLocaleNINI.Configs("Patients").GetString("101-NAME")
                .PerTil1 = rm.GetString("OIKIAS")
                .PerTil2 = rm.GetString("ERGASIAS")
                .PerTil3 = rm.GetString("KINITO")
                .PerTil4 = rm.GetString("FAX")
                .Simioseis = pubObjLocaleNINI.Configs("Patients").GetString("101-NOTES")
                .Metavoli()
            End With

            ' End asthenis 101 localization

            objAsthenis = Nothing

            Dim objTreatmentWork As New MainWrk.cTreatmentWork(pubObjDB)

            ' Begin treatment works localization

            With objTreatmentWork
                ' Every key in the TreatmentWorks section identifies a record, and its value is
                ' the new description.
                For Each key In pubObjLocaleNINI.Configs("TreatmentWorks").GetKeys()
                    .MetavoliDescription(key.ToString, pubObjLocaleNINI.Configs("TreatmentWorks").GetString(key.ToString))
                Next
            End With

            ' End treatment works localization


            objTreatmentWork = Nothing

            ' Begin incomeexpenses categories localization
            Dim updateQueryArrayString As New Generic.List(Of String)
            ' Each key becomes the row ID and its value, passed through GetStrForSQL, becomes the
            ' quoted text. For example, key "3" with value Rent gives UPDATE
            ' ESODA_EKSODA_CATEGORIES SET CATEGORY = 'Rent' WHERE ID = 3. Each section's
            ' statements run as one ExecuteSQLArray batch.
            For Each key In pubObjLocaleNINI.Configs("IncomeExpensesCategories").GetKeys
                updateQueryArrayString.Add(String.Format("UPDATE ESODA_EKSODA_CATEGORIES SET CATEGORY = '{0}' WHERE ID = {1}", _
                                                         DataFunctions.GetStrForSQL(pubObjLocaleNINI.Configs( _
                                                                                    "IncomeExpensesCategories").GetString(key.ToString)), _
                                                         key.ToString))
            Next

            pubObjDB.ExecuteSQLArray(updateQueryArrayString.ToArray)
            ' End incomeexpenses categories localization

            ' Begin payment method localization
            updateQueryArrayString = New Generic.List(Of String)
            For Each key In pubObjLocaleNINI.Configs("PaymentMethods").GetKeys

                updateQueryArrayString.Add(String.Format("UPDATE PAYMENT_METHODS SET NAME = '{0}' WHERE ID = {1}", _
                                                         DataFunctions.GetStrForSQL(pubObjLocaleNINI.Configs( _
                                                                                    "PaymentMethods").GetString(key.ToString)), _
                                                         key.ToString))
            Next
            pubObjDB.ExecuteSQLArray(updateQueryArrayString.ToArray)
            ' End payment method localization

            ' Begin Series Name localization
            updateQueryArrayString = New Generic.List(Of String)
            For Each key In pubObjLocaleNINI.Configs("Series_Name").GetKeys

                updateQueryArrayString.Add(String.Format("UPDATE SERIES SET NAME = '{0}' WHERE ID = {1}", _
                                                         DataFunctions.GetStrForSQL(pubObjLocaleNINI.Configs( _
                                                                                    "Series_Name").GetString(key.ToString)), _
                                                         key.ToString))
            Next
            pubObjDB.ExecuteSQLArray(updateQueryArrayString.ToArray)
            ' End Series Name localization

            ' Begin Series Abbreviation localization
            updateQueryArrayString = New Generic.List(Of String)
            For Each key In pubObjLocaleNINI.Configs("Series_Abbreviation").GetKeys

                updateQueryArrayString.Add(String.Format("UPDATE SERIES SET ABBREVIATION = '{0}' WHERE ID = {1}", _
                                                         DataFunctions.GetStrForSQL(pubObjLocaleNINI.Configs( _
                                                                                    "Series_Abbreviation").GetString(key.ToString)), _
                                                         key.ToString))
            Next
            pubObjDB.ExecuteSQLArray(updateQueryArrayString.ToArray)
            ' End Series Abbreviation localization


            ' Begin Providers localization
            updateQueryArrayString = New Generic.List(Of String)

            ' Providers 100 and 200 are fixed IDs, taking name and abbreviation from the
            ' Doctor/DOC and Secretariat/SEC keys.
            updateQueryArrayString.Add(String.Format("UPDATE PROVIDERS SET PROVIDERS.""NAME"" = '{0}', PROVIDERS.ABBREVIATION = '{1}' WHERE PROVIDERS.ID = 100", _
                                                         DataFunctions.GetStrForSQL(pubObjLocaleNINI.Configs( _
                                                                                    "Providers").GetString("Doctor")), DataFunctions.GetStrForSQL(pubObjLocaleNINI.Configs( _
                                                                                    "Providers").GetString("DOC"))))
            updateQueryArrayString.Add(String.Format("UPDATE PROVIDERS SET PROVIDERS.""NAME"" = '{0}', PROVIDERS.ABBREVIATION = '{1}' WHERE PROVIDERS.ID = 200", _
                                                         DataFunctions.GetStrForSQL(pubObjLocaleNINI.Configs( _
                                                                                    "Providers").GetString("Secretariat")), DataFunctions.GetStrForSQL(pubObjLocaleNINI.Configs( _
                                                                                    "Providers").GetString("SEC"))))

            pubObjDB.ExecuteSQLArray(updateQueryArrayString.ToArray)
            ' End Providers localization


            ' Begin User_Roles localization
            updateQueryArrayString = New Generic.List(Of String)
            For Each key In pubObjLocaleNINI.Configs("User_Roles").GetKeys

                updateQueryArrayString.Add(String.Format("UPDATE USER_ROLES SET DESCRIPTION = '{0}' WHERE ID = {1}", _
                                                         DataFunctions.GetStrForSQL(pubObjLocaleNINI.Configs( _
                                                                                    "User_Roles").GetString(key.ToString)), _
                                                         key.ToString))
            Next
            pubObjDB.ExecuteSQLArray(updateQueryArrayString.ToArray)
            ' End User_Roles localization

        End If

    End Sub

End Module
