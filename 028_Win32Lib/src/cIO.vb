''' <summary>
''' Reads a volume's serial number through GetVolumeInformationA and formats it as eight uppercase
''' hex digits. The label and file-system buffers are passed with zero sizes, so only the serial is
''' asked for. Short values are left-padded, so 6699 gives "00001A2B", and a negative Integer gives
''' its full two's-complement hex.
''' </summary>
Public Class cIO
    Private Declare Function GetVolumeSerialNumber Lib "kernel32.dll" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Integer, ByVal lpMaximumComponentLength As Integer, ByVal lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer

    Public Function VolumeSerialNumber(ByVal RootPath As String) As String
        Dim intSerial As Integer
        Dim strSerial As String
        Dim strDriveLabel As String
        Dim strOutput As String


        If GetVolumeSerialNumber(RootPath, strDriveLabel, 0, intSerial, 0, 0, strOutput, 0) > -1 Then
            strSerial = Hex(intSerial).PadLeft(8, "0"c)
            VolumeSerialNumber = strSerial
        Else
            VolumeSerialNumber = "00000000"
        End If

    End Function
End Class
