Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Public Class cVersion

    Public Minor As Integer
    Public Major As Integer
    Public Build As Integer
    Public Revision As Integer
    Public All As String

    Public Function CreateVersionInfo(ByVal strVer As String) As cVersion
        Dim strAryVer() As String

        strAryVer = strVer.Split(".")
        Major = strAryVer(0)

        Minor = strAryVer(1)
        Build = strAryVer(2)
        Revision = strAryVer(3)

        All = strVer
        Return Me
    End Function

End Class
