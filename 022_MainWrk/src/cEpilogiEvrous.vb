' Holds a drawable area together with the two tooth-number strings that bound it.
' cMapsCollection.GetPath builds one per region, and FixEpilegmenoEvros rewrites its two numbers
' in place.
Imports System.Drawing.Drawing2D
Public Class cEpilogiEvrous
    Private _gPath As GraphicsPath
    Private _EvrosApoDonti As String
    Private _EvrosEwsDonti As String

    Property gPath() As GraphicsPath
        Get
            Return _gPath
        End Get
        Set(ByVal Value As GraphicsPath)
            _gPath = Value
        End Set
    End Property

    Property EvrosApoDonti() As String
        Get
            Return _EvrosApoDonti
        End Get
        Set(ByVal Value As String)
            _EvrosApoDonti = Value
        End Set
    End Property

    Property EvrosEwsDonti() As String
        Get
            Return _EvrosEwsDonti
        End Get
        Set(ByVal Value As String)
            _EvrosEwsDonti = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the arguments through the properties. The empty constructor leaves the path and both
    ''' strings as Nothing.
    ''' </summary>
    Public Sub New(ByVal g As GraphicsPath, _
                   ByVal EvrosApo As String, _
                   ByVal EvrosEws As String)

        Me.gPath = g
        Me.EvrosApoDonti = EvrosApo
        Me.EvrosEwsDonti = EvrosEws

    End Sub

    Public Sub New()

    End Sub
End Class
