''' <summary>
''' Returns True only on NT-platform systems with a major version above 5; otherwise it returns the
''' default False.
''' </summary>
Public Class cOS
    Public Shared Function NewerThanXP() As Boolean
        If Environment.OSVersion.Platform = PlatformID.Win32NT And Environment.OSVersion.Version.Major > 5 Then
            Return True
        End If
    End Function
End Class
