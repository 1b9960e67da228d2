''' <summary>
''' Type of TabInstanceHelper.ControllScrollHelper. Nothing in the program calls members of it, so
''' it has none.
''' </summary>
Public Class ScrollHelper
End Class
