''' <summary>
''' Typed CollectionBase list of cArc; Remove matches by reference, since cArc does not override
''' Equals, and throws ArgumentException when the arc is absent.
''' </summary>
<System.Serializable> Public Class cArcsCollection
    Inherits CollectionBase

    Public Sub Add(ByVal oArc As cArc)
        List.Add(oArc)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cArc
        Get
            Return [List](iIndex)
        End Get
        Set(ByVal Value As cArc)
            [List](iIndex) = Value
        End Set
    End Property

    Public Sub Remove(ByVal obj As cArc)
        List.Remove(obj)
    End Sub
End Class
