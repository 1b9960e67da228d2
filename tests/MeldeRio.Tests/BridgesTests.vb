Imports System.Diagnostics
' The bridge buttons of 014: a bridge's parameters take the patient's values in their
' placeholders, and launching starts the bridge program once per "|"-separated argument set.
Public Class BridgesTests

    ''' <summary>
    ''' FillParameters is expected to put the patient's values into every [.Name.] placeholder of
    ''' BridgeParameters, in place, leaving the text around them untouched.
    ''' </summary>
    <Fact>
    Public Sub FillParametersPutsThePatientIntoThePlaceholders()
        Dim bridge As New Bridges.cBridge With {.BridgeParameters = "/P:[.ID.],[.LastName.],[.FirstName.] [.PhoneNumber.] [.AMKA.]"}
        ' The assertion below fixes the argument order: [.ID.] takes the first argument "7",
        ' [.FirstName.] the second "John", [.LastName.] the third "Doe", [.PhoneNumber.] the
        ' fourth, and [.AMKA.] the tenth "05038012345".
        bridge.FillParameters("7", "John", "Doe", "2100000000", "", "", "", "/app", "1980-03-05", "05038012345", "Athens", "Street 1")
        Assert.Equal("/P:7,Doe,John 2100000000 05038012345", bridge.BridgeParameters)
    End Sub

    <Fact>
    Public Sub LaunchStartsTheBridgeProgramOncePerArgumentSet()
        ' On any runtime without the Mono.Runtime type the test returns at once and passes without
        ' launching anything.
        If Type.GetType("Mono.Runtime") Is Nothing Then Return ' the bridge program here is a shell script
        ' Each run gets a fresh folder, so calls.txt holds only the lines written by this run's
        ' launches.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "bridge-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim marker As String = Path.Combine(folder, "calls.txt")
        Dim script As String = Path.Combine(folder, "viewer.sh")
        ' Each time the script runs, it appends its first argument to calls.txt as one line.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & marker & "'" & vbLf)
        ' The script's execute bit must be set before the launch below, so the test waits for
        ' chmod to exit.
        Process.Start("chmod", "+x """ & script & """").WaitForExit()

        ' The three "|"-separated sets are "first", " " and "second". The assertion expects
        ' exactly two lines, so the blank set must not start the program.
        Dim bridge As New Bridges.cBridge With {.BridgeApplication = "[.AppPath.]/viewer.sh", .BridgeParameters = "first| |second"}
        ' Only the returned process is waited for. The other launch may still be writing, so the
        ' loop below polls for both lines.
        bridge.LaunchBridgeApplication(folder).WaitForExit()
        ' The loop polls up to 100 times, 100 ms apart, which gives the two calls about 10 seconds
        ' to finish.
        For i As Integer = 1 To 100
            If File.Exists(marker) AndAlso File.ReadAllLines(marker).Length = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The lines are sorted before comparing, because the two launches may finish in either
        ' order.
        Assert.Equal({"first", "second"}, File.ReadAllLines(marker).OrderBy(Function(s) s).ToArray())
        Directory.Delete(folder, True)
    End Sub
End Class
