''' <summary>
''' Serializable group of six shape lists plus a Name, all public fields; the constructor fills
''' every list so loops work on a new group, while Name starts as Nothing.
''' </summary>
<System.Serializable> Public Class cRectanglesAndCurvesCollection
    Public RectanglesCollection As cRectanglesCollection
    Public ClosedCurvesCollection As cClosedCurvesCollection
    Public CurvesCollection As cCurvesCollection
    Public LinesCollection As cLinesCollection
    Public ArcsCollection As cArcsCollection
    Public BlobsCollection As cBlobsCollection
    Public Name As String
    ''' <summary>
    ''' BinaryFormatter does not run this constructor; deserialized lists come from the stream.
    ''' </summary>
    Public Sub New()
        RectanglesCollection = New cRectanglesCollection
        ClosedCurvesCollection = New cClosedCurvesCollection
        CurvesCollection = New cCurvesCollection
        LinesCollection = New cLinesCollection
        ArcsCollection = New cArcsCollection
        BlobsCollection = New cBlobsCollection
    End Sub
End Class
