' Wraps a ResourceManager built from a resource base name and an assembly. InitializeResources
' must run before GetString, and key lookups ignore case.
Imports System.Resources
Imports System.Reflection

Public Class cSateliteResourceReader
    Private _ResourceManager As ResourceManager

    Public Sub InitializeResources(ByVal ResXFile As String, ByVal _Assembly As Assembly)
        Dim mAssembly As Reflection.Assembly = _Assembly
        _ResourceManager = New ResourceManager(ResXFile, mAssembly)
        _ResourceManager.IgnoreCase = True 'Resources should not be 'casesensitive
    End Sub

    Public Function GetString(ByVal key As String) As String
        ' Returns Nothing when the key is not found.
        Dim ls As String = _ResourceManager.GetString(key)
        Return ls
    End Function
End Class
