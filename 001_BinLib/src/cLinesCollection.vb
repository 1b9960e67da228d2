''' <summary>
''' Typed list of cLine; Item throws ArgumentOutOfRangeException for an index outside 0 to Count
''' minus 1, and Remove matches by reference.
''' </summary>
<System.Serializable> Public Class cLinesCollection
    Inherits CollectionBase

    Public Sub Add(ByVal oLine As cLine)
        List.Add(oLine)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cLine
        Get
            Return [List](iIndex)
        End Get
        Set(ByVal Value As cLine)
            [List](iIndex) = Value
        End Set
    End Property

    Public Sub Remove(ByVal obj As cLine)
        List.Remove(obj)
    End Sub


End Class
