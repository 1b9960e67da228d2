''' <summary>
''' Holds open cCurve splines added with AddCurve; after MergeRectCurv one cCurve instance can sit
''' in two groups, since items are stored by reference.
''' </summary>
<System.Serializable>Public Class cCurvesCollection
    Inherits CollectionBase

    Public Sub Add(ByVal oCurve As cCurve)
        List.Add(oCurve)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cCurve
        Get
            Return [List](iIndex)
        End Get
        Set(ByVal Value As cCurve)
            [List](iIndex) = Value
        End Set
    End Property

    Public Sub Remove(ByVal obj As cCurve)
        List.Remove(obj)
    End Sub
End Class
