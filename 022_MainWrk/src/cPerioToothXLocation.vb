''' <summary>
''' Holds three X positions for one tooth; LoadToothX sets them at quarter widths.
''' </summary>
Public Class cPerioToothXLocation

    Public x0 As Integer
    Public x1 As Integer
    Public x2 As Integer

End Class
