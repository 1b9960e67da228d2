''' <summary>
''' Declares a public class whose body defines no members, state or behavior.
''' </summary>
Public Class ctlIstorikoOdontiatrikoVold
End Class
