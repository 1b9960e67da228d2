''' <summary>
''' Stores Rectangle values boxed, so Item returns a copy that must be set back to change the list.
''' </summary>
<System.Serializable> Public Class cRectanglesCollection
    Inherits CollectionBase

    Public Sub Add(ByVal oRectangle As System.Drawing.Rectangle)
        List.Add(oRectangle)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As System.Drawing.Rectangle
        Get
            Return CType([List](iIndex), System.Drawing.Rectangle)
        End Get
        Set(ByVal Value As System.Drawing.Rectangle)
            [List](iIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Removes the first rectangle equal by value; if none matches, it throws ArgumentException.
    ''' </summary>
    Public Sub Remove(ByVal obj As System.Drawing.Rectangle)
        List.Remove(obj)
    End Sub
End Class
