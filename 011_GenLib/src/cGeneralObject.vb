''' <summary>
''' Pairs a string Id with a Description, optional Details and any attached object. ToString returns
''' Description, so controls that show items through ToString display it. GetIDAsInteger converts Id
''' with CInt and throws for non-numeric text.
''' </summary>
Public Class cGeneralObject
    Public Id As String
    Public Description As String
    Public Details As String

    Public Obj As Object

    Public Overrides Function ToString() As String
        Return Me.Description
    End Function

    Public Sub New(ByVal Id As String, ByVal Description As String)
        Me.Id = Id
        Me.Description = Description
    End Sub

    Public Sub New(ByVal Id As String, ByVal Description As String, ByVal Details As String)
        Me.Id = Id
        Me.Description = Description
        Me.Details = Details
    End Sub

    Public Sub New()
        'nothing
    End Sub

    Public Function GetIDAsInteger() As Integer
        Return CInt(Me.Id)
    End Function
End Class
