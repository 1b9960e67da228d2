''' <summary>
''' A treatment category with an integer ID and a description; ToString returns the description so
''' the object can be listed directly by its text.
''' </summary>
Public Class cTreatmentWorkCategory
    Private mID As Integer
    Private mstrDescription As String


    ''' <summary>
    ''' The category collection uses ID 0 for its "without selection" entry.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return mID
        End Get
        Set(ByVal Value As Integer)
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


    Public Overrides Function ToString() As String
        Return mstrDescription
    End Function
End Class
