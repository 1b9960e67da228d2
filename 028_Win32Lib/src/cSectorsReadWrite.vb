''' <summary>
''' Reads and writes raw bytes on a floppy volume by opening the drive letter as a device path
''' (\\.\X:) and moving whole 512-byte sectors. The public DirectReadFloppy and DirectWriteFloppy
''' check the platform through IsWindowsNT and then call the NT routines. A read turns the requested
''' byte span into a sector count, reads those sectors from the start sector and copies out the
''' wanted slice. A write is read-modify-write: it reads the covering sectors through
''' DirectReadFloppyNT, lays the string's bytes over them at the offset, then locks, writes, flushes
''' and unlocks that same range.
''' </summary>
Public Class cSectorsReadWrite

#Region " API "
    Private Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" (ByRef LpVersionInformation As OSVERSIONINFO) As Integer
    Private Declare Function FlushFileBuffers Lib "kernel32" (ByVal hFile As Integer) As Integer
    Private Declare Function LockFile Lib "kernel32" (ByVal hFile As Integer, ByVal dwFileOffsetLow As Integer, ByVal dwFileOffsetHigh As Integer, ByVal nNumberOfBytesToLockLow As Integer, ByVal nNumberOfBytesToLockHigh As Integer) As Integer
    Private Declare Function UnlockFile Lib "kernel32" (ByVal hFile As Integer, ByVal dwFileOffsetLow As Integer, ByVal dwFileOffsetHigh As Integer, ByVal nNumberOfBytesToUnlockLow As Integer, ByVal nNumberOfBytesToUnlockHigh As Integer) As Integer
    Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByVal pDst As Byte, ByVal pSrc As Byte, ByVal ByteLen As Long)
    ''' <summary>
    ''' This IntPtr overload is the one used; it copies between addresses of pinned managed arrays.
    ''' </summary>
    Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByVal pDst As System.IntPtr, ByVal pSrc As System.IntPtr, ByVal ByteLen As Long)
    Private Declare Function SetFilePointer Lib "kernel32" (ByVal hFile As Integer, ByVal lDistanceToMove As Integer, ByRef lpDistanceToMoveHigh As Integer, ByVal dwMoveMethod As Integer) As Integer
    Private Declare Function CreateFile Lib "kernel32" Alias "CreateFileA" (ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As Integer, ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As Integer) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer
    Private Declare Function WriteFile Lib "kernel32" (ByVal hFile As Integer, ByVal Buffer As Byte(), ByVal nNumberOfBytesToWrite As Integer, ByRef lpNumberOfBytesWritten As Integer, ByVal overlapped As Integer) As Integer

    ''' <summary>
    ''' A Byte array is blittable, so the marshaler pins it and ReadFile fills the managed array in
    ''' place.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint:="ReadFile")> _
    Private Shared Function ReadFile(ByVal hFile As Integer, ByVal Buffer As Byte(), _
              ByVal nNumberOfBytesToRead As Integer, ByRef lpNumberOfBytesRead As Integer, ByVal lpOverlapped As Integer) As Integer
    End Function

    Public Declare Function DeviceIoControl Lib "coredll.dll" (ByVal hDevice As Integer, ByVal dwIoControlCode As Integer, ByRef lpInBuffer As Integer, ByVal nInBufferSize As Integer, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.AnsiBStr)> ByRef lpOutBuffer As String, ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, ByRef lpOverlapped As Integer) As Integer()
#End Region

#Region " Declares "
    ''' <summary>
    ''' The layout matches the ANSI OSVERSIONINFO: five Integers followed by a 128-character fixed
    ''' buffer. The fixed size is what lets Len(osv) equal the size the API expects.
    ''' </summary>
    Private Structure OSVERSIONINFO
        Dim dwOSVersionInfoSize As Integer
        Dim dwMajorVersion As Integer
        Dim dwMinorVersion As Integer
        Dim dwBuildNumber As Integer
        Dim dwPlatformId As Integer
        <VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=128)> Public szCSDVersion As String
    End Structure

    Private Const VWIN32_DIOC_DOS_INT25 As Short = 2
    ''' <summary>
    ''' Every offset and length sent to the device is a multiple of this value. iStartSec * 512 must
    ''' fit in an Integer, so start sectors above 4194303 overflow.
    ''' </summary>
    Private Const FLOPPY_SECTOR_SIZE As Short = 512
    Private Const FILE_BEGIN As Short = 0
    Private Const GENERIC_READ As Integer = &H80000000
    Private Const GENERIC_WRITE As Integer = &H40000000
    Private Const FILE_SHARE_READ As Short = &H1
    Private Const FILE_SHARE_WRITE As Short = &H2
    Private Const OPEN_EXISTING As Short = 3
    ''' <summary>
    ''' When this is compared with an Integer handle, it widens to -1.
    ''' </summary>
    Private Const INVALID_HANDLE_VALUE As Short = -1

    'Passing Int 13h Function 2 through DeviceIoControl
    Private Structure DIOC_REGISTER
        Dim reg_EBX As Integer
        Dim reg_EDX As Integer
        Dim reg_ECX As Integer
        Dim reg_EAX As Integer
        Dim reg_EDI As Integer
        Dim reg_ESI As Integer
        Dim reg_Flags As Integer
    End Structure
