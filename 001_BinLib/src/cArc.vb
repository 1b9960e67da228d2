''' <summary>
''' Serializable arc record read by cRectCurvToPath, which passes Rectangle as the bounding box,
''' Radius as the start angle and SweepAngle as the sweep to GraphicsPath.AddArc, both angles in
''' degrees clockwise from the x axis.
''' </summary>
<System.Serializable> Public Class cArc
    Private mRectangle As System.Drawing.Rectangle
    Public Property Rectangle() As System.Drawing.Rectangle
        Get
            Return mRectangle
        End Get
        Set(ByVal value As System.Drawing.Rectangle)
            mRectangle = value
        End Set
    End Property

    Private mStartAngle As Single
    Public Property Radius() As Single
        Get
            Return mStartAngle
        End Get
        Set(ByVal value As Single)
            mStartAngle = value
        End Set
    End Property

    Private mSweepAngle As Single
    Public Property SweepAngle() As Single
        Get
            Return mSweepAngle
        End Get
        Set(ByVal value As Single)
            mSweepAngle = value
        End Set
    End Property
End Class
