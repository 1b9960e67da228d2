' Switches the application to a newly delivered version. It reads the current and new executable
' locations from the start settings and opens the new version's bundled Firebird database. When
' the configuration names a remote database, it also opens that one. It runs update SQL scripts
' against these databases and then rewrites the settings so the new version becomes the one that
' runs. The remote database is scripted only when its data version is older than the running
' program and this connection is its sole active user. The Finally block closes both connections
' and releases the status form.
Option Strict Off
Option Explicit On 
Imports System.IO

Public Class cUpdater
    'Form-Control for status
    Private PubfrmStatus As Updater.frmStatus

    ''' <summary>
    ''' ManyConnectedUsers means the remote update was abandoned before any script ran or any
    ''' setting changed.
    ''' </summary>
    Public Enum UpdaterResult
        Successful
        ManyConnectedUsers
    End Enum


    ''' <summary>
    ''' ObjNINI must hold a Database config whose Connectionstring is a format with placeholders {0}
    ''' host, {1} database path and {2} a flag. The new version's files are expected under
    ''' RootDir\&lt;NewVersion EXEPath&gt;.
    ''' </summary>
    Public Function UpdateFireBird(ByRef StartXML As GenLib.cINI_XML, ByVal RootDir As DirectoryInfo, ByRef ObjNINI As Nini.Config.XmlConfigSource, ByVal PleaseWaitProcess As Process) As UpdaterResult
        Dim LocalData As New DataWrk.cData
        Dim RemoteData As New DataWrk.cData

        Dim DBConnectString As String

        Try
            Dim DocFolder As DirectoryInfo
            Dim DbFile As FileInfo
            Dim GRTempEXEPath, GRTempEXEFileName As String
            Dim GREXEPath, GREXEFilename As String

            GREXEPath = StartXML.GetSetting("Run", "Directory", "EXEPath", "")
            GREXEFilename = StartXML.GetSetting("Run", "Directory", "EXEFilename", "")

            GRTempEXEPath = StartXML.GetSetting("Update", "NewVersion", "EXEPath", "")
            GRTempEXEFileName = StartXML.GetSetting("Update", "NewVersion", "EXEFilename", "")

            ' For example, RootDir C:\App and a NewVersion EXEPath of v2 give
            ' C:\App\v2\Data\Database.fdb.
            DocFolder = New DirectoryInfo(RootDir.FullName & "\" & GRTempEXEPath & "\Data")
            DbFile = New FileInfo(DocFolder.FullName & System.IO.Path.DirectorySeparatorChar & "Database.fdb")

            LocalData.DBFace = New DataFace.Firebird_DBFace

            ' The third format argument is 1 for this local connection and 0 for the remote one
            ' below.
            DBConnectString = String.Format(ObjNINI.Configs("Database").GetString("Connectionstring"), "localhost", DbFile.FullName, 1)

            LocalData.CreateConnection(DBConnectString, False)

            RemoteData.DBFace = New DataFace.Firebird_DBFace

            Dim UseRemoteDB As Boolean
            Dim DBCanBeUpdated As Boolean

            UseRemoteDB = False
            DBCanBeUpdated = False

            ' Any DatabaseLocation other than "local" (the default when the key is missing)
            ' enables the remote path.
            If ObjNINI.Configs("Database").GetString("DatabaseLocation", "local") <> "local" Then
                UseRemoteDB = True
            End If

            If UseRemoteDB = True Then
                Dim someHost As String
                Dim someRemotePath As String
                Dim DBAppVersion As Version
                Dim DBAppDataVersion As Version

                someHost = ObjNINI.Configs("Database").GetString("DatabaseHost", "localhost")
                someRemotePath = ObjNINI.Configs("Database").GetString("DatabaseRemotePath", "")

                DBConnectString = String.Format(ObjNINI.Configs("Database").GetString("Connectionstring"), someHost, someRemotePath, 0)

                RemoteData.CreateConnection(DBConnectString, False)

                DBAppVersion = New Version 'Version of the Program
                DBAppDataVersion = New Version 'Database-Version

                ' If DBAppDataVersion is left as the empty Version created above, the comparison
                ' below treats the remote database as out of date.
                DataWrk.DataFunctions.CheckAppAndDBCompatibility(My.Application.Info.Version, RemoteData, DBAppVersion, DBAppDataVersion)

                If My.Application.Info.Version > DBAppDataVersion Then
                    'try to update DB , but only, if MY OWN connection is acrive, and nobody else....
                    Do
                        ' Restarts the wait process on each pass if it has ended.
                        If PleaseWaitProcess.HasExited = True Then
                            PleaseWaitProcess.Start()
                        End If
                        ' A count of exactly one is taken as this connection alone. While the user
                        ' answers Yes, the loop retries and shows the freshly queried count.
                        If RemoteData.DBFace.ActiveUsers(RemoteData).Count = 1 Then
                            DBCanBeUpdated = True
                            Exit Do
                        Else
                            PleaseWaitProcess.Kill()
                        End If
                    Loop Until MessageBox.Show(String.Format(rm.GetString("UPDATE_DATABASE_NOT_POSSIBLE_CONNECTED_USERS"), RemoteData.DBFace.ActiveUsers(RemoteData).Count), My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No

                    ' Returning here skips all scripts and settings changes, but Finally still
                    ' closes the connections.
                    If DBCanBeUpdated = False Then
                        Return UpdaterResult.ManyConnectedUsers
                    End If
                End If
            End If

            ' DoEvents between the long steps keeps the message loop and any open windows
            ' responsive.
            System.Windows.Forms.Application.DoEvents()

            'Try to update fix DB-Scripts
            If File.Exists(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), "UpdateSQLScript.sql")) Then
                ' The local database always gets the script. The remote one gets it only when
                ' DBCanBeUpdated was set by the user check above.
                LocalData.DBFace.ExecuteScript(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), "UpdateSQLScript.sql"), LocalData)
                If DBCanBeUpdated Then
                    RemoteData.DBFace.ExecuteScript(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), "UpdateSQLScript.sql"), RemoteData)
                End If
            End If

            System.Windows.Forms.Application.DoEvents()

            'Try to update language specific DB-Scripts
            If File.Exists(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), String.Format("UpdateSQLScript.{0}.sql", System.Threading.Thread.CurrentThread.CurrentUICulture.Name))) Then
                LocalData.DBFace.ExecuteScript(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), String.Format("UpdateSQLScript.{0}.sql", System.Threading.Thread.CurrentThread.CurrentUICulture.Name)), LocalData)
                If DBCanBeUpdated Then
                    RemoteData.DBFace.ExecuteScript(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), String.Format("UpdateSQLScript.{0}.sql", System.Threading.Thread.CurrentThread.CurrentUICulture.Name)), RemoteData)
                End If
            End If


            'ChangeIniSettings
            System.Windows.Forms.Application.DoEvents()

            ' The old run location must be saved before the Run entries below overwrite it.
            StartXML.WriteSetting("Update", "PreviousVersionPath", "EXEPath", GREXEPath)
            StartXML.WriteSetting("Update", "PreviousVersionPath", "EXEFilename", GREXEFilename)

            ' From here on the settings point at the new version's executable.
            StartXML.WriteSetting("Run", "Directory", "EXEPath", GRTempEXEPath)
            StartXML.WriteSetting("Run", "Directory", "EXEFilename", GRTempEXEFileName)

            StartXML.WriteSetting("Update", "NewVersion", "Flag", "False")

            ' Because StartXML is ByRef, this also clears the caller's variable.
            StartXML = Nothing

            Return UpdaterResult.Successful

        Catch ex As Exception
            Throw ex

        Finally
            'Dialog wieder auf "normal"  setzen
            If Not PubfrmStatus Is Nothing Then
                PubfrmStatus.TopMost = False
                PubfrmStatus.DisableFormClose = False
            End If

            ' Each connection is closed, then disposed. The Nothing checks cover connections that
            ' were never opened.
            If LocalData.Connection IsNot Nothing Then
                LocalData.CloseConnection()
                LocalData.Connection.Dispose()
            End If

            If RemoteData.Connection IsNot Nothing Then
                RemoteData.CloseConnection()
                RemoteData.Connection.Dispose()
            End If

        End Try


    End Function

    ''' <summary>
    ''' The status form is created lazily on the first message and is blocked from closing. Each
    ''' message is appended on a new line, and DoEvents lets it repaint.
    ''' </summary>
    Private Sub StatusMessage(ByVal sMessage As String)
        If PubfrmStatus Is Nothing Then
            PubfrmStatus = New Updater.frmStatus
            PubfrmStatus.DisableFormClose = True
            PubfrmStatus.Show()
        End If
        PubfrmStatus.txtStatus.AppendText(ControlChars.NewLine & sMessage)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Targets processes named "start" with an empty window title: it asks them to close, waits up
    ''' to 5000 ms, then kills them. Errors for one process are swallowed so the loop continues.
    ''' </summary>
    Private Sub KillStartexe()
        Try
            Dim localProcess As Process
            For Each localProcess In Process.GetProcessesByName("start")
                If localProcess.MainWindowTitle.Trim() = "" Then
                    Try
                        localProcess.CloseMainWindow()
                        localProcess.WaitForExit(5000)
                        localProcess.Kill()
                        localProcess.Dispose()
                    Catch exUnnerv As Exception
                    End Try
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

End Class
