Option Strict Off
Option Explicit On 
Imports System.IO

''' <summary>
''' Runs the update scripts of a newly installed version and switches the startup settings to it.
''' </summary>
Public Class cUpdater
    'Form-Control for status
    Private PubfrmStatus As Updater.frmStatus

    Public Enum UpdaterResult
        Successful
        ManyConnectedUsers
    End Enum


    ''' <summary>
    ''' Returns ManyConnectedUsers when the user stops waiting for other users to leave; then no
    ''' script runs and no setting changes.
    ''' </summary>
    Public Function UpdateFireBird(ByRef StartXML As GenLib.cINI_XML, ByVal RootDir As DirectoryInfo, ByRef ObjNINI As Nini.Config.XmlConfigSource, ByVal PleaseWaitProcess As Process) As UpdaterResult
        Dim ObjectData As New DataWrk.cData
        Dim ObjectData2 As New DataWrk.cData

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

            ' The local database is the copy in the new version's folder, e.g.
            ' RootDir\<EXEPath>\Data\Database.fdb.
            DocFolder = New DirectoryInfo(RootDir.FullName & "\" & GRTempEXEPath & "\Data")
            DbFile = New FileInfo(DocFolder.FullName & System.IO.Path.DirectorySeparatorChar & "Database.fdb")

            ObjectData.DBFace = New DataFace.Firebird_DBFace

            DBConnectString = String.Format(ObjNINI.Configs("Database").GetString("Connectionstring"), "localhost", DbFile.FullName, 1)

            ObjectData.CreateConnection(DBConnectString, False)

            ObjectData2.DBFace = New DataFace.Firebird_DBFace

            Dim UseRemoteDB As Boolean
            Dim DBCanBeUpdated As Boolean

            UseRemoteDB = False
            DBCanBeUpdated = False

            ' Any value other than exactly "local" selects the remote database; a missing key
            ' counts as local.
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

                ObjectData2.CreateConnection(DBConnectString, False)

                DBAppVersion = New Version 'Version of the Program
                DBAppDataVersion = New Version 'Database-Version

                DataWrk.DataFunctions.CheckAppAndDBCompatibility(My.Application.Info.Version, ObjectData2, DBAppVersion, DBAppDataVersion)

                ' The remote database is updated only when it is older than this program;
                ' otherwise the scripts run on the local database alone.
                If My.Application.Info.Version > DBAppDataVersion Then
                    'try to update DB , but only, if MY OWN connection is acrive, and nobody else....
                    Do
                        ' The wait process is ended before each question, so it is started again
                        ' for the next check.
                        If PleaseWaitProcess.HasExited = True Then
                            PleaseWaitProcess.Start()
                        End If
                        ' One active user is this updater's own connection opened above.
                        If ObjectData2.DBFace.ActiveUsers(ObjectData2).Count = 1 Then
                            DBCanBeUpdated = True
                            Exit Do
                        Else
                            PleaseWaitProcess.Kill()
                        End If
                    Loop Until MessageBox.Show(String.Format(rm.GetString("UPDATE_DATABASE_NOT_POSSIBLE_CONNECTED_USERS"), ObjectData2.DBFace.ActiveUsers(ObjectData2).Count), My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No

                    ' Reached with False only when the user answered No while other users were
                    ' still connected.
                    If DBCanBeUpdated = False Then
                        Return UpdaterResult.ManyConnectedUsers
                    End If
                End If
            End If

            System.Windows.Forms.Application.DoEvents()

            'Try to update fix DB-Scripts
            If File.Exists(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), "UpdateSQLScript.sql")) Then
                ' Each script runs on the local database first, and on the remote one only after
                ' the user check passed.
                ObjectData.DBFace.ExecuteScript(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), "UpdateSQLScript.sql"), ObjectData)
                If DBCanBeUpdated Then
                    ObjectData2.DBFace.ExecuteScript(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), "UpdateSQLScript.sql"), ObjectData2)
                End If
            End If

            System.Windows.Forms.Application.DoEvents()

            'Try to update language specific DB-Scripts
            If File.Exists(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), String.Format("UpdateSQLScript.{0}.sql", System.Threading.Thread.CurrentThread.CurrentUICulture.Name))) Then
                ObjectData.DBFace.ExecuteScript(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), String.Format("UpdateSQLScript.{0}.sql", System.Threading.Thread.CurrentThread.CurrentUICulture.Name)), ObjectData)
                If DBCanBeUpdated Then
                    ObjectData2.DBFace.ExecuteScript(Path.Combine(Path.Combine(RootDir.FullName, GRTempEXEPath), String.Format("UpdateSQLScript.{0}.sql", System.Threading.Thread.CurrentThread.CurrentUICulture.Name)), ObjectData2)
                End If
            End If


            'ChangeIniSettings
            System.Windows.Forms.Application.DoEvents()

            ' These are the values read at the start, so the version being replaced stays on
            ' record.
            StartXML.WriteSetting("Update", "PreviousVersionPath", "EXEPath", GREXEPath)
            StartXML.WriteSetting("Update", "PreviousVersionPath", "EXEFilename", GREXEFilename)

            StartXML.WriteSetting("Run", "Directory", "EXEPath", GRTempEXEPath)
            StartXML.WriteSetting("Run", "Directory", "EXEFilename", GRTempEXEFileName)

            ' Written only after all scripts succeeded; an exception in a script leaves the
            ' settings unchanged.
            StartXML.WriteSetting("Update", "NewVersion", "Flag", "False")

            ' StartXML is ByRef, so the caller's reference is cleared too.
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

            ' Runs on every exit, including the ManyConnectedUsers return and exceptions.
            If ObjectData.Connection IsNot Nothing Then
                ObjectData.CloseConnection()
                ObjectData.Connection.Dispose()
            End If

            If ObjectData2.Connection IsNot Nothing Then
                ObjectData2.CloseConnection()
                ObjectData2.Connection.Dispose()
            End If

        End Try


    End Function

    Private Sub StatusMessage(ByVal sMessage As String)
        ' The status form is created on the first message and cannot be closed until the update
        ' finishes.
        If PubfrmStatus Is Nothing Then
            PubfrmStatus = New Updater.frmStatus
            PubfrmStatus.DisableFormClose = True
            PubfrmStatus.Show()
        End If
        PubfrmStatus.txtStatus.AppendText(ControlChars.NewLine & sMessage)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub KillStartexe()
        Try
            Dim localProcess As New Process()
            For Each localProcess In Process.GetProcessesByName("start")
                If localProcess.MainWindowTitle.Trim() = "" Then
                    Try
                        localProcess.Close()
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
