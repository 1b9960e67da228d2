Imports System.Diagnostics
Imports System.Reflection
Imports System.Text

' The BridgeCmd jobs: -dbswin writes the patient as one line of fields for DBSWin; -vi writes the
' patient's number and name into the viewer's INI file (through Nini's IniConfigSource) and starts
' the viewer.
Public Class BridgeCmdTests

    Private Shared Function RunBridgeCmd(ParamArray args As String()) As Integer
        ' Locates the BridgeCmd executable through the local path of its loaded assembly's
        ' CodeBase.
        Dim exe As String = New Uri(Assembly.Load("BridgeCmd").CodeBase).LocalPath
        ' Each argument is wrapped in double quotes so that values with spaces reach the program
        ' as one argument.
        Dim quoted As String = String.Join(" ", args.Select(Function(a) """" & a & """"))
        Dim info As New ProcessStartInfo With {.UseShellExecute = False}
        ' Under Mono the executable is run through the mono host; otherwise it is started
        ' directly.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            info.FileName = "mono"
            info.Arguments = """" & exe & """ " & quoted
        Else
            info.FileName = exe
            info.Arguments = quoted
        End If
        Using p As Process = Process.Start(info)
            ' Waits up to 60000 ms. On timeout the process is killed and -1 is returned, which
            ' fails the tests' check for exit code 0.
            If Not p.WaitForExit(60000) Then p.Kill() : Return -1
            Return p.ExitCode
        End Using
    End Function

    <Fact>
    Public Sub DBSWinBridgeWritesThePatientLineInGreeklish()
        Dim target As String = Path.Combine(Path.GetTempPath(), "dbswin-" & Guid.NewGuid.ToString("N") & ".txt")
        Assert.Equal(0, RunBridgeCmd("-dbswin", target, "greeklish", "Παπαδόπουλος", "Γιώργος", "1980-03-05",
                                     "p@mail.example", "6900000000", "2100000000", "note;1"))
        ' Names are transliterated, the date 1980-03-05 becomes 5.3.1980 with no leading zeros,
        ' the semicolon in "note;1" is dropped so it cannot split a field, and the line ends with
        ' a semicolon.
        Assert.Equal("Papadopoulos;Giwrgos;5.3.1980;p@mail.example;6900000000;2100000000;note1;", File.ReadAllText(target))
        File.Delete(target)
    End Sub

    <Fact>
    Public Sub DBSWinBridgeWritesANameBeginningWithOuInGreeklish()
        Dim target As String = Path.Combine(Path.GetTempPath(), "dbswin-" & Guid.NewGuid.ToString("N") & ".txt")
        ' Checks that a leading "Ου" becomes "Ou".
        Assert.Equal(0, RunBridgeCmd("-dbswin", target, "greeklish", "Ουζουνίδης", "Ουρανία", "1980-03-05", "o@mail.example", "1", "2", "x"))
        Assert.Equal("Ouzounidis;Ourania;5.3.1980;o@mail.example;1;2;x;", File.ReadAllText(target))
        File.Delete(target)
    End Sub

    <Fact>
    Public Sub VisiodentBridgeWritesThePatientIntoTheViewersIniFile()
        Dim ini As String = Path.Combine(Path.GetTempPath(), "athena-" & Guid.NewGuid.ToString("N") & ".ini")
        File.WriteAllText(ini, "; viewer settings" & vbCrLf & "[PATIENT]" & vbCrLf & "Number=1" & vbCrLf & "Name=Old" & vbCrLf &
                               "Age=40" & vbCrLf & "[VIEW]" & vbCrLf & "Zoom=2" & vbCrLf)
        ' The viewer is a program that exits at once with success, so starting it does not hold
        ' the bridge.
        Dim viewer As String = If(Type.GetType("Mono.Runtime") IsNot Nothing, "/bin/true", Path.Combine(Environment.SystemDirectory, "hostname.exe"))
        Assert.Equal(0, RunBridgeCmd("-vi", viewer, ini, "42", "Doe", "John"))
        ' The test expects the bridge to rewrite the INI file as UTF-16.
        Dim lines As String() = File.ReadAllLines(ini, Encoding.Unicode)
        ' Only Number and Name change, with Name set to surname then first name. The comment, the
        ' other key and the other section keep their places.
        Assert.Equal({"; viewer settings", "[PATIENT]", "Number=42", "Name=Doe John", "Age=40", "[VIEW]", "Zoom=2"}, lines)
        File.Delete(ini)
    End Sub
End Class
