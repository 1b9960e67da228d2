' Holds the source part of an IRC line, such as nick!user@host, and extracts the nick from it.
Option Strict On
Option Explicit On
Public Class prefix
    Private mstrValue As String
    Public Sub Clear()
        mstrValue = ""
    End Sub
    Friend Property Value() As String
        Get
            Return mstrValue
        End Get
        Set(ByVal Value As String)
            mstrValue = Value
        End Set
    End Property

    Friend Function getNick() As String
        Try
            ' Takes the text before "!"; if there is no "!" or no value, the exception is caught
            ' and an empty string is returned.
            Return mstrValue.Substring(0, mstrValue.IndexOf("!"))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Friend Function getUser() As String
        Return ""
    End Function

    Friend Function getHost() As String
        Return ""
    End Function
End Class
