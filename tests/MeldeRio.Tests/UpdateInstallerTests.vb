Imports System.Diagnostics
Imports System.Reflection

' UpdateInstaller.exe (027) copies a new version beside the running one and marks it in Start.xms
' for the next start; exit code 0 means done.
Public Class UpdateInstallerTests

    <Fact>
    Public Sub CopiesTheNewVersionAndMarksItInStartXms()
        Dim root As String = Path.Combine(Path.GetTempPath(), "inst-" & Guid.NewGuid.ToString("N"))
        Dim source As String = Path.Combine(root, "Update", "2.0.0.0")
        Directory.CreateDirectory(Path.Combine(source, "Data"))
        File.WriteAllText(Path.Combine(source, "MeldeRio.exe"), "new build")
        File.WriteAllText(Path.Combine(source, "Data", "Eortologio.el.xml"), "<DSEortologio />")
        Dim install As String = Path.Combine(root, "Install")
        Directory.CreateDirectory(Path.Combine(install, "1.0.0.0"))
        File.WriteAllText(Path.Combine(install, "Start.xms"), "<?xml version=""1.0"" encoding=""utf-8""?><root><Run><Directory EXEPath=""1.0.0.0"" EXEFilename=""MeldeRio.exe"" /></Run></root>")

        Assert.Equal(0, RunInstaller(source, Path.Combine(install, "2.0.0.0")))

        Assert.Equal("new build", File.ReadAllText(Path.Combine(install, "2.0.0.0", "MeldeRio.exe")))
        Assert.True(File.Exists(Path.Combine(install, "2.0.0.0", "Data", "Eortologio.el.xml")))
        Dim startXml As New GenLib.cINI_XML(Path.Combine(install, "Start.xms"))
        Assert.Equal("True", startXml.GetSetting("Update", "NewVersion", "Flag", ""))
        Assert.Equal("2.0.0.0", startXml.GetSetting("Update", "NewVersion", "EXEPath", ""))
        Assert.Equal("MeldeRio.exe", startXml.GetSetting("Update", "NewVersion", "EXEFilename", ""))
        Assert.Equal("1.0.0.0", startXml.GetSetting("Run", "Directory", "EXEPath", ""))
        Directory.Delete(root, True)
    End Sub

    ' A copy that fails reports an error (-1), which the updater tells apart from a user's cancel (1).
    <Fact>
    Public Sub AMissingNewVersionFolderEndsWithTheErrorCode()
        Dim root As String = Path.Combine(Path.GetTempPath(), "inst-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "Install"))
        ' Compared on the low byte, the whole status that a Unix process returns.
        Assert.Equal(-1 And &HFF, RunInstaller(Path.Combine(root, "Update", "2.0.0.0"), Path.Combine(root, "Install", "2.0.0.0")) And &HFF)
        Directory.Delete(root, True)
    End Sub

    ' Runs UpdateInstaller.exe for version 2.0.0.0 of MeldeRio.exe and returns its exit code.
    Private Function RunInstaller(source As String, destination As String) As Integer
        Dim exe As String = New Uri(Assembly.Load("UpdateInstaller").CodeBase).LocalPath
        Dim args As String = String.Format("/lang en-US /sourcepath ""{0}"" /destinationpath ""{1}"" /newversion 2.0.0.0 /assemblyname MeldeRio.exe",
                                           source, destination)
        Dim info As New ProcessStartInfo With {.UseShellExecute = False}
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            info.FileName = "mono"
            info.Arguments = """" & exe & """ " & args
        Else
            info.FileName = exe
            info.Arguments = args
        End If
        Using p As Process = Process.Start(info)
            Assert.True(p.WaitForExit(60000))
            Return p.ExitCode
        End Using
    End Function
End Class
