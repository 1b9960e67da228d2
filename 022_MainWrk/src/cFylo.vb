Imports System.Resources

''' <summary>
''' Pairs a Fylo value with display text.
''' </summary>
Public Class cFylo
    Private m_strFyloDescription As String
    Public Property FyloDescription() As String
        Get
            Return m_strFyloDescription
        End Get
        Set(ByVal value As String)
            m_strFyloDescription = value
        End Set
    End Property

    Private m_enumFylo As MainWrk.Fylo
    Public Property Fylo() As MainWrk.Fylo
        Get
            Return m_enumFylo
        End Get
        Set(ByVal value As MainWrk.Fylo)
            m_enumFylo = value
        End Set
    End Property

#Region "Functions"
    ''' <summary>
    ''' Returns the description rather than the enum name, so a bound list shows the text; it is
    ''' Nothing until FyloDescription is set.
    ''' </summary>
    Public Overrides Function ToString() As String

        Return m_strFyloDescription

    End Function
#End Region
End Class
