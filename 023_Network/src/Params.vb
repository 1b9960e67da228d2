' Holds the parameters of one parsed IRC line: the trailing text after the colon and the
' space-separated middle parameters; Clear empties both so the object can be reused.
Option Explicit On
Public Class Params
    Private mstrTrailing As String
    Private mstrMiddle() As String

    Public Sub Clear()
        mstrTrailing = ""
        Erase mstrMiddle
    End Sub

    Public Property Trailing() As String
        Get
            Return mstrTrailing
        End Get
        Set(ByVal Value As String)
            mstrTrailing = Value
        End Set
    End Property

    Public Property Middle() As String()
        Get
            Return mstrMiddle
        End Get
        Set(ByVal Value As String())
            mstrMiddle = Value
        End Set
    End Property
End Class
