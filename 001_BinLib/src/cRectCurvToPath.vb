Imports System.Drawing
''' <summary>
''' Builds GDI+ GraphicsPath objects from one group, two groups or an array of shape groups, and
''' merges one group into another. StartFigure precedes every shape, so each rectangle, curve, line
''' and arc is a separate figure. Shapes are added by type in a fixed order: rectangles, closed
''' curves, open curves, lines, arcs. Blobs and Name are never drawn, and MergeRectCurv is the only
''' member that touches blobs. The class keeps no state between calls, and each returned path is new
''' and owned by the caller, who should dispose it.
''' </summary>
Public Class cRectCurvToPath
    ''' <summary>
    ''' An empty group yields an empty path; a curve whose PointsArray is Nothing makes the AddCurve
    ''' or AddClosedCurve call throw.
    ''' </summary>
    Public Function GetPathFromRectCurv(ByVal oRectCurv As cRectanglesAndCurvesCollection) _
                                        As System.Drawing.Drawing2D.GraphicsPath

        Dim gp As New System.Drawing.Drawing2D.GraphicsPath

        Dim rect As Rectangle
        For Each rect In oRectCurv.RectanglesCollection
            ' StartFigure keeps each shape in its own figure, so an open curve or line is never
            ' joined to the end of the shape added before it.
            gp.StartFigure()
            gp.AddRectangle(rect)
        Next

        Dim curve As cCurve
        For Each curve In oRectCurv.ClosedCurvesCollection
            gp.StartFigure()
            gp.AddClosedCurve(curve.PointsArray, curve.Tension)
        Next

        For Each curve In oRectCurv.CurvesCollection
            gp.StartFigure()
            gp.AddCurve(curve.PointsArray, curve.Tension)
        Next

        Dim line As cLine
        For Each line In oRectCurv.LinesCollection
            gp.StartFigure()
            gp.AddLine(line.startPoint, line.endPoint)
        Next

        Dim arc As cArc
        For Each arc In oRectCurv.ArcsCollection
            gp.StartFigure()
            ' Radius is passed as the start angle; for example, Radius 0 and SweepAngle 90 add the
            ' quarter arc from the ellipse's right midpoint down to its bottom midpoint.
            gp.AddArc(arc.Rectangle, arc.Radius, arc.SweepAngle)
        Next
        Return gp
    End Function

    ''' <summary>
    ''' Figures are grouped by type across both groups, not by group: if oRectCurv1 holds rectangle
    ''' A and line L and oRectCurv2 holds rectangle B, the order is A, B, L.
    ''' </summary>
    Public Function GetPathFromRectCurv(ByVal oRectCurv1 As cRectanglesAndCurvesCollection, _
                                        ByVal oRectCurv2 As cRectanglesAndCurvesCollection) _
                                        As System.Drawing.Drawing2D.GraphicsPath

        Dim gp As New System.Drawing.Drawing2D.GraphicsPath

        Dim rect As Rectangle
        For Each rect In oRectCurv1.RectanglesCollection
            gp.StartFigure()
            gp.AddRectangle(rect)
        Next
        For Each rect In oRectCurv2.RectanglesCollection
            gp.StartFigure()
            gp.AddRectangle(rect)
        Next

        Dim curve As cCurve
        For Each curve In oRectCurv1.ClosedCurvesCollection
            gp.StartFigure()
            gp.AddClosedCurve(curve.PointsArray, curve.Tension)
        Next
        For Each curve In oRectCurv2.ClosedCurvesCollection
            gp.StartFigure()
            gp.AddClosedCurve(curve.PointsArray, curve.Tension)
        Next
     
        For Each curve In oRectCurv1.CurvesCollection
            gp.StartFigure()
            gp.AddCurve(curve.PointsArray, curve.Tension)
        Next
        For Each curve In oRectCurv2.CurvesCollection
            gp.StartFigure()
            gp.AddCurve(curve.PointsArray, curve.Tension)
        Next

        Dim line As cLine
        For Each line In oRectCurv1.LinesCollection
            gp.StartFigure()
            gp.AddLine(line.startPoint, line.endPoint)
        Next
      
        For Each line In oRectCurv2.LinesCollection
            gp.StartFigure()
            gp.AddLine(line.startPoint, line.endPoint)
        Next

        Dim arc As cArc
        For Each arc In oRectCurv1.ArcsCollection
            gp.StartFigure()
            gp.AddArc(arc.Rectangle, arc.Radius, arc.SweepAngle)
        Next
        For Each arc In oRectCurv2.ArcsCollection
            gp.StartFigure()
            gp.AddArc(arc.Rectangle, arc.Radius, arc.SweepAngle)
        Next
        Return gp
    End Function

    ''' <summary>
    ''' Unlike the two-group overload, figures follow group order: for groups {A, line L} and {B}
    ''' the path receives A, L, B. An empty array gives an empty path; Nothing, or a Nothing
    ''' element, throws NullReferenceException.
    ''' </summary>
    Public Function GetPathFromRectCurvArray(ByVal oRectCurvs() As cRectanglesAndCurvesCollection) _
                                        As System.Drawing.Drawing2D.GraphicsPath

        Dim gp As New System.Drawing.Drawing2D.GraphicsPath
        Dim oRectCurv As cRectanglesAndCurvesCollection
        For Each oRectCurv In oRectCurvs
            Dim rect As Rectangle
            For Each rect In oRectCurv.RectanglesCollection
                gp.StartFigure()
                gp.AddRectangle(rect)
            Next

            Dim curve As cCurve
            For Each curve In oRectCurv.ClosedCurvesCollection
                gp.StartFigure()
                gp.AddClosedCurve(curve.PointsArray, curve.Tension)
            Next

            For Each curve In oRectCurv.CurvesCollection
                gp.StartFigure()
                gp.AddCurve(curve.PointsArray, curve.Tension)
            Next

            Dim line As cLine
            For Each line In oRectCurv.LinesCollection
                gp.StartFigure()
                gp.AddLine(line.startPoint, line.endPoint)
            Next

            Dim arc As cArc
            For Each arc In oRectCurv.ArcsCollection
                gp.StartFigure()
                gp.AddArc(arc.Rectangle, arc.Radius, arc.SweepAngle)
            Next
        Next
        Return gp
    End Function

    ''' <summary>
    ''' Appends every shape and blob of the source to the target's lists and leaves Name untouched;
    ''' class-typed shapes are shared rather than cloned, so a later edit to a cCurve shows in both
    ''' groups, while rectangles are copied as values.
    ''' </summary>
    Public Sub MergeRectCurv(ByVal RectCurvSource As cRectanglesAndCurvesCollection, _
                             ByRef RectCurvTarget As cRectanglesAndCurvesCollection)

        Dim rect As Rectangle
        ' Passing the same object as source and target makes this loop throw
        ' InvalidOperationException, because the list grows while it is being enumerated.
        For Each rect In RectCurvSource.RectanglesCollection
            RectCurvTarget.RectanglesCollection.Add(rect)
        Next

        Dim curve As cCurve
        For Each curve In RectCurvSource.ClosedCurvesCollection
            RectCurvTarget.ClosedCurvesCollection.Add(curve)
        Next

        For Each curve In RectCurvSource.CurvesCollection
            RectCurvTarget.CurvesCollection.Add(curve)
        Next

        Dim line As cLine
        For Each line In RectCurvSource.LinesCollection
            RectCurvTarget.LinesCollection.Add(line)
        Next

        Dim arc As cArc
        For Each arc In RectCurvSource.ArcsCollection
            RectCurvTarget.ArcsCollection.Add(arc)
        Next

        Dim blob As cBlob
        For Each blob In RectCurvSource.BlobsCollection
            RectCurvTarget.BlobsCollection.Add(blob)
        Next
    End Sub

End Class
