''' <summary>
''' Declares the Form1 class with no members, fields, handlers or logic of its own.
''' </summary>
Public Class Form1

End Class
