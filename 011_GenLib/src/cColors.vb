Imports System.Drawing

Public Class cColors
    ''' <summary>
    ''' Returns the first non-system KnownColor in enum order whose ARGB matches, so Aqua wins over
    ''' Cyan; if none matches it returns 0.
    ''' </summary>
    Public Function ArgbToKnownColor(ByVal argb As Integer) As KnownColor
        Dim colorArray As KnownColor() = CType([Enum].GetValues(GetType(KnownColor)), KnownColor())
        Dim current As KnownColor
        For Each current In colorArray
            Dim testColor As Color = Color.FromKnownColor(current)
            If testColor.ToArgb() = argb And Not testColor.IsSystemColor Then
                Return current
            End If
        Next current
        Return CType(0, KnownColor)
    End Function
End Class
