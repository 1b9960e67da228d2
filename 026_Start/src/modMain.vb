' Launches the configured application: Main looks for Start.xms beside the running executable,
' otherwise at a logical drive root, and reads it through cINI_XML. The Update/NewVersion Flag
' decides whether the Run or the Update entry supplies the folder and file name, which are joined
' under the base path and started as a new process. Any exception is shown in a warning box
' instead of propagating.
Option Strict On
Option Explicit On
Imports GenLib
Module modMain
    <STAThread()> _
    Public Sub Main()
        Try
            Dim objcPaths As New cFilesAndPaths
            Dim strPath As String = objcPaths.GetExecutionPath( _
        System.Reflection.Assembly.GetExecutingAssembly)
            Dim strXMLFile As String = strPath & "\Start.xms"
            If Not System.IO.File.Exists(strXMLFile) Then
                Dim strFilename As String = "Start.xms"
                Dim strProgname As String = "Start.exe"
                Dim strCComponentGenLib As String = "Genlib.dll"
                Dim Drives() As String = System.IO.Directory.GetLogicalDrives
                Dim upper_bound As Integer = Drives.GetUpperBound(0)
                Dim blnFound As Boolean
                Dim i As Integer
                ' Drives are scanned from last to first, so when several roots qualify the
                ' highest-indexed one wins; a root counts only if it holds Start.xms, Start.exe
                ' and Genlib.dll together.
                For i = upper_bound To 0 Step -1
                    If System.IO.File.Exists(Drives(i) & strFilename) _
                    And System.IO.File.Exists(Drives(i) & strProgname) _
                    And System.IO.File.Exists(Drives(i) & strCComponentGenLib) Then
                        blnFound = True
                        Exit For
                    End If
                Next
                ' With no match the user is asked to check that the flash disk is connected, and
                ' nothing is launched.
                If Not blnFound Then
                    MessageBox.Show("H εκκίνηση της εφαρμογής δεν είναι δυνατή." & vbCrLf & "Ελέγξτε αν το Flash Disk είναι συνδεδεμένο στον υπολογιστή", "Αδύνατη εκκίνηση", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' i still holds the matching index because Exit For left the loop early.
                strPath = Drives(i)
                strXMLFile = Drives(i) & strFilename
            End If

            Dim objcXMLConfig As New cINI_XML(strXMLFile)

            ' A Flag text that CBool cannot convert throws and ends in the Catch below.
            Dim blnNewVersion As Boolean = CBool(objcXMLConfig.GetSetting("Update", "NewVersion", "Flag", "False"))

            If Not blnNewVersion Then
                Dim strDirectory As String = objcXMLConfig.GetSetting("Run", "Directory", "EXEPath", "")
                Dim strFilename As String = objcXMLConfig.GetSetting("Run", "Directory", "EXEFilename", "")
                Dim objProcess As New Process
                objProcess = System.Diagnostics.Process.Start( _
                strPath & "\" & strDirectory & "\" & strFilename)
            Else
                Dim strDirectory As String = objcXMLConfig.GetSetting("Update", "NewVersion", "EXEPath", "")
                Dim strFilename As String = objcXMLConfig.GetSetting("Update", "NewVersion", "EXEFilename", "")
                Dim objProcess As New Process
                objProcess = System.Diagnostics.Process.Start( _
                strPath & "\" & strDirectory & "\" & strFilename)
            End If
        Catch exp As Exception
            MessageBox.Show(exp.ToString, "Σφάλμα εκκίνησης", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
End Module
