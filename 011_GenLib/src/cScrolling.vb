''' <summary>
''' An empty class, plus a class of seven public Long fields.
''' </summary>
Public Class cHookScroll
End Class

Public Class cSCROLLINFO
    Public cbSize As Long
    Public fMask As Long
    Public nMin As Long
    Public nMax As Long
    Public nPage As Long
    Public nPos As Long
    Public nTrackPos As Long
End Class
