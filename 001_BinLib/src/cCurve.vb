''' <summary>
''' Point array and tension for a cardinal spline passed to AddCurve or AddClosedCurve; tension 0
''' gives straight segments, and the array is shared, not copied, on get and set.
''' </summary>
<System.Serializable>Public Class cCurve
    Private moPointsArray() As System.Drawing.Point
    Public Property PointsArray() As System.Drawing.Point()
        Get
            Return moPointsArray
        End Get
        Set(ByVal value As System.Drawing.Point())
            moPointsArray = value
        End Set
    End Property

    Private msTension As Single
    Public Property Tension() As Single
        Get
            Return msTension
        End Get
        Set(ByVal value As Single)
            msTension = value
        End Set
    End Property
End Class
