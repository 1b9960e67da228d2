' Holds one raw IRC line and splits it into prefix, command and parameters. The caller sets Value,
' calls createPrefix, and then calls createCommand, which reads Prefix.Value to decide where the
' command starts and fills the shared Params object. Clear should run between lines, because
' fields a parse leaves unset keep their old values.
Option Explicit On
Public Class cIRCMessage

    Private mstrValue As String
#Region "Parse IRC Message"
    Private objPrefix As New prefix
    Private mstrCommand As String
    Private mobjParams As New Params

    Public Sub Clear()
        mstrValue = ""
        mstrCommand = ""
        Prefix.Clear()
        Params.Clear()
    End Sub

    Public Property Value() As String
        Get
            Return mstrValue
        End Get
        Set(ByVal Value As String)
            mstrValue = Value
        End Set
    End Property


    Public Sub createPrefix()
        'cek ada ga prefixnya
        If mstrValue.IndexOf(":") = 0 Then
            ' For ":nick!u@h PRIVMSG #chan :hello there" the first space is at 9, so Substring(1,
            ' 8) gives "nick!u@h"; a line with no space makes the length negative and throws.
            Prefix.Value = mstrValue.Substring(1, mstrValue.IndexOf(" ") - 1)
        Else
            Prefix.Value = ""
        End If
    End Sub

    Public Sub createCommand()
        Dim sTemp As String
        Dim iPosisiSpasi As Integer
        Dim iPosisiTitikDua As Integer

        iPosisiSpasi = mstrValue.IndexOf(" ")
        'cari titik dua yang ke-2
        iPosisiTitikDua = mstrValue.IndexOf(":", iPosisiSpasi + 1)
        If iPosisiTitikDua > -1 Then
            Params.Trailing = mstrValue.Substring(iPosisiTitikDua + 1)
        End If
        'INI MENENTUKAN POSISI MULAI BUAT CARI DATANYA
        If Prefix.Value = "" Then
            mstrCommand = mstrValue.Substring(0, iPosisiSpasi)
            'INI AKHIRNYA PARAMETER
            If iPosisiTitikDua <> iPosisiSpasi + 1 Then
                'ADA BANYAK MIDDLE
                If iPosisiTitikDua > -1 Then
                    ' Subtracting 2 drops the single space before the colon from the middle text.
                    sTemp = mstrValue.Substring(iPosisiSpasi + 1, iPosisiTitikDua - iPosisiSpasi - 2)
                Else
                    sTemp = mstrValue.Substring(iPosisiSpasi + 1)
                End If
                Params.Middle = sTemp.Split(Char.Parse(" "))
            End If
        Else
            'INI MENENTUKAN POSISI SELESAI BUAT CARI COMMAND (PREFIX DULU)
            Dim iYangKedua As Integer
            iYangKedua = mstrValue.IndexOf(" ", iPosisiSpasi + 1)
            ' With a prefix, the command lies between the first and second spaces: Substring(10,
            ' 7) gives "PRIVMSG", and Middle becomes {"#chan"}.
            mstrCommand = mstrValue.Substring(iPosisiSpasi + 1, iYangKedua - iPosisiSpasi - 1)
            If iPosisiTitikDua <> iYangKedua + 1 Then
                If iPosisiTitikDua > -1 Then
                    sTemp = mstrValue.Substring(iYangKedua + 1, iPosisiTitikDua - iYangKedua - 2)
                Else
                    sTemp = mstrValue.Substring(iYangKedua + 1)
                End If

                Params.Middle = sTemp.Split(Char.Parse(" "))
            End If
        End If
    End Sub


    Friend Property Prefix() As prefix
        Get
            Return objPrefix
        End Get
        Set(ByVal Value As prefix)
            objPrefix = Value
        End Set
    End Property
    Public Property Command() As String
        Get
            Return mstrCommand
        End Get
        Set(ByVal Value As String)
            mstrCommand = Value
        End Set
    End Property
    Public Property Params() As Params
        Get
            Return mobjParams
        End Get
        Set(ByVal Value As Params)
            mobjParams = Value
        End Set
    End Property
#End Region
End Class
