''' <summary>
''' Declares a class with no members, so it has no behavior.
''' </summary>
Public Class cGraphics
End Class
