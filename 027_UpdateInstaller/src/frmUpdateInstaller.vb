''' <summary>
''' Copies the update's source folder over the destination folder on a thread-pool thread, then
''' records the new version in Start.xms and sets the process exit code. DoUpdate hands the work to
''' DoUpdateNewThread through a delegate's BeginInvoke. Success and failure both post
''' Application.Exit back to the form's thread. It reads the paths and options that modMain fills
''' from the command line, so those must be set before DoUpdate is called.
''' </summary>
Public Class frmUpdateInstaller

    ''' <summary>
    ''' Set on the worker thread after a complete copy; FormClosed reads it to tell a finished
    ''' update from a cancel.
    ''' </summary>
    Dim UpdateOk As Boolean = False

    Private Sub frmUpdateInstaller_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Any close before a successful update counts as a user cancel, unless an error was reported.
        If UpdateOk = False AndAlso Environment.ExitCode <> -1 Then
            Environment.ExitCode = 1
        End If
        Application.Exit()
    End Sub

    Public Sub DoUpdate()
        Dim d As New DoUpdateDlg(AddressOf Me.DoUpdateNewThread)
        ' BeginInvoke runs DoUpdateNewThread on a thread-pool thread and returns at once, so the
        ' form keeps processing messages.
        d.BeginInvoke(Nothing, Nothing)
    End Sub

    Private Sub DoUpdateNewThread()
        Try


            ' The final True overwrites existing files; an unset path throws here and ends with
            ' exit code -1.
            My.Computer.FileSystem.CopyDirectory(pSourcePath.FullName, pDestinationPath.FullName, True)
            ChangeStartXML()

            UpdateOk = True
            Environment.ExitCode = 0
            ' Application.Exit is posted to the form's thread rather than called from this worker
            ' thread.
            Me.BeginInvoke(New MethodInvoker(AddressOf Application.Exit))

        Catch ex As Exception
            Environment.ExitCode = -1
            If pShowErrors = True Then MessageBox.Show(ex.ToString)
            Me.BeginInvoke(New MethodInvoker(AddressOf Application.Exit))
        End Try
    End Sub

    Private Sub ChangeStartXML()
        ' Start.xms is only written when both values were given; otherwise the copy alone counts
        ' as success.
        If pNewVersion.Trim <> "" And pAssemblyName.Trim <> "" Then
            Dim uFile As New GenLib.cFilesAndPaths
            ' Start.xms sits in the destination's parent, so for a destination App\v2 it is
            ' App\Start.xms with EXEPath "v2".
            Dim uStartXml As New GenLib.cINI_XML(System.IO.Path.Combine(pDestinationPath.Parent.FullName, "Start.xms"))
            uStartXml.WriteSetting("Update", "NewVersion", "EXEPath", pDestinationPath.Name)
            uStartXml.WriteSetting("Update", "NewVersion", "EXEFilename", pAssemblyName)
            uStartXml.WriteSetting("Update", "NewVersion", "Flag", "True")
            uStartXml.WriteSetting("Update", "NewVersion", "Version", pNewVersion)
            uStartXml = Nothing
        End If
    End Sub

    Private Delegate Sub DoUpdateDlg()

End Class
