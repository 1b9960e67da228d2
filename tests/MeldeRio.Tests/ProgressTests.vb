Imports System.Diagnostics
Imports System.Reflection

' Progress.exe (025) as MeldeRio starts it: "/lang <culture> [/timeout <ms>] /showmarquee"; it shows
' its marquee until MeldeRio kills it, or until its timeout closes it.
Public Class ProgressTests

    ''' <summary>
    ''' Finds the Progress executable through the loaded assembly's CodeBase URI. Under Mono it is
    ''' passed to mono with its path quoted; elsewhere it is started directly. With UseShellExecute
    ''' False, Process.Start runs FileName itself.
    ''' </summary>
    Private Shared Function StartProgress(args As String) As Process
        Dim exe As String = New Uri(Assembly.Load("Progress").CodeBase).LocalPath
        Dim info As New ProcessStartInfo With {.UseShellExecute = False}
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            info.FileName = "mono"
            info.Arguments = """" & exe & """ " & args
        Else
            info.FileName = exe
            info.Arguments = args
        End If
        Return Process.Start(info)
    End Function

    <Fact>
    Public Sub ShowsTheMarqueeUntilItIsEnded()
        Using p As Process = StartProgress("/lang el-GR /showmarquee")
            ' Without /timeout, the process must still be running after three seconds. It is then
            ' killed and must end within ten.
            Assert.False(p.WaitForExit(3000))
            p.Kill()
            Assert.True(p.WaitForExit(10000))
        End Using
    End Sub

    <Fact>
    Public Sub ClosesItselfWhenTheTimeoutPasses()
        ' With a 1500 ms timeout, it must end by itself within a minute and report exit code 0.
        Using p As Process = StartProgress("/lang en-US /timeout 1500 /showmarquee")
            Assert.True(p.WaitForExit(60000))
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub ReadsTheArgumentsIntoTheForm()
        ' CreateForm switches the thread's UI culture, as the first assertion shows, so the old
        ' culture is put back in Finally for the tests that run after.
        Dim ui As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            Using frm As Progress.frmWorkingMarquee = Progress.modMain.CreateForm({"/lang", "en-US", "/timeout", "180000", "/showmarquee"})
                Assert.Equal("en-US", Threading.Thread.CurrentThread.CurrentUICulture.Name)
                ' tmrTimeout is not public, so it is read by reflection. Its Interval must equal
                ' the /timeout value, and it must already be enabled.
                Dim timer As Windows.Forms.Timer = CType(GetType(Progress.frmWorkingMarquee).GetProperty("tmrTimeout", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), Windows.Forms.Timer)
                Assert.Equal(180000, timer.Interval)
                Assert.True(timer.Enabled)
                Assert.Equal("Please wait...", frm.Text)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentUICulture = ui
        End Try
    End Sub
End Class
