Imports System.IO
Imports System.IO.Path

Public Class cFilePreviewer

    ''' <summary>
    ''' Saves the image under the built name, then optionally marks the file read-only and opens it,
    ''' and returns a FileInfo for the saved file.
    ''' </summary>
    Public Function DoImagePreview(ByVal path As DirectoryInfo, ByVal image As Drawing.Image, ByVal sFileName As String, ByVal sFileExtension As String, ByVal InsertCurrentTimeInFileTile As Boolean, ByVal ReadOnlyFile As Boolean, ByVal PreviewFile As Boolean) As FileInfo
        Dim sCurrentTime As String = ""
        If InsertCurrentTimeInFileTile Then
            ' The parts are not zero-padded, so 1:23:04.005 and 12:03:04.005 both give "_12345".
            sCurrentTime = "_" & Now.Hour & Now.Minute & Now.Second & Now.Millisecond
        End If

        ' sFileExtension is appended as given, so it must include its dot.
        Dim sBaseFileName As String = sFileName & sCurrentTime & sFileExtension
        Dim sFullPath As String = Combine(path.FullName, sBaseFileName)
        If System.IO.File.Exists(sFullPath) Then
            ' Clearing the read-only flag lets an existing file be overwritten.
            System.IO.File.SetAttributes(sFullPath, System.IO.File.GetAttributes(sFullPath) And Not System.IO.FileAttributes.ReadOnly)
        End If
        image.Save(sFullPath)

        If ReadOnlyFile Then
            Dim oAttributes As System.IO.FileAttributes
            oAttributes = System.IO.FileAttributes.ReadOnly
            ' Sets the attributes to ReadOnly alone, which replaces any others the file had.
            System.IO.File.SetAttributes(sFullPath, oAttributes)
        End If
        If PreviewFile Then
            ' Asks the operating system to open the file with the program associated with its
            ' extension.
            System.Diagnostics.Process.Start(sFullPath)
        End If

        Dim oFileInfo As FileInfo
        oFileInfo = New FileInfo(sFullPath)

        Return oFileInfo
    End Function

    ''' <summary>
    ''' Follows the same steps as DoImagePreview but writes Blob's bytes instead; append False
    ''' replaces any existing content.
    ''' </summary>
    Public Function DoFilePreview(ByVal path As DirectoryInfo, ByVal sFileName As String, ByVal sFileExtension As String, ByRef Blob() As Byte, ByVal InsertCurrentTimeInFileTile As Boolean, ByVal ReadOnlyFile As Boolean, ByVal PreviewFile As Boolean) As FileInfo
        Dim sCurrentTime As String = ""
        If InsertCurrentTimeInFileTile Then
            sCurrentTime = "_" & Now.Hour & Now.Minute & Now.Second & Now.Millisecond
        End If

        Dim sBaseFileName As String = sFileName & sCurrentTime & sFileExtension
        Dim sFullPath As String = Combine(path.FullName, sBaseFileName)

        If System.IO.File.Exists(sFullPath) Then
            System.IO.File.SetAttributes(sFullPath, System.IO.File.GetAttributes(sFullPath) And Not System.IO.FileAttributes.ReadOnly)
        End If
        My.Computer.FileSystem.WriteAllBytes(sFullPath, Blob, False)
        If ReadOnlyFile Then
            Dim oAttributes As System.IO.FileAttributes
            oAttributes = System.IO.FileAttributes.ReadOnly
            System.IO.File.SetAttributes(sFullPath, oAttributes)
        End If
        If PreviewFile Then
            System.Diagnostics.Process.Start(sFullPath)
        End If
        Dim oFileInfo As FileInfo
        oFileInfo = New FileInfo(sFullPath)

        Return oFileInfo
    End Function
End Class
