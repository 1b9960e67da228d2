Imports System.IO
Imports System.Reflection

Public Class cFilesAndPaths
    ''' <summary>
    ''' CodeBase is a file URI, and Uri.LocalPath turns it into a local path whose containing folder
    ''' is returned.
    ''' </summary>
    Public Function GetExecutionPath(ByVal myAssembly As Assembly) As String
        Dim DestinationFile As FileInfo
        Dim sPath As String

        Dim uriAssemblyPath As New Uri(myAssembly.CodeBase)
        DestinationFile = New FileInfo(uriAssemblyPath.LocalPath)
        sPath = DestinationFile.Directory.ToString

        Return sPath

    End Function

    ''' <summary>
    ''' Recursively copies Src's files and subfolders into Dst, creating folders as needed and
    ''' overwriting files with the same name; files already in Dst but not in Src stay.
    ''' </summary>
    Public Sub copyDirectory(ByVal Src As String, ByVal Dst As String)
        ' A trailing separator lets entry names be appended directly.
        If Dst.LastIndexOf(System.IO.Path.DirectorySeparatorChar) <> Dst.Length - 1 Then
            Dst += System.IO.Path.DirectorySeparatorChar
        End If
        If System.IO.Directory.Exists(Dst) = False Then
            System.IO.Directory.CreateDirectory(Dst)
        End If
        Dim sEntry As String

        For Each sEntry In System.IO.Directory.GetFileSystemEntries(Src)
            If System.IO.Directory.Exists(sEntry) Then
                copyDirectory(sEntry, Dst & System.IO.Path.GetFileName(sEntry))
            Else
                System.IO.File.Copy(sEntry, Dst & System.IO.Path.GetFileName(sEntry), True)
            End If
        Next

    End Sub
End Class
