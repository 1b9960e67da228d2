Option Explicit On
Public Class cContainsMembers

    Private mColAstheneis As cColAstheneis
    Public Property Astheneis() As cColAstheneis
        Get
            Return mColAstheneis
        End Get
        Set(ByVal value As cColAstheneis)
            mColAstheneis = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor assigns Astheneis through the property, so a new instance starts with an
    ''' empty collection rather than Nothing.
    ''' </summary>
    Public Sub New()

        Astheneis = New cColAstheneis
    End Sub

End Class
