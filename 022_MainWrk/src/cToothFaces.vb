' Draws a tooth as an outer rectangle split into four trapezoid faces around a centred inner
' rectangle, which is itself halved into two faces, and lets the user toggle each face by
' clicking. SetLocationAndSize derives the corner coordinates, and CreateToothFacesPaths turns
' them into six GraphicsPath regions. DrawToothFaces outlines the shape, while FillToothFaces,
' MouseMove and MouseUp paint the regions onto the Graphics held in mGraphics. The calls must run
' in that order, because the paths are Nothing until CreateToothFacesPaths runs and every fill and
' hit test uses them. Six Boolean flags record the selected faces, three more are only stored and
' counted by ExeiEpilegmeniPerioxi, and a CollectionBase wrapper holds several instances.
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class cToothFaces

    ''' <summary>
    ''' Raised by MouseUp after every button release, whether or not a face was hit, with the
    ''' MouseEventArgs passed as e.
    ''' </summary>
    Public Event AreaClicked(ByVal sender As Object, ByVal e As EventArgs)


#Region " Private Members "

    ''' <summary>
    ''' Edge coordinates of the outer and inner rectangles, computed only by SetLocationAndSize and
    ''' read by DrawToothFaces and CreateToothFacesPaths.
    ''' </summary>
    Dim xRightBigRec As Integer
    Dim yBottomBigRec As Integer
    Dim yTopSmallRec As Integer
    Dim xLeftSmallRec As Integer
    Dim xRightSmallRec As Integer
    Dim xMiddleSmallRec As Integer
    Dim yBottomSmallRec As Integer
    ''' <summary>
    ''' Selection flags for the six drawn faces, toggled by MouseUp and painted by FillToothFaces.
    ''' </summary>
    Dim mblnPanw As Boolean
    Dim mblnKatw As Boolean
    Dim mblnAristera As Boolean
    Dim mblnDeksia As Boolean
    Dim mblnKentroA As Boolean
    Dim mblnKentroD As Boolean

    ''' <summary>
    ''' Flags with no path or drawing of their own; they only affect ExeiEpilegmeniPerioxi.
    ''' </summary>
    Dim mblnAfxenika As Boolean
    Dim mblnEpifaneias As Boolean
    Dim mblnVothriou As Boolean


    ''' <summary>
    ''' Surface that every draw and fill call writes to; it must be set, directly or through the
    ''' Graphics property, before any drawing method runs.
    ''' </summary>
    Public mGraphics As Graphics
    Dim mLocation As Point
    Dim mSize As Size
    Dim mPathPanw As Drawing2D.GraphicsPath
    Dim mPathKatw As Drawing2D.GraphicsPath
    Dim mPathAristera As Drawing2D.GraphicsPath
    Dim mPathDeksia As Drawing2D.GraphicsPath
    Dim mPathKentroA As Drawing2D.GraphicsPath
    Dim mPathKentroD As Drawing2D.GraphicsPath
    Dim mImageWithToothFace As Bitmap

#End Region

