Imports System.IO
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography

Public Class cCryptography
    ''' <summary>
    ''' Hashes the UTF-8 bytes of the text with SHA-1 and returns the 20-byte digest in Base64,
    ''' which is always 28 characters ending in one "=".
    ''' </summary>
    Public Function HashText(ByVal TextToHash As String) As String
        Dim oSha1Hasher As New SHA1CryptoServiceProvider()
        Dim arrStringToByte As Byte()
        Dim arrHash As Byte()
        Dim strHash As String

        arrStringToByte = Encoding.UTF8.GetBytes(TextToHash)
        arrHash = oSha1Hasher.ComputeHash(arrStringToByte)
        oSha1Hasher.Clear()
        strHash = Convert.ToBase64String(arrHash)

        Return strHash
    End Function

    ''' <summary>
    ''' Encrypts with DES using the provider's default mode and padding. Key and IV text are cut or
    ''' space-padded to 8 characters, and their UTF-8 bytes must come to exactly 8, so any non-ASCII
    ''' character among them makes CreateEncryptor throw.
    ''' </summary>
    Public Function EncryptString(ByVal Value As String, ByVal Key As String, ByVal IV As String) As String
        Dim bIV As Byte()
        Dim bKey As Byte()
        Dim bValue As Byte()
        Dim oEncryptor As ICryptoTransform
        Dim oCryptoStream As CryptoStream

        Dim EncryptionServiceProvider As New DESCryptoServiceProvider()
        Dim OutputStream As MemoryStream

        Dim EncryptedMessage As String
        bKey = Encoding.UTF8.GetBytes(GetStringForKey(Key, 8))
        bIV = Encoding.UTF8.GetBytes(GetStringForKey(IV, 8))
        oEncryptor = EncryptionServiceProvider.CreateEncryptor(bKey, bIV)
        bValue = Encoding.UTF8.GetBytes(Value)
        OutputStream = New MemoryStream
        oCryptoStream = New CryptoStream(OutputStream, oEncryptor, CryptoStreamMode.Write)
        oCryptoStream.Write(bValue, 0, bValue.Length)
        oCryptoStream.FlushFinalBlock()
        ' FlushFinalBlock has already written the padded last block. Close also closes
        ' OutputStream, but ToArray still returns the data of a closed MemoryStream.
        oCryptoStream.Close()
        EncryptedMessage = Convert.ToBase64String(OutputStream.ToArray)

        Return EncryptedMessage
    End Function

    ''' <summary>
    ''' Reverses EncryptString. Value must be Base64 text produced by it, and Key and IV must match
    ''' after the same 8-character trimming; otherwise FromBase64String throws, or decryption
    ''' usually fails in FlushFinalBlock with a padding error.
    ''' </summary>
    Public Function DecryptString(ByVal Value As String, ByVal Key As String, ByVal IV As String) As String
        Dim bIV As Byte()
        Dim bKey As Byte()
        Dim bValue As Byte()
        Dim oDecryptor As ICryptoTransform
        Dim oCryptoStream As CryptoStream

        Dim EncryptionServiceProvider As New DESCryptoServiceProvider()
        Dim OutputStream As MemoryStream
        Dim DecryptedMessage As String

        ' No data decrypts to no text, as on .NET (Mono's decryptor throws on an empty final block).
        If Value = "" Then Return ""
        bKey = Encoding.UTF8.GetBytes(GetStringForKey(Key, 8))
        bIV = Encoding.UTF8.GetBytes(GetStringForKey(IV, 8))
        oDecryptor = EncryptionServiceProvider.CreateDecryptor(bKey, bIV)
        bValue = Convert.FromBase64String(Value)
        OutputStream = New MemoryStream
        oCryptoStream = New CryptoStream(OutputStream, oDecryptor, CryptoStreamMode.Write)
        oCryptoStream.Write(bValue, 0, bValue.Length)
        oCryptoStream.FlushFinalBlock()
        oCryptoStream.Close()
        DecryptedMessage = Encoding.UTF8.GetString(OutputStream.ToArray)

        Return DecryptedMessage
    End Function

    ''' <summary>
    ''' Forces text to exactly chars characters by cutting it or right-padding it with spaces: "abc"
    ''' with 8 gives "abc" plus five spaces.
    ''' </summary>
    Public Function GetStringForKey(ByVal value As String, ByVal chars As Integer) As String
        Dim ReturnValue As String
        If value.Length >= chars Then
            ReturnValue = value.Substring(0, chars)
        Else
            ReturnValue = value & Space(chars - value.Length)
        End If
        Return ReturnValue
    End Function

    Public Function GenerateMD5Hash(ByVal SourceText As String) As String
        ' Encoding.Default depends on the platform and system settings, unlike HashText's fixed
        ' UTF-8, so non-ASCII text can hash differently across machines.
        Dim bytSource As Byte() = System.Text.Encoding.Default.GetBytes(SourceText)
        Dim bytHash() As Byte
        Dim sb As New System.Text.StringBuilder(32)
        Dim i As Integer
        Dim sReturnText As String

        Dim CSP As New System.Security.Cryptography.MD5CryptoServiceProvider

        bytHash = CSP.ComputeHash(bytSource)

        For i = 0 To bytHash.Length - 1
            ' Convert.ToString(byte, 16) drops the leading zero, so bytes below 16 get one added:
            ' 10 becomes "0a", which keeps the result at 32 lowercase hex characters.
            If (bytHash(i) < 16) Then sb.Append("0")
            sb.Append(System.Convert.ToString(bytHash(i), 16))
        Next

        sReturnText = sb.ToString
        Return sReturnText
    End Function
End Class