#End Region

#Region " Functions "

    ''' <summary>
    ''' Returns cBytes bytes, starting iOffset bytes into sector iStartSec. The result is Nothing if
    ''' the device can't be opened.
    ''' </summary>
    Public Function DirectReadFloppy(ByVal sDrive As String, ByVal iStartSec As Integer, ByVal iOffset As Short, ByVal cBytes As Integer) As Byte()

        If IsWindowsNT() Then
            DirectReadFloppy = DirectReadFloppyNT(sDrive, iStartSec, iOffset, cBytes)
        Else
            DirectReadFloppy = DirectReadFloppyNT(sDrive, iStartSec, iOffset, cBytes)
        End If

    End Function

    ''' <summary>
    ''' Returns WriteFile's result, which is nonzero on success. It stays 0 when the platform isn't
    ''' NT or an earlier step exits.
    ''' </summary>
    Public Function DirectWriteFloppy(ByVal sDrive As String, ByVal iStartSec As Integer, ByVal iOffset As Integer, ByVal sWrite As String) As Integer

        If IsWindowsNT() Then
            DirectWriteFloppy = DirectWriteFloppyNT(sDrive, iStartSec, iOffset, sWrite)
        End If

    End Function

    ''' <summary>
    ''' bReadOk is ByRef so DirectWriteFloppyNT can tell whether the whole span was read. The public
    ''' read path ignores it.
    ''' </summary>
    Private Function DirectReadFloppyNT(ByVal sDrive As String, ByVal iStartSec As Integer, ByVal iOffset As Short, ByVal cBytes As Integer, Optional ByRef bReadOk As Boolean = False) As Byte()
        Dim hFile As Integer
        Dim bytesReturned As Integer

        Dim nberRead As Byte()
        ReDim nberRead(0)

        Dim bBuffer As Byte()

        ' "/" is floating division, so CInt rounds to nearest instead of truncating. With iOffset
        ' 100 and cBytes 200: 299/512 is about 0.58, which rounds to 1, plus 1 gives 2 sectors
        ' (1024 bytes).
        Dim nToRead = CInt(((iOffset + cBytes - 1) / FLOPPY_SECTOR_SIZE)) + 1

        'Open the file
        hFile = CreateFile("\\.\" & UCase(Microsoft.VisualBasic.Left(sDrive, 1)) & ":", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, 0, OPEN_EXISTING, 0, 0)

        ' Exiting here leaves the return value Nothing.
        If hFile = INVALID_HANDLE_VALUE Then
            'Showing a messagebox isn't a good idea in a DLL.
            Exit Function
        End If

        'Set the file pointer
        SetFilePointer(hFile, iStartSec * FLOPPY_SECTOR_SIZE, 0, FILE_BEGIN)

        'Read sectors
        ReDim bBuffer(cBytes - 1)
        ' Raw volume reads must cover whole sectors, so the read buffer is nToRead*512 bytes and
        ' the slice is taken out afterwards.
        ReDim nberRead(((nToRead * FLOPPY_SECTOR_SIZE) - 1))
        ' Success needs both a nonzero ReadFile result and enough bytes to cover iOffset + cBytes.
        bReadOk = ReadFile(hFile, nberRead, UBound(nberRead) + 1, bytesReturned, 0) <> 0 AndAlso bytesReturned >= iOffset + cBytes

        'Close the file handle
        CloseHandle(hFile)
        ' The copy runs whatever bReadOk says. Bytes that weren't read stay zero, because ReDim
        ' zero-fills the array.
        Array.Copy(nberRead, iOffset, bBuffer, 0, cBytes)
        DirectReadFloppyNT = bBuffer
    End Function


    ''' <summary>
    ''' Writes sWrite at iOffset bytes into sector iStartSec by rewriting every sector the text
    ''' touches.
    ''' </summary>
    Private Function DirectWriteFloppyNT(ByVal sDrive As String, ByVal iStartSec As Integer, ByVal iOffset As Integer, ByVal sWrite As String) As Integer
        Dim hFile As Integer
        Dim bBootSecBuffer As Byte()
        Dim bWriteBuffer As Byte()
        Dim lpNumWritten As Integer
        Dim badr As System.IntPtr
        Dim eadr As System.IntPtr
        Dim bHand As System.Runtime.InteropServices.GCHandle
        Dim eHand As System.Runtime.InteropServices.GCHandle

        ' Uses the same count formula as the read, with Len(sWrite). With iOffset 510 and 4
        ' characters: 513/512 is about 1.002, which rounds to 1, plus 1 gives 2 sectors, so a
        ' write that crosses a boundary covers both sectors.
        Dim nToRead As Integer = CInt((iOffset + Len(sWrite) - 1) / FLOPPY_SECTOR_SIZE) + 1
        'Open the file
        hFile = CreateFile("\\.\" & UCase(Microsoft.VisualBasic.Left(sDrive, 1)) & ":", GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, 0, OPEN_EXISTING, 0, 0)

        ' The function returns 0 here without writing anything.
        If hFile = INVALID_HANDLE_VALUE Then
            Exit Function
        End If

        Dim bReadOk As Boolean
        ' The read opens its own second handle, which works because both opens share read and
        ' write. Reading from offset 0 gives whole sectors, so the bytes around the text are
        ' written back unchanged.
        bBootSecBuffer = DirectReadFloppyNT(sDrive, iStartSec, 0, nToRead * FLOPPY_SECTOR_SIZE, bReadOk)
        ' On a failed or short read, the handle is closed and 0 is returned before anything is
        ' written.
        If Not bReadOk Then
            CloseHandle(hFile)
            Exit Function
        End If
        ' Encoding.Default converts the text with the system's ANSI code page.
        bWriteBuffer = System.Text.Encoding.Default.GetBytes(sWrite)

        ' Both arrays are pinned so the garbage collector can't move them while CopyMemory works
        ' on raw addresses. badr points at element iOffset of the sector buffer.
        bHand = System.Runtime.InteropServices.GCHandle.Alloc(bBootSecBuffer, System.Runtime.InteropServices.GCHandleType.Pinned)
        badr = System.Runtime.InteropServices.Marshal.UnsafeAddrOfPinnedArrayElement(bBootSecBuffer, iOffset)

        eHand = System.Runtime.InteropServices.GCHandle.Alloc(bWriteBuffer, System.Runtime.InteropServices.GCHandleType.Pinned)
        eadr = eHand.AddrOfPinnedObject

        CopyMemory(badr, eadr, Len(sWrite))
        ' The pins are released right after the copy. WriteFile marshals the array by itself
        ' later.
        bHand.Free()
        eHand.Free()

        'Set the file pointer
        SetFilePointer(hFile, iStartSec * FLOPPY_SECTOR_SIZE, 0, FILE_BEGIN)

        'Lock the file so no other process can access it
        LockFile(hFile, iStartSec * FLOPPY_SECTOR_SIZE, 0, nToRead * FLOPPY_SECTOR_SIZE, 0)
        ' The whole modified buffer is written back from the same start sector. The locked range
        ' equals the written range.
        DirectWriteFloppyNT = WriteFile(hFile, bBootSecBuffer, UBound(bBootSecBuffer) + 1, lpNumWritten, 0)

        ' Flushing pushes the data to the device before the range is unlocked and the handle
        ' closed.
        FlushFileBuffers(hFile)

        UnlockFile(hFile, iStartSec * FLOPPY_SECTOR_SIZE, 0, nToRead * FLOPPY_SECTOR_SIZE, 0)

        'Close the file handle
        CloseHandle(hFile)

    End Function

    ''' <summary>
    ''' Returns False if GetVersionEx fails or reports any platform other than NT.
    ''' </summary>
    Private Function IsWindowsNT() As Boolean
        Dim osv As OSVERSIONINFO
        ' GetVersionEx needs the structure size filled in before the call.
        osv.dwOSVersionInfoSize = Len(osv)

        If GetVersionEx(osv) Then
            ' Platform ID 2 is VER_PLATFORM_WIN32_NT.
            If osv.dwPlatformId = 2 Then IsWindowsNT = True
        End If
    End Function

    ''' <summary>
    ''' Returns only the decimal text of the first byte, so {65, 66} gives "65". An empty array
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Public Function getStringFromByte(ByVal bytes As Byte()) As String
        Dim myString As String
        myString = bytes(0).ToString

        Return myString
    End Function

#End Region

End Class
