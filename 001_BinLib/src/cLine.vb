''' <summary>
''' Two endpoints of a straight segment; each cLine becomes its own figure via StartFigure before
''' AddLine, so consecutive lines are not joined into a polyline in the path.
''' </summary>
<System.Serializable> Public Class cLine

    Private _startPoint As System.Drawing.Point
    Public Property startPoint() As System.Drawing.Point
        Get
            Return _startPoint
        End Get
        Set(ByVal value As System.Drawing.Point)
            _startPoint = value
        End Set
    End Property
    
    Private _endPoint As System.Drawing.Point
    Public Property endPoint() As System.Drawing.Point
        Get
            Return _endPoint
        End Get
        Set(ByVal value As System.Drawing.Point)
            _endPoint = value
        End Set
    End Property
End Class
