Imports System.Reflection

' The launcher job: Start.exe reads Start.xms beside it and starts the program it names,
' or the new version's program when the update flag is set.
Public Class StartTests

    ''' <summary>
    ''' Each subfolder gets a shell script that writes its own folder name into the marker file, and
    ''' Start.xms points the normal run at app and the update at new, with the given flag.
    ''' </summary>
    Private Shared Sub RunLauncher(flag As String, marker As String)
        Dim startAsm As Assembly = Assembly.Load("Start")
        Dim folder As String = Path.GetDirectoryName(New Uri(startAsm.CodeBase).LocalPath)
        For Each sub_ As String In {"app", "new"}
            Directory.CreateDirectory(Path.Combine(folder, sub_))
            Dim script As String = Path.Combine(folder, sub_, "run.sh")
            File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo " & sub_ & " > '" & marker & "'" & vbLf)
            Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Next
        File.WriteAllText(Path.Combine(folder, "Start.xms"),
            "<root><Run><Directory EXEPath=""app"" EXEFilename=""run.sh""/></Run>" &
            "<Update><NewVersion Flag=""" & flag & """ EXEPath=""new"" EXEFilename=""run.sh""/></Update></root>")
        ' The launcher's Main runs in this process through reflection, as a shared method with no
        ' arguments.
        startAsm.GetType("Start.modMain").GetMethod("Main").Invoke(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The script runs in another process, so this polls up to 100 times, 100 ms apart (about ten
    ''' seconds), and returns an empty string if nothing was written.
    ''' </summary>
    Private Shared Function WaitForMarker(marker As String) As String
        For i As Integer = 1 To 100
            If File.Exists(marker) AndAlso File.ReadAllText(marker).Trim <> "" Then Return File.ReadAllText(marker).Trim
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    <Theory>
    <InlineData("False", "app")>
    <InlineData("True", "new")>
    Public Sub LauncherStartsTheProgramTheSettingsName(flag As String, expected As String)
        ' A new temp path for each run, so a marker left by an earlier run cannot satisfy the
        ' check.
        Dim marker As String = Path.Combine(Path.GetTempPath(), "start-test-" & Guid.NewGuid.ToString("N"))
        RunLauncher(flag, marker)
        Assert.Equal(expected, WaitForMarker(marker))
        File.Delete(marker)
    End Sub
End Class