#Region " Method "


    ''' <summary>
    ''' The inner rectangle is inset by a quarter of the width and height on each side and spans
    ''' half of each, using integer division. Example: Location (10,20) and Size (40,80) give outer
    ''' right 50, outer bottom 100, inner left 20, inner right 40, inner top 40, inner bottom 80 and
    ''' middle 30. With a width of 42, Width \ 4 is 10 and Width \ 2 is 21, so the right margin is
    ''' one pixel wider than the left.
    ''' </summary>
    Public Sub SetLocationAndSize(ByVal Location As Point, ByVal Size As Size)
        mLocation = Location
        mSize = Size
        xRightBigRec = mLocation.X + mSize.Width
        yBottomBigRec = mLocation.Y + mSize.Height
        yTopSmallRec = mLocation.Y + mSize.Height \ 4
        xLeftSmallRec = mLocation.X + mSize.Width \ 4
        xRightSmallRec = xLeftSmallRec + mSize.Width \ 2
        ' Integer midpoint of the inner rectangle, the shared edge of the two central faces.
        xMiddleSmallRec = (xLeftSmallRec + xRightSmallRec) \ 2
        yBottomSmallRec = yTopSmallRec + mSize.Height \ 2

    End Sub

    ''' <summary>
    ''' Pens are translucent orange: alpha 90 for the whole tooth and 150 for the inner lines, so
    ''' the outline blends over whatever is already on the surface.
    ''' </summary>
    Public Sub DrawToothFaces()

        Dim Bolith As New Pen(Color.FromArgb(90, Color.Orange.R, Color.Orange.G, Color.Orange.B))
        Dim Gramh As New Pen(Color.FromArgb(150, Color.Orange.R, Color.Orange.G, Color.Orange.B))

        'Draw tooth
        mGraphics.DrawRectangle(Bolith, New Rectangle(mLocation, mSize))

        'Draw rect in the middle 
        mGraphics.DrawRectangle(Gramh, New Rectangle(New Point(xLeftSmallRec, yTopSmallRec), New Size(mSize.Width \ 2, mSize.Height \ 2)))

        'Draw the vertical line in the middle and the corner lines
        mGraphics.DrawLine(Gramh, xLeftSmallRec + mSize.Width \ 4, yTopSmallRec, xLeftSmallRec + mSize.Width \ 4, yBottomSmallRec)

        ' Each diagonal joins an outer corner to the matching inner corner, forming the borders
        ' between the four outer trapezoids. The vertical divider drawn before them uses
        ' xLeftSmallRec + Width \ 4, which equals xMiddleSmallRec for non-negative coordinates and
        ' size.
        mGraphics.DrawLine(Gramh, mLocation.X, mLocation.Y, xLeftSmallRec, yTopSmallRec)
        mGraphics.DrawLine(Gramh, mLocation.X, yBottomBigRec, xLeftSmallRec, yBottomSmallRec)

        mGraphics.DrawLine(Gramh, xRightBigRec, mLocation.Y, xRightSmallRec, yTopSmallRec)
        mGraphics.DrawLine(Gramh, xRightBigRec, yBottomBigRec, xRightSmallRec, yBottomSmallRec)
        ' The pens are created on every call, so they are released here.
        Bolith.Dispose()
        Gramh.Dispose()

    End Sub

    ''' <summary>
    ''' Paints only faces whose flag is set and leaves the others as drawn; Afxenika, Epifaneias and
    ''' Vothriou are ignored. The paths from CreateToothFacesPaths must already exist.
    ''' </summary>
    Public Sub FillToothFaces()
        If mblnPanw Then
            Me.FillPathPanw()
        End If
        If mblnKatw Then
            Me.FillPathKatw()
        End If
        If mblnAristera Then
            Me.FillPathAristera()
        End If
        If mblnDeksia Then
            Me.FillPathDeksia()
        End If
        If mblnKentroA Then
            Me.FillPathKentroA()
        End If
        If mblnKentroD Then
            Me.FillPathKentroD()
        End If
    End Sub

    ''' <summary>
    ''' Copies the six face flags from another instance; Afxenika, Epifaneias, Vothriou and this
    ''' instance's geometry and paths keep their values.
    ''' </summary>
    Public Sub SetToothFaces(ByVal toothFaces As cToothFaces)
        mblnPanw = toothFaces.Panw
        mblnKatw = toothFaces.Katw
        mblnAristera = toothFaces.Aristera
        mblnDeksia = toothFaces.Deksia
        mblnKentroA = toothFaces.KentroA
        mblnKentroD = toothFaces.KentroD

    End Sub


    ''' <summary>
    ''' The fill is GreenYellow at alpha 110, the same in all six fill methods. Each call blends
    ''' another translucent layer, so filling the same face twice deepens its tint until the surface
    ''' is repainted.
    ''' </summary>
    Public Sub FillPathPanw()
        Dim Color1 As Color = Color.FromArgb(110, Color.GreenYellow.R, Color.GreenYellow.G, Color.GreenYellow.B)

        Using Brush1 As New SolidBrush(Color1)
            mGraphics.FillPath(Brush1, mPathPanw)
        End Using
    End Sub

    Public Sub FillPathKatw()
        Dim Color1 As Color = Color.FromArgb(110, Color.GreenYellow.R, Color.GreenYellow.G, Color.GreenYellow.B)

        Using Brush1 As New SolidBrush(Color1)
            mGraphics.FillPath(Brush1, mPathKatw)
        End Using
    End Sub

    Public Sub FillPathAristera()
        Dim Color1 As Color = Color.FromArgb(110, Color.GreenYellow.R, Color.GreenYellow.G, Color.GreenYellow.B)
        Using Brush1 As New SolidBrush(Color1)
            mGraphics.FillPath(Brush1, mPathAristera)
        End Using
    End Sub


    Public Sub FillPathDeksia()
        Dim Color1 As Color = Color.FromArgb(110, Color.GreenYellow.R, Color.GreenYellow.G, Color.GreenYellow.B)
        Using Brush1 As New SolidBrush(Color1)
            mGraphics.FillPath(Brush1, mPathDeksia)
        End Using
    End Sub

    Public Sub FillPathKentroA()
        Dim Color1 As Color = Color.FromArgb(110, Color.GreenYellow.R, Color.GreenYellow.G, Color.GreenYellow.B)
        Using Brush1 As New SolidBrush(Color1)
            mGraphics.FillPath(Brush1, mPathKentroA)
        End Using
    End Sub

    Public Sub FillPathKentroD()
        Dim Color1 As Color = Color.FromArgb(110, Color.GreenYellow.R, Color.GreenYellow.G, Color.GreenYellow.B)
        Using Brush1 As New SolidBrush(Color1)
            mGraphics.FillPath(Brush1, mPathKentroD)
        End Using
    End Sub

    ''' <summary>
    ''' Builds one closed polygon per face from the coordinates set by SetLocationAndSize. Each call
    ''' replaces the previous paths, so it must be rerun after the location or size changes. With
    ''' the example above, the top face runs (10,20), (50,20), (40,40), (20,40).
    ''' </summary>
    Public Sub CreateToothFacesPaths()
        mPathPanw = New GraphicsPath
        mPathPanw.AddPolygon(New Point() {New Point(mLocation.X, mLocation.Y), New Point(xRightBigRec, mLocation.Y), New Point(xRightSmallRec, yTopSmallRec), New Point(xLeftSmallRec, yTopSmallRec)})

        mPathKatw = New GraphicsPath
        mPathKatw.AddPolygon(New Point() {New Point(xLeftSmallRec, yBottomSmallRec), New Point(xRightSmallRec, yBottomSmallRec), New Point(xRightBigRec, yBottomBigRec), New Point(mLocation.X, yBottomBigRec)})

        ' The left face is the trapezoid between the outer left edge and the inner left edge.
        mPathAristera = New GraphicsPath
        mPathAristera.AddPolygon(New Point() {New Point(xLeftSmallRec, yBottomSmallRec), New Point(mLocation.X, yBottomBigRec), New Point(mLocation.X, mLocation.Y), New Point(xLeftSmallRec, yTopSmallRec)})

        mPathDeksia = New GraphicsPath
        mPathDeksia.AddPolygon(New Point() {New Point(xRightBigRec, mLocation.Y), New Point(xRightBigRec, yBottomBigRec), New Point(xRightSmallRec, yBottomSmallRec), New Point(xRightSmallRec, yTopSmallRec)})

        ' The inner rectangle is split at xMiddleSmallRec into this left half and the right half
        ' below.
        mPathKentroA = New GraphicsPath
        mPathKentroA.AddPolygon(New Point() {New Point(xLeftSmallRec, yTopSmallRec), New Point(xMiddleSmallRec, yTopSmallRec), New Point(xMiddleSmallRec, yBottomSmallRec), New Point(xLeftSmallRec, yBottomSmallRec)})

        mPathKentroD = New GraphicsPath
        mPathKentroD.AddPolygon(New Point() {New Point(xMiddleSmallRec, yTopSmallRec), New Point(xRightSmallRec, yTopSmallRec), New Point(xRightSmallRec, yBottomSmallRec), New Point(xMiddleSmallRec, yBottomSmallRec)})

    End Sub

    ''' <summary>
    ''' Highlights the face under the pointer without changing any flag. Paths are tested in a fixed
    ''' order: left, right, bottom, central left, central right, top. The first hit wins, so a point
    ''' on a shared border goes to the earlier path. e.X and e.Y must be in the same coordinate
    ''' space as Location.
    ''' </summary>
    Public Sub MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If mPathAristera.IsVisible(e.X, e.Y) Then
            Me.FillPathAristera()
        ElseIf mPathDeksia.IsVisible(e.X, e.Y) Then
            Me.FillPathDeksia()
        ElseIf mPathKatw.IsVisible(e.X, e.Y) Then
            Me.FillPathKatw()
        ElseIf mPathKentroA.IsVisible(e.X, e.Y) Then
            Me.FillPathKentroA()
        ElseIf mPathKentroD.IsVisible(e.X, e.Y) Then
            Me.FillPathKentroD()
        ElseIf mPathPanw.IsVisible(e.X, e.Y) Then
            Me.FillPathPanw()
        End If
    End Sub


    ''' <summary>
    ''' Toggles the flag of the face under the release point and fills it, using the same test order
    ''' as MouseMove. The face is filled whether its flag turned on or off. A point outside all
    ''' paths changes nothing but still raises AreaClicked.
    ''' </summary>
    Public Sub MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If mPathAristera.IsVisible(e.X, e.Y) Then
            mblnAristera = Not mblnAristera
            Me.FillPathAristera()
        ElseIf mPathDeksia.IsVisible(e.X, e.Y) Then
            mblnDeksia = Not mblnDeksia
            Me.FillPathDeksia()
        ElseIf mPathKatw.IsVisible(e.X, e.Y) Then
            mblnKatw = Not mblnKatw
            Me.FillPathKatw()
        ElseIf mPathKentroA.IsVisible(e.X, e.Y) Then
            mblnKentroA = Not mblnKentroA
            Me.FillPathKentroA()
        ElseIf mPathKentroD.IsVisible(e.X, e.Y) Then
            mblnKentroD = Not mblnKentroD
            Me.FillPathKentroD()
        ElseIf mPathPanw.IsVisible(e.X, e.Y) Then
            mblnPanw = Not mblnPanw
            Me.FillPathPanw()
        End If
        RaiseEvent AreaClicked(Me, e)
    End Sub


    ''' <summary>
    ''' Returns True when any of the nine flags is set, including the three that have no drawn face.
    ''' </summary>
    Public Function ExeiEpilegmeniPerioxi() As Boolean

        If mblnPanw Or mblnKatw Or mblnAristera Or mblnDeksia Or mblnKentroA Or mblnKentroD Or mblnAfxenika Or mblnEpifaneias Or mblnVothriou Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region " Properties "

    Public Property Panw() As Boolean
        Get
            Panw = mblnPanw
        End Get
        Set(ByVal value As Boolean)
            mblnPanw = value
        End Set
    End Property

    Public Property Katw() As Boolean
        Get
            Katw = mblnKatw
        End Get
        Set(ByVal value As Boolean)
            mblnKatw = value
        End Set
    End Property

    Public Property Aristera() As Boolean
        Get
            Aristera = mblnAristera
        End Get
        Set(ByVal value As Boolean)
            mblnAristera = value
        End Set
    End Property

    Public Property Deksia() As Boolean
        Get
            Deksia = mblnDeksia
        End Get
        Set(ByVal value As Boolean)
            mblnDeksia = value
        End Set
    End Property

    Public Property KentroA() As Boolean
        Get
            KentroA = mblnKentroA
        End Get
        Set(ByVal value As Boolean)
            mblnKentroA = value
        End Set
    End Property

    Public Property KentroD() As Boolean
        Get
            KentroD = mblnKentroD
        End Get
        Set(ByVal value As Boolean)
            mblnKentroD = value
        End Set
    End Property


    Public Property Afxenika() As Boolean
        Get
            Afxenika = mblnAfxenika
        End Get
        Set(ByVal value As Boolean)
            mblnAfxenika = value
        End Set
    End Property
    Public Property Epifaneias() As Boolean
        Get
            Epifaneias = mblnEpifaneias
        End Get
        Set(ByVal value As Boolean)
            mblnEpifaneias = value
        End Set
    End Property
    Public Property Vothriou() As Boolean
        Get
            Vothriou = mblnVothriou
        End Get
        Set(ByVal value As Boolean)
            mblnVothriou = value
        End Set
    End Property


    ''' <summary>
    ''' Wraps the same object as the public mGraphics field, so either way of setting it has the
    ''' same effect.
    ''' </summary>
    Public Property Graphics() As Graphics
        Get
            Graphics = mGraphics
        End Get
        Set(ByVal value As Graphics)
            mGraphics = value
        End Set
    End Property

    ''' <summary>
    ''' There is no setter; Location and Size change only through SetLocationAndSize, which also
    ''' refreshes the derived coordinates.
    ''' </summary>
    Public ReadOnly Property Location() As Point
        Get
            Location = mLocation
        End Get
    End Property

    Public ReadOnly Property Size() As Size
        Get
            Size = mSize
        End Get
    End Property

    ''' <summary>
    ''' Replacing a path changes both the filled area and the hit test for that face, regardless of
    ''' the stored coordinates.
    ''' </summary>
    Public Property PathPanw() As Drawing2D.GraphicsPath
        Get
            PathPanw = mPathPanw
        End Get
        Set(ByVal value As Drawing2D.GraphicsPath)
            mPathPanw = value

        End Set
    End Property
    Public Property PathKatw() As Drawing2D.GraphicsPath
        Get
            PathKatw = mPathKatw
        End Get
        Set(ByVal value As Drawing2D.GraphicsPath)
            mPathKatw = value
        End Set
    End Property

    Public Property PathAristera() As Drawing2D.GraphicsPath
        Get
            PathAristera = mPathAristera
        End Get
        Set(ByVal value As Drawing2D.GraphicsPath)
            mPathAristera = value
        End Set
    End Property
    Public Property PathDeksia() As Drawing2D.GraphicsPath
        Get
            PathDeksia = mPathDeksia
        End Get
        Set(ByVal value As Drawing2D.GraphicsPath)
            mPathDeksia = value
        End Set
    End Property
    Public Property PathKentroA() As Drawing2D.GraphicsPath
        Get
            PathKentroA = mPathKentroA
        End Get
        Set(ByVal value As Drawing2D.GraphicsPath)
            mPathKentroA = value
        End Set
    End Property
    Public Property PathKentroD() As Drawing2D.GraphicsPath
        Get
            PathKentroD = mPathKentroD
        End Get
        Set(ByVal value As Drawing2D.GraphicsPath)
            mPathKentroD = value
        End Set
    End Property

    ''' <summary>
    ''' Only stored and returned; nothing in this class reads it.
    ''' </summary>
    Public Property ImageWithToothFace() As Bitmap
        Get
            ImageWithToothFace = mImageWithToothFace
        End Get
        Set(ByVal value As Bitmap)
            mImageWithToothFace = value
        End Set
    End Property
#End Region

End Class

#Region " cToothFacesCollection "
<Serializable()> _
Public Class cToothFacesCollection
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' DirectCast throws InvalidCastException if an element of another type was added through the
    ''' IList interface. An index outside 0 to Count - 1 throws ArgumentOutOfRangeException from the
    ''' underlying list.
    ''' </summary>
    Default Public Property Item(ByVal iIndex As Integer) As cToothFaces
        Get
            Return DirectCast(List(iIndex), cToothFaces)
        End Get
        Set(ByVal Value As cToothFaces)
            List(iIndex) = Value
        End Set
    End Property
    'add the item list
    Public Sub Add(ByVal oToothFaces As cToothFaces)
        ' Appends at the end; the same instance can be added more than once.
        List.Add(oToothFaces)
    End Sub



End Class

#End Region
