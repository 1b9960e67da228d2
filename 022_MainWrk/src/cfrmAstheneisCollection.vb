''' <summary>
''' Keeps open forms in a 1-based Visual Basic Collection: Item passes the index straight through,
''' so the first form is at 1. Remove compares by reference and drops only the first match, and
''' enumeration yields the forms in the order they were added.
''' </summary>
Public Class cfrmAstheneisCollection
    Implements IEnumerable

    Private c As New Collection

    Public Sub Add(ByVal f As Form)

        c.Add(f)

    End Sub

    Public Sub Remove(ByVal f As Form)

        For i As Integer = 1 To c.Count

            If (f Is c.Item(i)) Then
                c.Remove(i)
                Exit For
            End If
        Next

    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As Form
        Get
            Return CType(c.Item(index), Form)
        End Get
    End Property

    Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return (c.GetEnumerator)
    End Function

End Class
