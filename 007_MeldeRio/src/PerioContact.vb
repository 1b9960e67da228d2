''' <summary>
''' Holds a point, a two-valued contact type and a drawing rectangle, and converts the point and
''' type to and from text shaped "X,Y:type". One constructor takes the values directly and the other
''' parses that text, and both set them through CreateObject. DrawRectangle is never part of the
''' text.
''' </summary>
Public Class PerioContact
    Private _Location As Point
    Public Property Location() As Point
        Get
            Return _Location
        End Get
        Set(value As Point)
            _Location = value
        End Set
    End Property
    Public Enum PerioContactType
        Red
        Blue
    End Enum
    Private _ContactType As PerioContactType

    Public Property ContactType() As PerioContactType
        Get
            Return _ContactType
        End Get
        Set(value As PerioContactType)
            _ContactType = value
        End Set
    End Property
    Private _DrawRectangle As Rectangle

    Public Property DrawRectangle() As Rectangle
        Get
            Return _DrawRectangle
        End Get
        Set(value As Rectangle)
            _DrawRectangle = value
        End Set
    End Property
    ''' <summary>
    ''' Only the left button gives Red; every other value, including Right or None, gives Blue.
    ''' </summary>
    Public Shared Function GetContactTypeFromMouseButton(ByVal mouseButton As MouseButtons) As PerioContactType
        If mouseButton = Windows.Forms.MouseButtons.Left Then
            Return PerioContactType.Red
        Else
            Return PerioContactType.Blue
        End If
    End Function
    Public Sub New(ByVal location As Point, ByVal perioContactType As PerioContactType)
        CreateObject(location, perioContactType)
    End Sub
    Private Sub CreateObject(ByVal newLocation As Point, ByVal newContactType As PerioContactType)
        Me.Location = newLocation
        Me.ContactType = newContactType
    End Sub
    Public Sub New(ByVal strPerioContact As String)
        Dim str() As String = strPerioContact.Split(New String() {":"}, StringSplitOptions.RemoveEmptyEntries)
        Dim str2() As String = str(0).Split(New String() {","}, StringSplitOptions.RemoveEmptyEntries)
        ' Example: "12,34:1" splits into "12,34" and "1", giving Point(12,34) and Blue, since Red
        ' is 0 and Blue is 1 by declaration order.
        CreateObject(New Point(CInt(str2(0)), CInt(str2(1))), CType(CInt(str(1)), PerioContactType))
    End Sub
    ''' <summary>
    ''' Writes the form the string constructor reads back, so a round trip keeps location and type
    ''' but loses DrawRectangle.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.Location.X.ToString & "," & Me.Location.Y.ToString & ":" & CInt(Me.ContactType).ToString
    End Function
End Class
