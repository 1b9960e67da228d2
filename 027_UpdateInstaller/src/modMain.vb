''' <summary>
''' Holds the settings shared with frmUpdateInstaller and the entry point that fills them. Main
''' reads each command-line switch plus the argument after it. It then shows the form, starts the
''' update and runs a message loop without a main form until the form calls Application.Exit.
''' ExitCode starts at -2 and is replaced with -1, 0 or 1 depending on how the run ends.
''' </summary>
Module modMain

    Public pLang As String
    Public pSourcePath As System.IO.DirectoryInfo
    Public pDestinationPath As System.IO.DirectoryInfo
    Public pShowErrors As Boolean = False
    Public pNewVersion As String = ""
    Public pAssemblyName As String = ""

    'ExitCodes:
    '  -2: der Ergebniscode wurde nicht geändert --> Fehler
    '  -1: Exception aufgetreten
    '   0: Alles OK
    '   1: Abbruch durch User
    Public Sub Main(ByVal args As String())
        Try
            Environment.ExitCode = -2
            Dim s As String

            For i As Integer = 0 To My.Application.CommandLineArgs.Count - 1
                ' Dropping the first character accepts any prefix, so "/SourcePath" and
                ' "-sourcepath" both match. Values are checked too but fall through, and an empty
                ' argument throws, giving -1.
                s = My.Application.CommandLineArgs(i).Substring(1).ToLower
                Select Case s
                    Case "lang"
                        ' The value is the next argument, so a switch given last throws and is
                        ' caught below.
                        pLang = My.Application.CommandLineArgs(i + 1)
                        Dim Culture As New Globalization.CultureInfo(pLang)
                        System.Threading.Thread.CurrentThread.CurrentUICulture = Culture
                    Case "sourcepath"
                        pSourcePath = New System.IO.DirectoryInfo(My.Application.CommandLineArgs(i + 1))
                    Case "destinationpath"
                        pDestinationPath = New System.IO.DirectoryInfo(My.Application.CommandLineArgs(i + 1))
                    Case "showerrors"
                        ' Boolean.Parse accepts only true or false, ignoring case; anything else
                        ' throws. Errors before this switch are never shown.
                        pShowErrors = Boolean.Parse(My.Application.CommandLineArgs(i + 1))
                    Case "newversion"
                        pNewVersion = My.Application.CommandLineArgs(i + 1)
                    Case "assemblyname"
                        pAssemblyName = My.Application.CommandLineArgs(i + 1)
                    Case "help"
                        Dim t As String = "lang, sourcepath, destinationpath, showerrors"
                        MessageBox.Show(t)
                End Select
            Next

            Dim frm As New frmUpdateInstaller
            frm.Show()
            frm.DoUpdate()
            ' With no form passed, the loop runs until Application.Exit, which both update
            ' outcomes and FormClosed call.
            Application.Run()

        Catch ex As Exception
            If pShowErrors = True Then MessageBox.Show(ex.ToString)
            Environment.ExitCode = -1
        End Try
    End Sub

End Module
