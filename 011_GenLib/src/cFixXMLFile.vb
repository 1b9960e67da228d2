Imports System.IO
Imports System.Security.Permissions

Public Class cFixXMLFile
    ''' <summary>
    ''' Overwrites the file with the ".bak" copy made by CreateBackupFile; if that copy does not
    ''' exist, CopyTo throws.
    ''' </summary>
    Public Sub FixXMLFile(ByVal FileName As FileInfo)
        Dim f As New System.IO.FileInfo(FileName.FullName & ".bak")
        f.CopyTo(FileName.FullName, True)
    End Sub

    Public Sub CreateBackupFile(ByVal FileName As IO.FileInfo)
        FileName.CopyTo(FileName.FullName & ".bak", True)
    End Sub

End Class
