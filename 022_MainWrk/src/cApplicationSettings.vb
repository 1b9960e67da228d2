''' <summary>
''' Holds one settings flag, RolesEnabled, as a plain property with no behaviour of its own.
''' </summary>
Public Class cApplicationSettings


#Region " Attributes - Properties "

    Private _RolesEnabled As Boolean
    Public Property RolesEnabled() As Boolean
        Get
            Return _RolesEnabled
        End Get
        Set(ByVal Value As Boolean)
            _RolesEnabled = Value
        End Set
    End Property

#End Region

End Class
