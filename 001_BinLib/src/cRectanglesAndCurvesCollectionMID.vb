''' <summary>
''' Holds the same six shape lists as cRectanglesAndCurvesCollection, but behind properties and with
''' no Name, and is read back by cSerialize.DeserializeRectCurvMID. BinaryFormatter stores the
''' private mo-prefixed fields, so its streams differ from those of the public-field class, and
''' neither type can be cast to the other. cRectCurvToPath accepts only the public-field class.
''' </summary>
<System.Serializable> Public Class cRectanglesAndCurvesCollectionMID
    Private moRectanglesCollection As cRectanglesCollection
    Private moClosedCurvesCollection As cClosedCurvesCollection
    Private moCurvesCollection As cCurvesCollection
    Private moLinesCollection As cLinesCollection
    Private moArcsCollection As cArcsCollection
    Private moBlobsCollection As cBlobsCollection
    ''' <summary>
    ''' Starts every list empty so callers can Add at once; the setters below accept any
    ''' replacement, including Nothing, which a later enumeration would fail on.
    ''' </summary>
    Public Sub New()

        moRectanglesCollection = New cRectanglesCollection
        moClosedCurvesCollection = New cClosedCurvesCollection
        moCurvesCollection = New cCurvesCollection
        moLinesCollection = New cLinesCollection
        moArcsCollection = New cArcsCollection
        moBlobsCollection = New cBlobsCollection
    End Sub
    Public Property RectanglesCollection() As cRectanglesCollection
        Get
            Return moRectanglesCollection
        End Get
        Set(ByVal value As cRectanglesCollection)
            moRectanglesCollection = value
        End Set
    End Property

    Public Property ClosedCurvesCollection() As cClosedCurvesCollection
        Get
            Return moClosedCurvesCollection
        End Get
        Set(ByVal value As cClosedCurvesCollection)
            moClosedCurvesCollection = value
        End Set
    End Property

    Public Property CurvesCollection() As cCurvesCollection
        Get
            Return moCurvesCollection
        End Get
        Set(ByVal value As cCurvesCollection)
            moCurvesCollection = value
        End Set
    End Property


    Public Property LinesCollection() As cLinesCollection
        Get
            Return moLinesCollection
        End Get
        Set(ByVal value As cLinesCollection)
            moLinesCollection = value
        End Set
    End Property

    Public Property ArcsCollection() As cArcsCollection
        Get
            Return moArcsCollection
        End Get
        Set(ByVal value As cArcsCollection)
            moArcsCollection = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the stored list itself, so adding through the returned reference changes this
    ''' object.
    ''' </summary>
    Public Property BlobsCollection() As cBlobsCollection
        Get
            Return moBlobsCollection
        End Get
        Set(ByVal value As cBlobsCollection)
            moBlobsCollection = value
        End Set
    End Property
End Class
