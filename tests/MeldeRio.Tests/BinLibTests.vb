Imports System.Drawing
Imports System.Runtime.Serialization

' The drawing files of 001 (BinLib): the tooth outlines that the treatment chart reads from the
' Maps folder (the .map files and maps.col), read through 022's cMap and cTreatmentDesigner as the
' program calls them, and BinLib's own handling of outline sets and point collections.
Public Class BinLibTests

    ' A plain serializable type that no drawing file holds; Built tells whether a read made one.
    <Serializable>
    Public Class NoDrawing
        Public Shared Built As Boolean

        <OnDeserialized>
        Private Sub Deserialized(ByVal context As StreamingContext)
            Built = True
        End Sub
    End Class

    ' One outline set with a shape of each kind inside objBox.
    Private Shared Function Outline(ByVal strName As String, ByVal objBox As Rectangle) As BinLib.cRectanglesAndCurvesCollection
        Dim objOutline As New BinLib.cRectanglesAndCurvesCollection With {.Name = strName}
        objOutline.RectanglesCollection.Add(objBox)
        objOutline.ClosedCurvesCollection.Add(New BinLib.cCurve With {.PointsArray = {objBox.Location, New Point(objBox.Right, objBox.Top), New Point(objBox.Left + objBox.Width \ 2, objBox.Bottom)}, .Tension = 0.5F})
        objOutline.CurvesCollection.Add(New BinLib.cCurve With {.PointsArray = {objBox.Location, New Point(objBox.Right, objBox.Bottom)}, .Tension = 0.5F})
        objOutline.LinesCollection.Add(New BinLib.cLine With {.startPoint = New Point(objBox.Left, objBox.Bottom), .endPoint = New Point(objBox.Right, objBox.Top)})
        objOutline.ArcsCollection.Add(New BinLib.cArc With {.Rectangle = objBox, .Radius = 0, .SweepAngle = 180})
        objOutline.BlobsCollection.Add(New BinLib.cBlob With {.Bytes = New Byte() {1, 2, 3}, .BytesType = 1})
        Return objOutline
    End Function

    Private Shared Function NewFolder() As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "melderio-maps-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Return strDir
    End Function

    ' A tooth's .map file loads into its outline; a file in its place that holds another type is
    ' refused before that type is made.
    <Fact>
    Public Sub AToothMapFileLoadsAndAFileOfAnotherTypeIsRefused()
        Dim strDir As String = NewFolder()
        Try
            Dim objSerialize As New BinLib.cSerialize
            Dim objOutline As BinLib.cRectanglesAndCurvesCollection = Outline("Whole@11.map", New Rectangle(10, 20, 30, 40))
            Dim strFile As String = Path.Combine(strDir, "Whole@11.map")
            objSerialize.SerializeRectCurv(strFile, objOutline)

            Dim objMap As New MainWrk.cMap
            objMap.FillMe("11", strFile)
            Dim objExpected As Drawing2D.GraphicsPath = New BinLib.cRectCurvToPath().GetPathFromRectCurv(objOutline)
            Assert.Equal("11", objMap.ToothNumber)
            Assert.Equal(objExpected.PointCount, objMap.Path.PointCount)
            Assert.Equal(objExpected.GetBounds(), objMap.Path.GetBounds())

            Dim strOther As String = Path.Combine(strDir, "Whole@12.map")
            objSerialize.SerializeObject(strOther, New NoDrawing)
            NoDrawing.Built = False
            Assert.Throws(Of SerializationException)(Sub() objMap.FillMe("12", strOther))
            Assert.Throws(Of SerializationException)(Sub() objSerialize.DeserializeRectCurvMID(strOther))
            Assert.False(NoDrawing.Built)
            Assert.Equal("11", objMap.ToothNumber)
        Finally
            Directory.Delete(strDir, True)
        End Try
    End Sub

    ' The chart loads the outlines of all 32 teeth from maps.col; a maps.col that holds another
    ' type is refused before that type is made.
    <Fact>
    Public Sub TheChartLoadsMapsColAndRefusesAFileOfAnotherType()
        Dim strDir As String = NewFolder()
        Try
            Dim objSerialize As New BinLib.cSerialize
            Dim objAll As New BinLib.cCollOfRectCurvColl
            For Each intTooth As Integer In {18, 17, 16, 15, 14, 13, 12, 11, 21, 22, 23, 24, 25, 26, 27, 28}
                objAll.Add(Outline("Whole@" & intTooth & ".map", New Rectangle(50 * (intTooth Mod 10) + 400 * (intTooth \ 10 - 1), 30, 40, 100)))
                objAll.Add(Outline("Whole@" & (intTooth + 20) & ".map", New Rectangle(50 * (intTooth Mod 10) + 400 * (intTooth \ 10 - 1), 200, 40, 100)))
            Next
            objSerialize.SerializeObject(Path.Combine(strDir, "maps.col"), objAll)
            BinLib.cShared.HashLoaded = False
            BinLib.cShared.HashRectCurv.Clear()

            Dim objTreat As New MainWrk.cTreatmentDesigner(Nothing) With {.MapsPath = strDir}
            objTreat.LoadAllWhole()
            Assert.Equal(32, BinLib.cShared.HashRectCurv.Count)
            Dim objToPath As New BinLib.cRectCurvToPath
            Assert.Equal(objToPath.GetPathFromRectCurv(Outline("", New Rectangle(50, 30, 40, 100))).GetBounds(), objTreat.WholeColl.GetMap("11").Path.GetBounds())
            Assert.Equal(objToPath.GetPathFromRectCurv(Outline("", New Rectangle(50, 200, 40, 100))).GetBounds(), objTreat.WholeColl.GetMap("31").Path.GetBounds())

            File.Delete(Path.Combine(strDir, "maps.col"))
            objSerialize.SerializeObject(Path.Combine(strDir, "maps.col"), New NoDrawing)
            BinLib.cShared.HashLoaded = False
            BinLib.cShared.HashRectCurv.Clear()
            NoDrawing.Built = False
            Dim objOtherTreat As New MainWrk.cTreatmentDesigner(Nothing) With {.MapsPath = strDir}
            Assert.Throws(Of SerializationException)(Sub() objOtherTreat.LoadAllWhole())
            Assert.False(NoDrawing.Built)
        Finally
            BinLib.cShared.HashLoaded = False
            BinLib.cShared.HashRectCurv.Clear()
            Directory.Delete(strDir, True)
        End Try
    End Sub

    ' A point collection is written to the file that the caller names and reads back from it.
    <Fact>
    Public Sub APointCollectionIsWrittenToTheFileNamed()
        Dim strDir As String = NewFolder()
        Try
            Dim objSerialize As New BinLib.cSerialize
            Dim objPoints As New BinLib.Col
            objPoints.add(New Point(3, 4))
            objPoints.add(New Point(5, 6))
            Dim strFile As String = Path.Combine(strDir, "points.bin")
            objSerialize.SerializeObject(strFile, objPoints)

            Assert.True(File.Exists(strFile))
            Dim objRead As BinLib.Col = CType(objSerialize.DeserializeObject(strFile), BinLib.Col)
            Assert.Equal(2, objRead.Count)
            Assert.Equal(New Point(5, 6), objRead.Item(1))
        Finally
            Directory.Delete(strDir, True)
        End Try
    End Sub

    ' Merging one outline set into another copies every kind of shape, the blobs too.
    <Fact>
    Public Sub MergingOutlineSetsKeepsEveryShape()
        Dim objTarget As BinLib.cRectanglesAndCurvesCollection = Outline("Whole@11.map", New Rectangle(10, 20, 30, 40))
        Dim objSource As BinLib.cRectanglesAndCurvesCollection = Outline("Whole@12.map", New Rectangle(60, 20, 30, 40))
        objSource.BlobsCollection(0).Bytes = New Byte() {7, 8}
        Call New BinLib.cRectCurvToPath().MergeRectCurv(objSource, objTarget)

        Assert.Equal(2, objTarget.RectanglesCollection.Count)
        Assert.Equal(2, objTarget.ClosedCurvesCollection.Count)
        Assert.Equal(2, objTarget.CurvesCollection.Count)
        Assert.Equal(2, objTarget.LinesCollection.Count)
        Assert.Equal(2, objTarget.ArcsCollection.Count)
        Assert.Equal(2, objTarget.BlobsCollection.Count)
        Assert.Equal(New Byte() {7, 8}, objTarget.BlobsCollection(1).Bytes)
    End Sub
End Class
