Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Public Class cVersion

    Public Minor As Integer
    Public Major As Integer
    Public Build As Integer
    Public Revision As Integer
    Public All As String

    ''' <summary>
    ''' Fills this instance rather than a new one and returns it, so parts missing from strVer keep
    ''' their earlier values.
    ''' </summary>
    Public Function CreateVersionInfo(ByVal strVer As String) As cVersion
        Dim strAryVer() As String

        strAryVer = strVer.Split(".")
        ' A part that fails to parse sets its field to 0, so "2.x" gives Major 2 and Minor 0.
        Integer.TryParse(strAryVer(0), Major)

        If strAryVer.Length > 1 Then Integer.TryParse(strAryVer(1), Minor)
        If strAryVer.Length > 2 Then Integer.TryParse(strAryVer(2), Build)
        If strAryVer.Length > 3 Then Integer.TryParse(strAryVer(3), Revision)

        All = strVer
        Return Me
    End Function

End Class
