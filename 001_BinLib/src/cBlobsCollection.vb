''' <summary>
''' Typed list of cBlob that MergeRectCurv appends to; Item returns the stored Object through an
''' implicit narrowing conversion to cBlob.
''' </summary>
<System.Serializable> Public Class cBlobsCollection
    Inherits CollectionBase

    Public Sub Add(ByVal oBlob As cBlob)
        List.Add(oBlob)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cBlob
        Get
            Return [List](iIndex)
        End Get
        Set(ByVal Value As cBlob)
            [List](iIndex) = Value
        End Set
    End Property

    Public Sub Remove(ByVal obj As cBlob)
        List.Remove(obj)
    End Sub
End Class
