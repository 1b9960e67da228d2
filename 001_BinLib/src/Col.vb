Imports System.Drawing
''' <summary>
''' Also don't know.
''' </summary>
<System.Serializable> Public Class Col
    Inherits CollectionBase

    Public Sub add(ByVal pt As Point)
        [List].Add(pt)
    End Sub

    ''' <summary>
    ''' Item unboxes the stored Point; an index outside 0 to Count minus 1 throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Function Item(ByVal i As Integer) As Point
        Return CType([List](i), Point)
    End Function

End Class
