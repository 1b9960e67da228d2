''' <summary>
''' Holds an identifier, a description and a small preview image for a treatment brush.
''' LoadSampleBrush builds that image by painting a supplied brush into a bitmap. ToString returns
''' the description, so a list control shows the text.
''' </summary>
Public Class cTreatmentWorkBrush

    Private mID As TreatmentBrush
    Private mstrDescription As String
    Private mBrushImage As System.Drawing.Image

    Public Property ID() As TreatmentBrush
        Get
            Return mID
        End Get
        Set(ByVal Value As TreatmentBrush)
            mID = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            mstrDescription = Value
        End Set
    End Property

    Public Property BrushImage() As System.Drawing.Image
        Get
            Return mBrushImage
        End Get
        Set(ByVal Value As System.Drawing.Image)
            mBrushImage = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills a 20x15 bitmap with the given brush and draws a black frame around it. The Graphics
    ''' object is disposed before the bitmap is stored in BrushImage. The brush itself is not
    ''' disposed here, so the caller keeps ownership of it.
    ''' </summary>
    Public Sub LoadSampleBrush(ByVal brush As System.Drawing.Brush)
        Dim bmp As New Bitmap(20, 15)
        Dim grafea As Graphics

        grafea = Graphics.FromImage(bmp)

        grafea.FillRectangle(brush, New Rectangle(0, 0, bmp.Width, bmp.Height))
        Using outline As New Pen(System.Drawing.Color.Black)
            ' The frame is drawn one pixel smaller because DrawRectangle spans width+1 pixels:
            ' 19x14 covers pixels 0 to 19 and 0 to 14, which keeps the right and bottom edges
            ' inside the 20x15 bitmap.
            grafea.DrawRectangle(outline, New Rectangle(0, 0, bmp.Width - 1, bmp.Height - 1))
        End Using
        grafea.Dispose()

        BrushImage = bmp

    End Sub

    Public Overrides Function ToString() As String
        Return mstrDescription
    End Function

End Class
