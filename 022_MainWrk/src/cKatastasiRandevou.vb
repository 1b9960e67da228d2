''' <summary>
''' Holds a description and an integer value exposed as modEnums.KatastasiRandevou; the setter
''' stores the enum as its integer and the getter casts it back. ToString returns the description,
''' so displaying the object shows that text.
''' </summary>
Public Class cKatastasiRandevou
    Private mstrPerigrafi As String
    Private mintTimi As Integer

    Public Property Perigrafi() As String
        Get
            Return mstrPerigrafi
        End Get
        Set(ByVal Value As String)
            mstrPerigrafi = Value
        End Set
    End Property

    Public Property Timi() As modEnums.KatastasiRandevou
        Get
            Return CType(mintTimi, modEnums.KatastasiRandevou)
        End Get
        Set(ByVal Value As modEnums.KatastasiRandevou)
            mintTimi = Value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return mstrPerigrafi
    End Function
End Class
