''' <summary>
''' Groups fixed title strings in the nested FaceFileTitles class. Each title is a shared read-only
''' property, so it is read through the class name without creating an instance. Each call returns
''' the same literal, so the names cannot be changed at run time.
''' </summary>
Public Class cShared

    Public Class FaceFileTitles
        Public Shared ReadOnly Property Apw() As String
            Get
                Return "Apw"
            End Get
        End Property
        Public Shared ReadOnly Property Egys() As String
            Get
                Return "Egys"
            End Get
        End Property
        Public Shared ReadOnly Property Par() As String
            Get
                Return "Par"
            End Get
        End Property
        Public Shared ReadOnly Property Glws() As String
            Get
                Return "Glws"
            End Get
        End Property
        ''' <summary>
        ''' The property name and the returned text differ here. MasA returns "ApwMas", which is the
        ''' value of Apw followed by "Mas".
        ''' </summary>
        Public Shared ReadOnly Property MasA() As String
            Get
                Return "ApwMas"
            End Get
        End Property
        ''' <summary>
        ''' Likewise, MasD returns "EgysMas", which is the value of Egys followed by "Mas".
        ''' </summary>
        Public Shared ReadOnly Property MasD() As String
            Get
                Return "EgysMas"
            End Get
        End Property
        Public Shared ReadOnly Property Afxenika() As String
            Get
                Return "Afxenika"
            End Get
        End Property
        Public Shared ReadOnly Property Epifaneias() As String
            Get
                Return "Epifaneias"
            End Get
        End Property
        Public Shared ReadOnly Property Vothriou() As String
            Get
                Return "Vothriou"
            End Get
        End Property
    End Class
End Class
