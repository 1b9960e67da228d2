' Draws the horizontal measurement grid of a periodontal chart onto CanvasGraphics and works out
' three X positions per tooth from the tooth outlines in WholeColl. Callers must set the canvas,
' LineColor, the four base Y values, LineDistance, TotalLines and First/LastValue before
' DrawLines, and WholeColl before LoadToothX; neither method checks them. LoadToothX fills the
' public ToothX array. Modified starts True and turns True again whenever a different exam object
' is selected.
Imports DataWrk
Imports System.Drawing.Drawing2D
Public Class cPerioDesigner

    Private m_Line_Anw_Par_Y As Integer
    Private m_Line_Anw_Glws_Y As Integer
    Private m_Line_Katw_Par_Y As Integer
    Private m_Line_Katw_Glws_Y As Integer
    Private m_CanvasSize As Size
    Private m_LineColor As Color
    Private m_LineDistance As Integer
    Private m_TotalLines As Integer
    Private m_FirstValue As Integer
    Private m_LastValue As Integer
    Private m_PatientID As String
    Private m_Modified As Boolean = True
    Public m_SelectedPerioExam As cPerioExam
    ''' <summary>
    ''' ToothX(31) gives 32 slots, indexed 0 to 31 by LoadToothX.
    ''' </summary>
    Public ToothX(31) As cPerioToothXLocation
    Public WholeColl As cMapsCollection
    Public ToothCollection As cToothCollection
    Public CanvasGraphics As System.Drawing.Graphics
    Private PexamColl As cPerioExamsCollection
    Private PerGrid As cPerioGrid
    Private ds As dsPerio
    Private SkipTeeth As Dictionary(Of Integer, cTooth)
    Private MetrisiDataArray(31, 2, 1) As cPerioMetrisi

    Public Property PatientID() As String
        Get
            Return m_PatientID
        End Get
        Set(ByVal value As String)
            m_PatientID = value
        End Set
    End Property

    Public Property Modified() As Boolean
        Get
            Return m_Modified
        End Get
        Set(ByVal value As Boolean)
            m_Modified = value
        End Set
    End Property

    Public Property SelectedPerioExam() As cPerioExam
        Get
            Return m_SelectedPerioExam
        End Get
        Set(ByVal value As cPerioExam)
            ' This compares references, so assigning the same exam object again leaves Modified
            ' unchanged, while assigning a distinct object with equal data still sets it.
            If Me.SelectedPerioExam IsNot value Then
                Me.Modified = True
            End If
            m_SelectedPerioExam = value
        End Set
    End Property

    Public Property LineDistance() As Integer
        Get
            Return m_LineDistance
        End Get
        Set(ByVal value As Integer)
            m_LineDistance = value
        End Set
    End Property

    Public Property TotalLines() As Integer
        Get
            Return m_TotalLines
        End Get
        Set(ByVal value As Integer)
            m_TotalLines = value
        End Set
    End Property

    Public Property LastValue() As Integer
        Get
            Return m_LastValue
        End Get
        Set(ByVal value As Integer)
            m_LastValue = value
        End Set
    End Property

    Public Property FirstValue() As Integer
        Get
            Return m_FirstValue
        End Get
        Set(ByVal value As Integer)
            m_FirstValue = value
        End Set
    End Property

    Public Property Line_Anw_Par_Y() As Integer
        Get
            Return m_Line_Anw_Par_Y
        End Get
        Set(ByVal value As Integer)
            m_Line_Anw_Par_Y = value
        End Set
    End Property

    Public Property Line_Anw_Glws_Y() As Integer
        Get
            Return m_Line_Anw_Glws_Y
        End Get
        Set(ByVal value As Integer)
            m_Line_Anw_Glws_Y = value
        End Set
    End Property

    Public Property Line_Katw_Glws_Y() As Integer
        Get
            Return m_Line_Katw_Glws_Y
        End Get
        Set(ByVal value As Integer)
            m_Line_Katw_Glws_Y = value
        End Set
    End Property

    Public Property Line_Katw_Par_Y() As Integer
        Get
            Return m_Line_Katw_Par_Y
        End Get
        Set(ByVal value As Integer)
            m_Line_Katw_Par_Y = value
        End Set
    End Property


    Public Property CanvasSize() As Size
        Get
            Return m_CanvasSize
        End Get
        Set(ByVal value As Size)
            m_CanvasSize = value
        End Set
    End Property
    Public Property LineColor() As Color
        Get
            Return m_LineColor
        End Get
        Set(ByVal value As Color)
            m_LineColor = value
        End Set
    End Property

    Public Sub DrawLines()

        Dim VerticalDistance As Integer = 0
        Dim oPen As New Pen(Me.LineColor, 0.5)
        ' Multiplier is the step between labels. For example, FirstValue 0, LastValue 10 and
        ' TotalLines 6 give 10/5 = 2, so the labels read 0, 2, 4, 6, 8, 10. Labels start at 0, not
        ' at FirstValue. TotalLines must be at least 2: with 1 the divisor is zero, and CInt of
        ' the infinite or NaN result throws.
        Dim Multiplier As Integer = CInt(Math.Round((Me.LastValue - Me.FirstValue) / CDbl(Me.TotalLines - 1), 0))
        Dim NumToBePrinted As Integer = 0
        Dim oFont As New System.Drawing.Font("Calibri", 6, FontStyle.Regular)
        Dim oBrush As New SolidBrush(System.Drawing.Color.Black)
        Dim oStringFormat As New StringFormat
        ' Far alignment right-aligns each label at its X. The left labels therefore end at x 8,
        ' just past the line start at 5, and the right labels end at the canvas edge.
        oStringFormat.Alignment = StringAlignment.Far
        Me.CanvasGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

        For i As Integer = 1 To Me.TotalLines

            'Draw Cemento Line
            Me.CanvasGraphics.DrawLine(oPen, 5, Me.Line_Anw_Par_Y + VerticalDistance, Me.CanvasSize.Width - 5, Me.Line_Anw_Par_Y + VerticalDistance)
            ' The -4 lifts the 6-point text so it sits roughly centred on its line.
            Me.CanvasGraphics.DrawString(NumToBePrinted.ToString, oFont, oBrush, 8, Me.Line_Anw_Par_Y + VerticalDistance - 4, oStringFormat)
            Me.CanvasGraphics.DrawString(NumToBePrinted.ToString, oFont, oBrush, Me.CanvasSize.Width, Me.Line_Anw_Par_Y + VerticalDistance - 4, oStringFormat)
            'Draw Metrisi Line
            Me.CanvasGraphics.DrawLine(oPen, 5, Me.Line_Anw_Glws_Y + VerticalDistance, Me.CanvasSize.Width - 5, Me.Line_Anw_Glws_Y + VerticalDistance)
            Me.CanvasGraphics.DrawString(NumToBePrinted.ToString, oFont, oBrush, 8, Me.Line_Anw_Glws_Y + VerticalDistance - 4, oStringFormat)
            Me.CanvasGraphics.DrawString(NumToBePrinted.ToString, oFont, oBrush, Me.CanvasSize.Width, Me.Line_Anw_Glws_Y + VerticalDistance - 4, oStringFormat)
            'Draw Metrisi Line
            Me.CanvasGraphics.DrawLine(oPen, 5, Me.Line_Katw_Glws_Y - VerticalDistance, Me.CanvasSize.Width - 5, Me.Line_Katw_Glws_Y - VerticalDistance)
            Me.CanvasGraphics.DrawString(NumToBePrinted.ToString, oFont, oBrush, 8, Me.Line_Katw_Glws_Y - VerticalDistance - 4, oStringFormat)
            Me.CanvasGraphics.DrawString(NumToBePrinted.ToString, oFont, oBrush, Me.CanvasSize.Width, Me.Line_Katw_Glws_Y - VerticalDistance - 4, oStringFormat)
            'Draw Cemento Line
            Me.CanvasGraphics.DrawLine(oPen, 5, Me.Line_Katw_Par_Y - VerticalDistance, Me.CanvasSize.Width - 5, Me.Line_Katw_Par_Y - VerticalDistance)
            Me.CanvasGraphics.DrawString(NumToBePrinted.ToString, oFont, oBrush, 8, Me.Line_Katw_Par_Y - VerticalDistance - 4, oStringFormat)
            Me.CanvasGraphics.DrawString(NumToBePrinted.ToString, oFont, oBrush, Me.CanvasSize.Width, Me.Line_Katw_Par_Y - VerticalDistance - 4, oStringFormat)
            NumToBePrinted += Multiplier
            VerticalDistance -= Me.LineDistance

        Next
        oPen.Dispose()
        oFont.Dispose()
        oBrush.Dispose()
        oStringFormat.Dispose()
    End Sub

    Public Sub LoadToothX()
        For Each oMap As cMap In Me.WholeColl
            ' Maps with a ToothNumber below 1 are skipped. ToothNumber must be numeric text,
            ' because CInt throws otherwise.
            If CInt(oMap.ToothNumber) < 1 Then Continue For
            Dim oToothX As New cPerioToothXLocation
            ' The outline's bounding box is cut into quarters, giving x0, x1 and x2 at one, two
            ' and three quarters of its width. For example, X 100 and Width 40 give 110, 120 and
            ' 130.
            oToothX.x0 = CInt(oMap.Path.GetBounds.X + oMap.Path.GetBounds.Width / 4)
            oToothX.x1 = CInt(oToothX.x0 + oMap.Path.GetBounds.Width / 4)
            oToothX.x2 = CInt(oToothX.x1 + oMap.Path.GetBounds.Width / 4)
            ' The slot is the value from cTooth.FDINumberingToUniversal minus one, so that value
            ' must lie between 1 and 32 or the array index throws. A later map that lands on the
            ' same slot replaces the earlier entry.
            ToothX(CInt(cTooth.FDINumberingToUniversal(CInt(oMap.ToothNumber))) - 1) = oToothX
        Next
    End Sub

End Class
