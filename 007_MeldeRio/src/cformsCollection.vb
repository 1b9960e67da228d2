' Keeps Windows Forms in a typed list over CollectionBase; Add and Remove pass forms through, and
' the default Item property casts stored entries back to Form.
Option Explicit On
Option Strict On

Public Class cformsCollection
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal frm As System.Windows.Forms.Form)
        List.Add(frm)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As System.Windows.Forms.Form
        Get
            ' An out-of-range index raises ArgumentOutOfRangeException from the inner list.
            Item = CType(List(iIndex), System.Windows.Forms.Form)
        End Get
        Set(ByVal Value As System.Windows.Forms.Form)
            List(iIndex) = Value
        End Set
    End Property

    Public Sub Remove(ByVal frm As System.Windows.Forms.Form)
        List.Remove(frm)
    End Sub

End Class
