''' <summary>
''' Typed list of whole shape groups, each a cRectanglesAndCurvesCollection;
''' GetPathFromRectCurvArray takes an array of groups rather than this list, and Remove matches by
''' reference and throws ArgumentException when the group is absent.
''' </summary>
<System.Serializable> Public Class cCollOfRectCurvColl
    Inherits CollectionBase
    Public Sub Add(ByVal oRectCurv As cRectanglesAndCurvesCollection)
        List.Add(oRectCurv)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cRectanglesAndCurvesCollection
        Get
            Return [List](iIndex)
        End Get
        Set(ByVal Value As cRectanglesAndCurvesCollection)
            [List](iIndex) = Value
        End Set
    End Property

    Public Sub Remove(ByVal obj As cRectanglesAndCurvesCollection)
        List.Remove(obj)
    End Sub
End Class
