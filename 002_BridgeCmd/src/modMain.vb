' Reads the command line, picks a bridge by its first argument, and passes patient data to an
' external program in one of three ways. The first launches a program and feeds it commands
' through a window message. The second rewrites an INI file and then launches a program. The third
' writes a semicolon-delimited patient file. Each bridge reads its own positional arguments
' straight from My.Application.CommandLineArgs, so argument order is fixed per bridge.
' WairForApplication waits for a launched process, and ConvertToGreeklish and NoSemi clean text
' before it is written.
Imports System.Threading
Imports System.Text
Imports System.IO
Imports Nini.Config
Module modMain

  Sub Main()
    Try
      AcceptCommandLineParams()
    Catch ex As Exception
      MessageBox.Show(ex.ToString, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Try
  End Sub

  Private Sub AcceptCommandLineParams()
    Try
      ' With no arguments it only beeps and returns.
      If My.Application.CommandLineArgs.Count = 0 Then
        Beep()
        Exit Sub
      End If
      ' Drops the first character (the leading dash), so "-OQV" becomes "OQV"; lowercasing then
      ' makes the match case-insensitive. A name that matches no case does nothing and the program
      ' ends.
      Dim strBridge = My.Application.CommandLineArgs(0).Substring(1)

      Select Case strBridge.ToLower
        Case "owandyquickvision", "oqv"
          OwandyQuickVisionBridge()
        Case "visiodentimaging", "vi"
          VisiodentImagingBridge()
        Case "dbswin"
          DBSWinBridge()
        Case "help", "?"
          Dim sb As New StringBuilder
          sb.Append("Using: BridgeCmd.exe [-bridge string]" & vbCrLf & vbCrLf)
          sb.Append("Parameters:" & vbCrLf)
          sb.Append("-OwandyQuickVision or OQV--------------------Owandy Quickvision Bridge" & vbCrLf)
          sb.Append("Example: -OwandyQuickVision c:\Juliew\mj32.exe /P:[.ID.],[.LastName.],[.FirstName.]" & vbNewLine & vbNewLine)
          sb.Append("-VidiodentImaging or VI----------------------Visiodent Imaging Bridge" & vbCrLf)
          sb.Append("Example: -vidiodentimaging ""C:\RSVImaging\RSV-Imaging.exe"" ""C:\Windows\Athena.ini"" [.ID.] ""[.LastName.]"" ""[.FirstName.]""" & vbCrLf)
          sb.Append(vbNewLine)
          sb.Append("Copyright ©  2021 ELVOVEX - http://www.vendor.example" & vbNewLine)
          ' After the usage box, End terminates the process at once.
          MessageBox.Show(sb.ToString, My.Application.Info.AssemblyName & " v" & My.Application.Info.Version.ToString)
          End
      End Select

    Catch ex As Exception
      MessageBox.Show(ex.ToString, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Try
  End Sub


  Private Sub OwandyQuickVisionBridge()
    ' Positional arguments: 1 program path, 2 pipe-separated commands, 3 startup timeout in
    ' milliseconds, 4 errors allowed while polling, 5 extra wait in milliseconds after a fresh
    ' launch, 6 optional text placed before /LINK.
    Dim strMjPath = My.Application.CommandLineArgs(1)  'E:\Owandy\MjPro_v9.09\Mj32.EXE
    Dim strCommand = My.Application.CommandLineArgs(2)
    Dim strStartupAction = My.Application.CommandLineArgs(3)


    Dim timeOutStart, timeOutKey, extraTimeSleep As String
    timeOutKey = My.Application.CommandLineArgs(4)
    timeOutStart = My.Application.CommandLineArgs(5)
    Dim nCounter As Integer = 0


    If My.Application.CommandLineArgs.Count > 6 Then
      extraTimeSleep = My.Application.CommandLineArgs(6)
    Else
      ' Without a seventh argument the launch arguments become "C /LINK".
      extraTimeSleep = "C"
    End If

    Dim thisProc As New Process()
    Dim thisInfo As New ProcessStartInfo

    thisInfo.FileName = strMjPath
    thisInfo.WindowStyle = ProcessWindowStyle.Normal
    thisInfo.UseShellExecute = True
    thisInfo.Arguments = String.Format("{0} /LINK", extraTimeSleep)

    ' Launches only when no mj32 process exists. For an instance that is already running, nCounter
    ' stays 0, so the wait below adds no extra sleep.
    If Process.GetProcessesByName("mj32").GetLength(0) < 1 Then
      nCounter = CInt(timeOutStart)
      thisProc = Process.Start(thisInfo)
    End If
    WairForApplication("mj32", CInt(strStartupAction), CInt(timeOutKey), nCounter)


    ' Each non-blank piece is sent separately and in order to the window of class MjLinkWndClass;
    ' "A||B" sends A, then B.
    Dim strCommands() As String = strCommand.Split("|"c)
    For Each strCmd In strCommands
      If strCmd.Trim = "" Then Continue For

      modUnmanaged.ExecCmd(strCmd, "MjLinkWndClass")
    Next

  End Sub

  Private Sub VisiodentImagingBridge()
    Dim strExe = My.Application.CommandLineArgs(1) '"c:\Program Files\Gendex Imaging\Gendex.exe" 
    Dim strIniFileName = My.Application.CommandLineArgs(2) 'c:\windows\gendex.ini
    Dim strId = My.Application.CommandLineArgs(3) '[.ID.]
    Dim strName As String
    ' With more than five arguments, last and first names arrive separately and are joined with a
    ' space; otherwise argument 4 is used as the whole name.
    If (My.Application.CommandLineArgs.Count > 5) Then
      strName = String.Format("{0} {1}", My.Application.CommandLineArgs(4), My.Application.CommandLineArgs(5))  '[LastName] [FirstName]
    Else
      strName = My.Application.CommandLineArgs(4)
    End If


    ' Sets Number and Name under PATIENT and rewrites the whole file as UTF-16. The writer is
    ' closed before the program is launched.
    Dim iniSource As New IniConfigSource(strIniFileName)
    iniSource.Configs("PATIENT").Set("Number", strId)
    iniSource.Configs("PATIENT").Set("Name", strName)

    Dim sw As StreamWriter = New StreamWriter(strIniFileName, False, Encoding.Unicode)
    iniSource.Save(sw)
    sw.Close()

    sw = Nothing
    iniSource = Nothing

    Dim thisProc As New Process()
    Dim thisInfo As New ProcessStartInfo

    thisInfo.FileName = strExe
    thisInfo.WindowStyle = ProcessWindowStyle.Normal
    thisInfo.UseShellExecute = True

    thisProc = Process.Start(thisInfo)


  End Sub

  Private Sub DBSWinBridge()
    Dim strPatientsPath, strLastName, strfirstName, strBirthday, strHomeTel, strMobile, strEmail, strExtra As String
    Dim bWriteAsGreeklish As Boolean

    strPatientsPath = My.Application.CommandLineArgs(1)
    ' Argument 2 must be exactly "greeklish" (case-sensitive) to transliterate. It is followed by
    ' last name, first name, birthday, email, mobile, home phone and extra.
    bWriteAsGreeklish = (My.Application.CommandLineArgs(2) = "greeklish")
    strLastName = My.Application.CommandLineArgs(3)
    strfirstName = My.Application.CommandLineArgs(4)
    strBirthday = My.Application.CommandLineArgs(5)
    strEmail = My.Application.CommandLineArgs(6)
    strMobile = My.Application.CommandLineArgs(7)
    strHomeTel = My.Application.CommandLineArgs(8)
    strExtra = My.Application.CommandLineArgs(9)

    'To d.M.yyyy

    strLastName = IIf(bWriteAsGreeklish, ConvertToGreeklish(New StringBuilder(strLastName)), strLastName)
    strfirstName = IIf(bWriteAsGreeklish, ConvertToGreeklish(New StringBuilder(strfirstName)), strfirstName)
    strMobile = IIf(bWriteAsGreeklish, ConvertToGreeklish(New StringBuilder(strMobile)), strMobile)
    strHomeTel = IIf(bWriteAsGreeklish, ConvertToGreeklish(New StringBuilder(strHomeTel)), strHomeTel)


    ' Overwrites the file with one line of seven fields, each followed by a semicolon. NoSemi
    ' strips semicolons from the text fields so they cannot split a field. Only names and phones
    ' were transliterated above. The birthday is parsed with the current culture and rewritten as
    ' d.M.yyyy, so 1980-03-07 becomes 7.3.1980.
    Using sw As StreamWriter = New StreamWriter(strPatientsPath, False)
      sw.Write(NoSemi(strLastName) & ";")
      sw.Write(NoSemi(strfirstName) & ";")
      sw.Write(String.Format("{0:d.M.yyyy}", Date.Parse(strBirthday)) & ";")
      sw.Write(NoSemi(strEmail) & ";")
      sw.Write(NoSemi(strMobile) & ";")
      sw.Write(NoSemi(strHomeTel) & ";")
      sw.Write(NoSemi(strExtra) & ";")
    End Using
  End Sub

  ''' <summary>
  ''' Polls every 50 ms until a process named strAppName exists, then sleeps plusTime ms. The
  ''' timeout counts from the first call and is not reset by retries; on timeout it shows a message
  ''' and returns. An ArgumentException is retried after 500 ms until errorsAllowed errors have
  ''' occurred, and 0 or 1 stops at the first. Any other exception is shown and ends the wait.
  ''' </summary>
  Sub WairForApplication(ByVal strAppName As String, ByVal timeout As Integer, ByVal errorsAllowed As Integer, ByVal plusTime As Integer)
    Dim thisTime As DateTime = DateTime.Now
    Dim errorcounter As Integer = 0 ' Counts errors
    Do ' Until success
      Try
        Do While Process.GetProcessesByName(strAppName).GetLength(0) < 1 ' Wait until it's running
          System.Threading.Thread.Sleep(50)
          If DateTime.Now.Subtract(thisTime).TotalMilliseconds > timeout Then

            MsgBox("Timeout")
            Exit Sub
          End If

        Loop
        System.Threading.Thread.Sleep(plusTime)
        Exit Do ' Success
      Catch ex As ArgumentException
        errorcounter += 1
        If errorcounter >= errorsAllowed Then ' Too many errors
          MsgBox(ex.ToString)

          Exit Do
        End If
        System.Threading.Thread.Sleep(500)
      Catch ex2 As Exception ' Other error - get out
        MsgBox(ex2.ToString)
        Exit Do
      End Try
    Loop
  End Sub

  Private Function NoSemi(ByVal strIN As String) As String
    Dim strOUT As String
    strOUT = strIN.Replace(";", "")
    Return strOUT
  End Function

  ''' <summary>
  ''' Applies the pairs in listed order to the whole text: spaces are removed, entries are split on
  ''' commas, then each "greek|latin" pair is replaced everywhere. The two-letter ου forms come
  ''' first so they become "ou" rather than "oy" from the later single-letter υ rule.
  ''' </summary>
  Private Function ConvertToGreeklish(ByVal strIn As StringBuilder) As String
    Dim map As String = "Ου|Ou, Ού|Ou, ου|ou, ού|ou, α|a, β|v, γ|g, δ|d, ε|e, ζ|z, η|i, θ|th, ι|i, κ|k, λ|l, μ|m, ν|n, ξ|ks, ο|o, π|p, ρ|r, σ|s, τ|t, υ|y, φ|f, χ|x, ψ|ps, ω|w, ά|a, έ|e, ί|i, ή|i, ό|o, ύ|y, ώ|w, Α|A, Β|B, Γ|G, Δ|D, Ε|E, Ζ|Z, Η|H, Θ|TH, Ι|I, Κ|K, Λ|L, Μ|M, Ν|N, Ξ|KS, Ο|O, Π|P, Ρ|R, Σ|S, Τ|T, Υ|Y, Φ|F, Χ|X, Ψ|PS, Ω|W, ς|s, Ά|a, Έ|`E, Ή|`H, Ί|`I, Ό|`O, Ύ|`Y, Ώ|`W, ϊ|i, ΐ|i"
    map = map.Replace(" ", "")

    Dim pieces As String() = map.Split(",".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
    Dim map2 As String()
    For Each s As String In pieces
      map2 = s.Split("|".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
      strIn = strIn.Replace(map2(0), map2(1))
    Next
    ConvertToGreeklish = strIn.ToString


  End Function

End Module
