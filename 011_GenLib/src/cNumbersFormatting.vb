''' <summary>
''' Formats bytes as rounded kilobytes: 1 to 1024 bytes give "1 kb", zero or less gives "0 kb", and
''' Math.Round sends 2560 to "2 kb".
''' </summary>
Public Class cNumbersFormatting
    Public Shared Function BytesToKilobytes(ByVal lBytes As Long) As String
        Dim lBytesToUse As Long = 0
        If lBytes <= 1024 AndAlso lBytes > 0 Then
            lBytesToUse = 1024
        ElseIf lBytes > 1024 Then
            lBytesToUse = lBytes
        End If
        Dim strOut As String = String.Format("{0} kb", FormatNumber(Math.Round(lBytesToUse / 1024, 0), 0))
        Return strOut
    End Function
End Class
