Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' Test helper: starts MeldeRio behind its licence check, as modMain.Main does after ProgressA,
' on an STA thread that runs the program's message loop. The steps before the check are the
' program's own methods, called in Main's order; the licence check itself is not run here.
Public Class MeldeRioSession
    Implements IDisposable

    ' Error boxes and unhandled exceptions, and the program's message boxes, that came up; the
    ' watchdog reads and closes the boxes.
    Public ReadOnly Errors As New List(Of String)
    Public ReadOnly Messages As New List(Of String)
    ' Set by a test so that the watchdog answers the next question box Yes, as the user does.
    Public AnswerYes As Boolean
    Private ReadOnly objThread As Thread
    Private ReadOnly evReady As New ManualResetEventSlim
    Private ReadOnly strConfigFile As String
    Private ReadOnly bytConfig As Byte()
    Private objWatchdog As System.Windows.Forms.Timer
    Private exStart As Exception
    Private objUICulture, objCulture As Globalization.CultureInfo
    Private blnEndLoop As Boolean
    Private strLicenseFile As String
    ' Where the UI thread is, and when the watchdog last ran, for the message of a session that does not end.
    Private strPhase As String = "starting"
    Private dtLastTick As Date
    Private ReadOnly objPreviousLicenseContext As System.ComponentModel.LicenseContext
    ' A control of the UI thread, through which OnUI and Post reach it before the main window opens.
    Private ctlUI As Control

    ' The session's licence context: the key that a program's compiled licences would hold for the
    ' licensed components (the chart of 020, the editors of 021), a test value of this session's.
    Private Class SessionLicenseContext
        Inherits System.ComponentModel.LicenseContext
        Public Overrides Function GetSavedLicenseKey(ByVal type As Type, ByVal resourceAssembly As Assembly) As String
            Return "MeldeRio test session"
        End Function
    End Class

    ' objSettings changes the loaded settings (in memory) before the program reads them; strArgs is
    ' the program's command line; blnCheckUpdate runs CheckUpdate in Main's order; objAtStart answers,
    ' on the test's thread, a dialog that the start shows before the main window opens (the user role).
    Public Sub New(ByVal db As MainWrkDatabase, Optional ByVal objSettings As Action = Nothing, Optional ByVal strArgs As String() = Nothing, Optional ByVal blnCheckUpdate As Boolean = False,
                   Optional ByVal objAtStart As Action(Of MeldeRioSession) = Nothing)
        ' The session may write the settings file beside the exe; it is put back when the session ends.
        strConfigFile = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "AppConfig.nini.xml")
        bytConfig = File.ReadAllBytes(strConfigFile)
        EnsureEntryAssembly()
        objPreviousLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New SessionLicenseContext
        objThread = New Thread(Sub() Run(db, objSettings, strArgs, blnCheckUpdate)) With {.IsBackground = True, .Name = "UI Thread"}
        objThread.SetApartmentState(ApartmentState.STA)
        objThread.Start()
        If objAtStart IsNot Nothing Then
            SpinWait.SpinUntil(Function() ctlUI IsNot Nothing OrElse evReady.IsSet)
            Try
                If Not evReady.IsSet Then objAtStart(Me)
            Catch
                EndSession()
                Throw
            End Try
        End If
        If Not evReady.Wait(TimeSpan.FromSeconds(60)) OrElse exStart IsNot Nothing Then
            blnEndLoop = True
            EndSession()
            Throw New InvalidOperationException("The main window did not open (UI thread in " & strPhase & "): " & String.Join(" | ", Errors), exStart)
        End If
    End Sub

    Public ReadOnly Property LoopEnded As Boolean
        Get
            Return Not objThread.IsAlive
        End Get
    End Property

    ' Runs f on the UI thread and returns its result. A call from the test thread carries that
    ' thread's culture along; it runs in the program's, as the program's own events do.
    Public Function OnUI(Of T)(ByVal f As Func(Of T)) As T
        Dim objResult As T
        OnUI(Sub() objResult = f())
        Return objResult
    End Function

    Public Sub OnUI(ByVal a As Action)
        UI.Invoke(InCulture(a))
    End Sub

    ' Posts a to the message loop, for what may open a modal window.
    Public Sub Post(ByVal a As Action)
        UI.BeginInvoke(InCulture(a))
    End Sub

    Private ReadOnly Property UI As Control
        Get
            Return If(evReady.IsSet, PubFrmMain, ctlUI)
        End Get
    End Property

    ' The user's click on the bar item named strItem.
    Public Sub Click(ByVal strItem As String)
        Post(Sub() FindBarStripItem(PubFrmMain, strItem).PerformClick())
    End Sub

    Private Function InCulture(ByVal a As Action) As Action
        Return Sub()
                   Thread.CurrentThread.CurrentUICulture = objUICulture
                   Thread.CurrentThread.CurrentCulture = objCulture
                   a()
               End Sub
    End Function

    Private Sub AddError(ByVal strText As String)
        SyncLock Errors
            Errors.Add(strText)
        End SyncLock
    End Sub

    ' Waits (on the test thread) until cond, run on the UI thread, holds.
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal intSeconds As Integer = 20) As Boolean
        Dim dtEnd As Date = Now.AddSeconds(intSeconds)
        While Now < dtEnd
            If objThread.IsAlive AndAlso OnUI(cond) Then Return True
            Thread.Sleep(100)
        End While
        Return False
    End Function

    ' Closes a window of the program and waits until a dialog's modal loop has ended. Mono runs
    ' the calls of OnUI and Post inside that loop's wait for a window message and the loop ends
    ' only after one, so a repaint is asked for; a main window closed while the loop still runs
    ' sends the quit of Application.ExitThread to the dialog, and the program does not end.
    Public Function CloseWindow(ByVal frm As Form) As Boolean
        OnUI(Sub() frm.Close())
        Return WaitFor(Function()
                           PubFrmMain.Invalidate()
                           Return Not frm.Modal
                       End Function)
    End Function

    ' The test host's AppDomain has no entry assembly, where a real start has MeldeRio.exe; the
    ' program's background workers name themselves after it. Running an empty program once in this
    ' domain gives the domain one.
    Private Shared Sub EnsureEntryAssembly()
        If Assembly.GetEntryAssembly() IsNot Nothing Then Return
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "melderio-entry-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Dim objAssembly = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("MeldeRioTestHost"), Emit.AssemblyBuilderAccess.Save, strDir)
        Dim objType = objAssembly.DefineDynamicModule("MeldeRioTestHost", "MeldeRioTestHost.exe").DefineType("EntryPoint", TypeAttributes.Public)
        Dim objMain = objType.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static, Nothing, Type.EmptyTypes)
        objMain.GetILGenerator().Emit(Emit.OpCodes.Ret)
        objType.CreateType()
        objAssembly.SetEntryPoint(objMain)
        objAssembly.Save("MeldeRioTestHost.exe")
        AppDomain.CurrentDomain.ExecuteAssembly(Path.Combine(strDir, "MeldeRioTestHost.exe"))
        Directory.Delete(strDir, True)
    End Sub

    ' Mono's X11 driver sends the quit of Application.ExitThread (without a main form, as Main runs
    ' its loop) through one window of the process, which serves the first thread that used
    ' WinForms. The test host runs several UI threads one after the other, so that window is
    ' handed to this one, as it is to the only UI thread of a real start.
    Private Shared Sub TakeOverQuitWindow()
        Dim objX11 As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        If objX11 Is Nothing Then Return
        Const ANY As BindingFlags = BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim objDriver As Object = objX11.GetMethod("GetInstance", ANY).Invoke(Nothing, Nothing)
        Dim objHwnd As Type = objX11.Assembly.GetType("System.Windows.Forms.Hwnd")
        Dim objWindow As Object = objHwnd.GetMethod("ObjectFromHandle", ANY).Invoke(Nothing, {objX11.GetField("FosterParent", ANY).GetValue(objDriver)})
        objHwnd.GetProperty("Queue", ANY).SetValue(objWindow, objX11.GetMethod("ThreadQueue", ANY).Invoke(objDriver, {Thread.CurrentThread}))
    End Sub

    ' Whether the UI thread runs a dialog's modal loop (a dialog closed by the program keeps it until
    ' the next window message, see CloseWindow): Mono gives that loop a context whose main form is
    ' the dialog, where the program's own loop has none. Called on the UI thread.
    Private Shared Function InModalLoop() As Boolean
        Const ANY As BindingFlags = BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim objMWFThread As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.Application+MWFThread")
        If objMWFThread Is Nothing Then Return False
        Dim objContext = CType(objMWFThread.GetProperty("Context", ANY).GetValue(objMWFThread.GetProperty("Current", ANY).GetValue(Nothing)), ApplicationContext)
        Return objContext IsNot Nothing AndAlso objContext.MainForm IsNot Nothing
    End Function

    ' Mono's WindowsFormsSynchronizationContext posts through one control, made by the first thread
    ' that used WinForms; like the quit window it is handed to this thread, or a BackgroundWorker's
    ' progress and completion would go to a thread that has ended.
    Private Shared Sub TakeOverSynchronizationControl()
        Dim objField As FieldInfo = GetType(WindowsFormsSynchronizationContext).GetField("invoke_control", BindingFlags.Static Or BindingFlags.NonPublic)
        If objField Is Nothing Then Return
        objField.GetValue(Nothing)
        Dim ctl As New Control
        ctl.CreateControl()
        objField.SetValue(Nothing, ctl)
    End Sub

    Private Function CallProgram(ByVal strModule As String, ByVal strMethod As String) As Object
        strPhase = strMethod
        Dim objModule As Type = GetType(frmMain).Assembly.GetType("MeldeRio." & strModule, True)
        Return objModule.GetMethod(strMethod, BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(Nothing, Nothing)
    End Function

    Private Sub Run(ByVal db As MainWrkDatabase, ByVal objSettings As Action, ByVal strArgs As String(), ByVal blnCheckUpdate As Boolean)
        Try
            Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
            TakeOverQuitWindow()
            TakeOverSynchronizationControl()
            AddHandler Application.ThreadException, Sub(s, e) AddError(e.Exception.ToString())
            objWatchdog = New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler objWatchdog.Tick, AddressOf CloseErrorBoxes
            objWatchdog.Start()

            ' A fresh process starts with no window of the program open.
            For Each objField As FieldInfo In GetType(modPublicVariables).GetFields(BindingFlags.Static Or BindingFlags.Public)
                If GetType(Form).IsAssignableFrom(objField.FieldType) Then objField.SetValue(Nothing, Nothing)
            Next
            PubRestoringDatabase = False
            PubBackingupDatabase = False
            PubEpilegmenosAsthenis = Nothing
            PubActiveProvider = Nothing

            ' Main before ProgressA (CheckPrevInstance sets nothing and is left out; CheckUpdate runs when asked).
            rm = Localization.Language.GetResources()
            PubAppName = "MeldeRio"
            PubCompanyName = "Example Software House"
            ' A fresh process starts without the data language of an earlier -updatedata.
            GetType(frmMain).Assembly.GetType("MeldeRio.modMain").GetField("argInsertData", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, "")
            If strArgs IsNot Nothing Then
                Dim objApp As Object = GetType(frmMain).Assembly.GetType("MeldeRio.My.MyProject").GetProperty("Application", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
                GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(objApp, Array.AsReadOnly(strArgs))
            End If
            For Each strStep As String In {"GetApplicationPath", "SetRelativePaths", "CreateObjErr", "CreatePublicObjXML_ObjFrm",
                                           "AcceptCommandLineParams", "SetUILanguage", "CheckUpdate", "ShowSplashForm"}
                If strStep <> "CheckUpdate" OrElse blnCheckUpdate Then CallProgram("modMain", strStep)
            Next
            objUICulture = Thread.CurrentThread.CurrentUICulture
            objCulture = Thread.CurrentThread.CurrentCulture
            ' Published only once its handle exists: objAtStart invokes on it from the test's thread.
            Dim ctlStartUI As New Control
            ctlStartUI.CreateControl()
            Volatile.Write(ctlUI, ctlStartUI)
            If objSettings IsNot Nothing Then objSettings()
            DevExpress.UserSkins.OfficeSkins.Register()
            CallProgram("modMain", "LoadEortologio")

            ' CreateDBObject: the program's own connection, pointed (in memory) at the test database.
            Dim objCS As New FbConnectionStringBuilder(db.objDB.Connection.ConnectionString)
            With PubObjNINI.Configs("Database")
                .Set("DatabaseLocation", "remote")
                .Set("DatabaseHost", objCS.DataSource)
                .Set("DatabaseRemotePath", objCS.Database)
                .Set("Connectionstring", "User=" & objCS.UserID & ";Password=" & objCS.Password &
                     ";DataSource={0};Database={1};ServerType={2};Charset=UTF8;Dialect=3;Pooling=false")
            End With
            ' The first-run calendar dialog has been seen on this installation.
            PubObjNINI.Configs("Randevou").Set("GoogleCalendarFirstTimeSync", False)
            PubObjDB = New DataWrk.cData With {.DBFace = New DataFace.Firebird_DBFace}
            If Not CBool(CallProgram("modPublicMethods", "CreateDBConnection")) Then Throw New InvalidOperationException("CreateDBConnection failed")
            For Each strStep As String In {"LoadGlobalPracticeInfo", "CreateUserRole", "CheckRemainingParams"}
                CallProgram("modMain", strStep)
            Next

            ' ProgressA is not run; the program holds the licence object it would have opened, here from
            ' an empty licence file of the test's own (nothing registered, nothing locked).
            strLicenseFile = Path.Combine(Path.GetTempPath(), "melderio-progman-" & Guid.NewGuid().ToString("N") & ".pak")
            File.WriteAllText(strLicenseFile, "<root />")
            PubLicense = New GenLib.cProgman
            PubLicense.OpenProgmanPak(strLicenseFile)
            ' What LoadProgmanData reads from a file without dates (it stops at the missing end date).
            PubLicense.PCID = PubLicense.getPCID()
            PubLicense.Owner = PubLicense.getOwner()
            PubLicense.ProductID = PubLicense.getProductID()

            ' Main after ProgressA.
            CallProgram("modMain", "CreatePubCollectionOfAsthenisObject")
            CallProgram("modMain", "ShowMDI")
            DevExpress.XtraGrid.Localization.GridLocalizer.Active = New cGridLocalizer
            DevExpress.Utils.Localization.XtraLocalizer(Of DevExpress.XtraScheduler.Localization.SchedulerStringId).Active = New cSchedulerLocalizer()
            DevExpress.XtraPrinting.Localization.PreviewLocalizer.Active = New cPrintPreviewLocalizer()
            CallProgram("modMain", "LoadStartupForms")
            CallProgram("modMain", "LoadPublicCollections")
            CallProgram("modMain", "StartAsyncServices")

            PubFrmMain.BeginInvoke(New Action(AddressOf evReady.Set))
            strPhase = "message loop"
            Application.Run()
            strPhase = "cleanup"
            Cleanup()
            strPhase = "Application.Exit"
            Application.Exit()
            strPhase = "ended"
        Catch ex As Exception
            exStart = If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex)
            Cleanup()
            evReady.Set()
        Finally
            If objWatchdog IsNot Nothing Then objWatchdog.Dispose()
        End Try
    End Sub

    ' Reads and closes the program's error boxes and message boxes, so that a test goes on (and
    ' fails with their text) instead of waiting for a click.
    Private Sub CloseErrorBoxes(ByVal sender As Object, ByVal e As EventArgs)
        dtLastTick = Now
        If blnEndLoop Then Application.ExitThread()
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If TypeOf frm Is GenLib.frmError Then
                AddError(String.Join(" / ", AllControls(frm).Select(Function(c) c.Text).Where(Function(s) s <> "")))
                frm.Close()
            ElseIf frm.GetType().Name = "MessageBoxForm" Then
                Dim objText As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                SyncLock Messages
                    Messages.Add(If(objText Is Nothing, frm.Text, CStr(objText.GetValue(frm))))
                End SyncLock
                Dim objYes As Button = If(AnswerYes, AllControls(frm).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Yes"), Nothing)
                If objYes IsNot Nothing Then
                    AnswerYes = False
                    objYes.PerformClick()
                Else
                    frm.Close()
                End If
            End If
        Next
    End Sub

    Public Shared Function AllControls(ByVal objParent As Control) As IEnumerable(Of Control)
        Return objParent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ' No screen opens at startup; each test opens its own from the menu.
    Public Shared Sub NoStartupScreens()
        PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False)
        PubObjNINI.Configs("Settings").Set("LoadAppointmentsOnStartup", False)
        PubObjNINI.Configs("Settings").Set("RecallsCheckAtStartup", False)
    End Sub

    ' A start that opens no patient list.
    Public Shared Function NoList() As Action
        Return Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False)
    End Function

    ' The control of that type and name under objParent.
    Public Shared Function Named(Of T As Control)(ByVal objParent As Control, ByVal strName As String) As T
        Return AllControls(objParent).OfType(Of T)().First(Function(c) c.Name = strName)
    End Function

    ' The button with that caption under objParent.
    Public Shared Function Button(ByVal objParent As Control, ByVal strText As String) As DevExpress.XtraEditors.SimpleButton
        Return AllControls(objParent).OfType(Of DevExpress.XtraEditors.SimpleButton)().First(Function(b) b.Text = strText)
    End Function

    ' Whether a grid cell under objParent holds objValue.
    Public Shared Function Shows(ByVal objParent As Control, ByVal objValue As Object) As Boolean
        Return AllControls(objParent).OfType(Of DataGridView)().SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).
            SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()).Any(Function(c) objValue.Equals(c.Value))
    End Function

    ' Waits until the form getForm finds is visible, and returns it.
    Public Shared Function Shown(Of T As Form)(ByVal s As MeldeRioSession, ByVal getForm As Func(Of T)) As T
        Dim frm As T = Nothing
        Assert.True(s.WaitFor(Function()
                                  frm = getForm()
                                  Return frm IsNot Nothing AndAlso frm.Visible
                              End Function), GetType(T).Name & " did not show: " & String.Join(" | ", s.Errors))
        Return frm
    End Function

    ' The first grid row under objParent (a window, or Nothing before it opens) with a cell that holds strText.
    Public Shared Function RowOf(ByVal objParent As Control, ByVal strText As String) As DataGridViewRow
        If objParent Is Nothing Then Return Nothing
        Return AllControls(objParent).OfType(Of DataGridView)().SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).
            FirstOrDefault(Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) strText.Equals(c.Value)))
    End Function

    ' The user opens the patient's card from the patient list (opened from the menu when it is not
    ' open): picks the patient's row and presses Show. The card makes the patient the selected one.
    Public Shared Function ShowPatient(ByVal s As MeldeRioSession, ByVal strEponimo As String) As frmAsthenis
        If s.OnUI(Function() PubFrmLstAstheneis Is Nothing OrElse PubFrmLstAstheneis.IsDisposed) Then s.Click("BarPatients")
        Assert.True(s.WaitFor(Function() RowOf(PubFrmLstAstheneis, strEponimo) IsNot Nothing), "The patient list does not show " & strEponimo & ": " & String.Join(" | ", s.Errors))
        s.Post(Sub()
                   Dim objRow As DataGridViewRow = RowOf(PubFrmLstAstheneis, strEponimo)
                   objRow.DataGridView.CurrentCell = objRow.Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                   Named(Of Button)(PubFrmLstAstheneis, "btnShow").PerformClick()
               End Sub)
        Return Shown(s, Function() PubFrmMain.MdiChildren.OfType(Of frmAsthenis)().FirstOrDefault(Function(f) Not f.IsDisposed))
    End Function

    ' The server's own user (firebird) writes the backups into strFolder, which melderio.sh makes
    ' group-writable for it (the all-users data folder is named after the running session's entry assembly).
    Public Shared Sub LetTheServerWrite(ByVal strFolder As String)
        Using objP As Process = Process.Start("install", "-d -g firebird -m 775 """ & strFolder & """")
            objP.WaitForExit()
        End Using
    End Sub

    ' The patient list refuses to close while it reloads; the user closes the program once it has.
    Public Shared Sub ListReady(ByVal s As MeldeRioSession)
        Assert.True(s.WaitFor(Function() Named(Of ctlListAstheneis)(PubFrmLstAstheneis, "CtlListAstheneis1").CtlReady))
    End Sub

    ' The strip item that the bar stand-in made for a bar item, as the user reaches it: menus are
    ' opened (which fills them) on the way down and closed again.
    Public Shared Function FindBarStripItem(ByVal frm As Form, ByVal strItemName As String) As ToolStripItem
        For Each objStrip As ToolStrip In AllControls(frm).OfType(Of ToolStrip)()
            Dim t As ToolStripItem = FindIn(objStrip.Items, strItemName)
            If t IsNot Nothing Then Return t
        Next
        Return Nothing
    End Function

    Private Shared Function FindIn(ByVal objItems As ToolStripItemCollection, ByVal strItemName As String) As ToolStripItem
        For Each t As ToolStripItem In objItems.Cast(Of ToolStripItem)().ToList()
            Dim objBarItem = TryCast(t.Tag, DevExpress.XtraBars.BarItem)
            If objBarItem Is Nothing Then Continue For
            If objBarItem.Name = strItemName Then Return t
            Dim objDrop = TryCast(t, ToolStripDropDownItem)
            If objDrop Is Nothing Then Continue For
            objDrop.ShowDropDown()
            Dim objFound As ToolStripItem = FindIn(objDrop.DropDownItems, strItemName)
            objDrop.HideDropDown()
            If objFound IsNot Nothing Then Return objFound
        Next
        Return Nothing
    End Function

    ' Closes the main window as the user does and waits for the message loop to end.
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If objThread.IsAlive AndAlso PubFrmMain IsNot Nothing AndAlso Not PubFrmMain.IsDisposed Then
                ' A dialog that was just closed keeps its modal loop until the next window message (see CloseWindow).
                WaitFor(Function()
                            PubFrmMain.Invalidate()
                            Return Not InModalLoop()
                        End Function, 10)
                Post(Sub() PubFrmMain.Close())
            End If
            If Not objThread.Join(TimeSpan.FromSeconds(20)) Then
                Dim strOpen As String = String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name & " " & f.Name & If(f.Visible, " visible", "") & If(f.Enabled, "", " disabled") & If(f.Modal, " modal", ""))) &
                    "; UI thread in " & strPhase & ", watchdog last ran " & CInt((Now - dtLastTick).TotalSeconds) & " s ago"
                ' The loop is ended all the same (by the watchdog), so that the next session starts as a
                ' fresh process would.
                blnEndLoop = True
                objThread.Join(TimeSpan.FromSeconds(10))
                Throw New TimeoutException("Closing the main window did not end the program; open: " & strOpen & "; errors: " & String.Join(" | ", Errors) & "; messages: " & String.Join(" | ", Messages.Distinct()))
            End If
        Finally
            EndSession()
        End Try
    End Sub

    ' Puts back the settings file and the licence context, and removes the session's licence file.
    Private Sub EndSession()
        File.WriteAllBytes(strConfigFile, bytConfig)
        System.ComponentModel.LicenseManager.CurrentContext = objPreviousLicenseContext
        If strLicenseFile IsNot Nothing Then File.Delete(strLicenseFile)
    End Sub
End Class
