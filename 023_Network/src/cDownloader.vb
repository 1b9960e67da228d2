' Downloads one HTTP resource on a worker thread and reports progress through events. The content
' either goes into a UTF-8 decoded string or is appended as raw bytes to a local file. Callers set
' properties such as RemoteFile, LocalFile, Timeout and Buffersize, then call DownloadToString or
' DownloadToFile; each clears the per-download results and starts inDownload on a new thread. All
' settings and results live in the DownLoadInformation structure, which the calling thread and the
' worker share without locking, and the worker polls the Pause and Abort flags between reads. When
' SyncObject is set, each event is marshalled through its Invoke so handlers run on that object's
' thread; otherwise events are raised on the worker thread.
Option Strict On
Option Explicit On

Imports System.Threading
Imports System.Net
Imports System.IO
Imports System.ComponentModel
Imports System.Security.Authentication

Public Class cDownloader
    ''' <summary>
    ''' When set, the worker routes each event through Invoke, which blocks the worker until the
    ''' handler finishes on the target's thread; when Nothing, handlers run on the download thread
    ''' and must do their own marshalling.
    ''' </summary>
    Public SyncObject As System.ComponentModel.ISynchronizeInvoke
    ''' <summary>
    ''' TLS 1.2 exposed both as a SecurityProtocolType, the type ServicePointManager takes, and as
    ''' an SslProtocols value.
    ''' </summary>
    Public Const Tls12 As SecurityProtocolType = SecurityProtocolType.Tls12
    Public Const mTls12 As SslProtocols = SslProtocols.Tls12

    Public Event DownloadStarted()
    ''' <summary>
    ''' iByteCount is the size of the latest read, iPosition the running total of bytes received and
    ''' iLength the length the response headers declared.
    ''' </summary>
    Public Event DownloadProgress(ByVal iByteCount As Integer, ByVal iPosition As Integer, ByVal iLength As Integer)
    Public Event DownloadComplete()
    Public Event DownloadError(ByVal ex As Exception)
    Public Event DownloadAborted()
    ''' <summary>
    ''' Set True by the Download methods right after the thread starts, and set False when complete,
    ''' error or abort is reported.
    ''' </summary>
    Public Active As Boolean = False
    ''' <summary>
    ''' While True the worker sleeps in 200 ms steps instead of reading, keeping the connection
    ''' open; Abort still ends a paused download.
    ''' </summary>
    Public Pause As Boolean = False


    ''' <summary>
    ''' These delegate types match the events so SyncObject.Invoke can call the Dlg wrappers below,
    ''' which raise the event on the target thread.
    ''' </summary>
    Private Delegate Sub DownloadStartedDelegate()
    Private Delegate Sub DownloadProgressDelegate(ByVal iByteCount As Integer, ByVal iPosition As Integer, ByVal iLength As Integer)
    Private Delegate Sub DownloadCompleteDelegate()
    Private Delegate Sub DownloadErrorDelegate(ByVal ex As Exception)
    Private Delegate Sub DownloadAbortedDelegate()

    ''' <summary>
    ''' Opened by DownloadToFile on the caller's thread; the worker writes to it and closes it on
    ''' each exit path of inDownload.
    ''' </summary>
    Private FileSTR As FileStream
    ''' <summary>
    ''' Because this is a structure held in a field, its members are updated in place through the
    ''' field by both threads.
    ''' </summary>
    Public DownLoadInformation As New DownLoadInfo

    Private Sub DownloadStartedDlg()
        RaiseEvent DownloadStarted()
    End Sub

    Private Sub DownloadProgressDlg(ByVal iByteCount As Integer, ByVal iPosition As Integer, ByVal iLength As Integer)
        RaiseEvent DownloadProgress(iByteCount, iPosition, iLength)
    End Sub

    ''' <summary>
    ''' Active is cleared only after the handlers return, so a DownloadComplete or DownloadError
    ''' handler still sees it as True.
    ''' </summary>
    Private Sub DownloadCompleteDlg()
        RaiseEvent DownloadComplete()
        Active = False
    End Sub


    Private Sub DownloadErrorDlg(ByVal ex As Exception)
        RaiseEvent DownloadError(ex)
        Active = False
    End Sub

    ''' <summary>
    ''' Unlike the other wrappers this leaves Active alone, because inDownload clears it before
    ''' raising the aborted event.
    ''' </summary>
    Private Sub DownloadAbortedDlg()
        RaiseEvent DownloadAborted()
    End Sub

    Public Structure DownLoadInfo
        Public m_RemoteFile As String
        Public m_LocalFile As String
        Public m_Buffersize As Integer
        Public m_FilePosition As Integer
        Public m_BytesRead As Integer
        Public m_FileLength As Integer
        Public m_ToFile As Boolean
        Public m_ThreadName As String
        Public m_Abort As Boolean
        ''' <summary>
        ''' Worker of the latest download; each Download call replaces it with a new thread.
        ''' </summary>
        Public ClientThread As System.Threading.Thread
        Public m_KeepAlive As Boolean
        Public m_Referer As String
        ''' <summary>
        ''' Request timeout in milliseconds, handed to HttpWebRequest.Timeout, so the default 10000
        ''' is ten seconds.
        ''' </summary>
        Public m_Timeout As Integer
        Public m_FileData As String
        Public m_FileType As String
        Public m_ContentEncoding As String
        Public m_LastModified As String
        Public m_Method As String
        Public m_ProtocolVersion As String
        Public m_ResponseUri As String
        Public m_Server As String
        Public m_StatusCode As String
        Public m_StatusDescription As String
    End Structure

    Public Sub New()
        DownLoadInformation = New DownLoadInfo
        Me.ResetAll()
    End Sub

    ''' <summary>
    ''' Restores the settings as well as the results, for example Buffersize 1024 and Timeout 10000;
    ''' ThreadName is left unchanged.
    ''' </summary>
    Public Sub ResetAll()
        DownLoadInformation.m_BytesRead = 0
        DownLoadInformation.m_Buffersize = 1024
        DownLoadInformation.m_FileData = ""
        DownLoadInformation.m_FileLength = 0
        DownLoadInformation.m_FilePosition = 0
        DownLoadInformation.m_FileType = "none"
        DownLoadInformation.m_LocalFile = ""
        DownLoadInformation.m_RemoteFile = ""
        DownLoadInformation.m_ToFile = False
        DownLoadInformation.m_Abort = False
        DownLoadInformation.m_KeepAlive = False
        DownLoadInformation.m_Referer = ""
        DownLoadInformation.m_Timeout = 10000
        DownLoadInformation.m_ContentEncoding = ""
        DownLoadInformation.m_LastModified = ""
        DownLoadInformation.m_Method = ""
        DownLoadInformation.m_ProtocolVersion = ""
        DownLoadInformation.m_ResponseUri = ""
        DownLoadInformation.m_Server = ""
        DownLoadInformation.m_StatusCode = ""
        DownLoadInformation.m_StatusDescription = ""
        Me.Active = False
    End Sub

    ''' <summary>
    ''' Clears only the results and the Abort flag, keeping RemoteFile, LocalFile, Buffersize,
    ''' Timeout, KeepAlive and Referer so the same settings serve the next download.
    ''' </summary>
    Public Sub ResetDownLoadInfo()
        DownLoadInformation.m_BytesRead = 0
        DownLoadInformation.m_FileData = ""
        DownLoadInformation.m_FileLength = 0
        DownLoadInformation.m_FilePosition = 0
        DownLoadInformation.m_FileType = "none"
        DownLoadInformation.m_Abort = False
        DownLoadInformation.m_ContentEncoding = ""
        DownLoadInformation.m_LastModified = ""
        DownLoadInformation.m_Method = ""
        DownLoadInformation.m_ProtocolVersion = ""
        DownLoadInformation.m_ResponseUri = ""
        DownLoadInformation.m_Server = ""
        DownLoadInformation.m_StatusCode = ""
        DownLoadInformation.m_StatusDescription = ""
    End Sub

    Public Sub DownloadToString()
        ' ToFile must be set before the thread starts because inDownload reads it on each pass to
        ' choose the string or file branch.
        DownLoadInformation.m_ToFile = False
        ' Clearing m_Abort here means an Abort left over from the previous download does not stop
        ' this one.
        ResetDownLoadInfo()
        DownLoadInformation.ClientThread = New System.Threading.Thread(AddressOf inDownload)
        DownLoadInformation.ClientThread.Name = DownLoadInformation.m_ThreadName
        DownLoadInformation.ClientThread.Start()
        Active = True
    End Sub

    Public Sub DownloadToFile()
        DownLoadInformation.m_ToFile = True
        ResetDownLoadInfo()

        'Create file for write
        FileSTR = New FileStream(DownLoadInformation.m_LocalFile, FileMode.Append, FileAccess.Write)
        ' The stream above is opened on the calling thread with FileMode.Append, so existing bytes
        ' in LocalFile are kept and the download follows them, and a bad path throws from
        ' DownloadToFile itself without starting a thread or raising DownloadError.
        DownLoadInformation.ClientThread = New System.Threading.Thread(AddressOf inDownload)
        DownLoadInformation.ClientThread.Name = DownLoadInformation.m_ThreadName
        DownLoadInformation.ClientThread.Start()
        Active = True
    End Sub

    ''' <summary>
    ''' Requests RemoteFile, copies response headers into DownLoadInformation, then reads the body
    ''' chunk by chunk until a read returns 0 bytes or Abort is set. Any exception, including a
    ''' WebException for a failed request or error status, closes what is open and is reported as
    ''' DownloadError.
    ''' </summary>
    Public Sub inDownload()
        Dim myResp As HttpWebResponse = Nothing
        Dim ReadStream As Stream = Nothing
        Try
            Const bUseTls12 As Boolean = True

            If bUseTls12 Then
                ' SecurityProtocol is process-wide, so each download sets every later
                ' HttpWebRequest connection in the process to TLS 1.2.
                System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            End If

            ' ResetDownLoadInfo cleared Abort before the thread started, so this only catches an
            ' Abort set just after launch; this exit raises no event.
            If DownLoadInformation.m_Abort Then
                If FileSTR IsNot Nothing Then FileSTR.Close()
                Active = False
                Exit Sub
            End If


            ' Both arrays have Buffersize + 1 elements while each read asks for Buffersize - 1
            ' bytes; with the default 1024 that is 1025-element arrays and reads of at most 1023
            ' bytes.
            Dim arrByte((DownLoadInformation.m_Buffersize)) As Byte
            Dim sBuffer As String
            Dim arrChar((DownLoadInformation.m_Buffersize)) As Char
            ' One decoder serves the whole download, so its state carries a partial UTF-8 sequence
            ' from one chunk into the next.
            Dim oDecoder As System.Text.Decoder = System.Text.Encoding.UTF8.GetDecoder()

            Dim myReq As HttpWebRequest = CType(HttpWebRequest.Create(DownLoadInformation.m_RemoteFile), HttpWebRequest)

            ' get the response
            With myReq
                .KeepAlive = DownLoadInformation.m_KeepAlive
                .Referer = DownLoadInformation.m_Referer
                .Timeout = DownLoadInformation.m_Timeout
            End With

            ' GetResponse blocks until headers arrive or Timeout expires; an HTTP error status
            ' throws a WebException, which lands in the Catch.
            myResp = CType(myReq.GetResponse(), HttpWebResponse)

            ReadStream = myResp.GetResponseStream

            'Lets set some information

            With myResp
                DownLoadInformation.m_ContentEncoding = .ContentEncoding
                ' CStr formats the date with the current culture, so this text depends on the
                ' machine's regional settings.
                DownLoadInformation.m_LastModified = CStr(.LastModified)
                DownLoadInformation.m_Method = .Method
                DownLoadInformation.m_ProtocolVersion = .ProtocolVersion.ToString
                DownLoadInformation.m_ResponseUri = .ResponseUri.ToString
                DownLoadInformation.m_Server = .Server
                ' Stored as the numeric code, so HttpStatusCode.OK becomes "200".
                DownLoadInformation.m_StatusCode = CStr(CInt(.StatusCode))
                DownLoadInformation.m_StatusDescription = .StatusDescription

            End With

            ' ContentLength is -1 when the server sends no length, and CInt throws an
            ' OverflowException for a length above Integer.MaxValue, which ends the download as an
            ' error.
            DownLoadInformation.m_FileLength = CInt(myResp.ContentLength)
            DownLoadInformation.m_FileType = myResp.ContentType
            ' Invoke blocks until the started handler returns, so the handler can read the header
            ' properties before any body data is read.
            If Not SyncObject Is Nothing Then
                Dim ds As New DownloadStartedDelegate(AddressOf DownloadStartedDlg)
                SyncObject.Invoke(ds, Nothing)
            Else
                RaiseEvent DownloadStarted()
            End If

            ' The test is at the bottom, so the final zero-byte read still runs the body and
            ' raises one last progress event with iByteCount 0. For a 2500-byte body read as 1023,
            ' 1023 and 454 bytes, the positions reported are 1023, 2046, 2500 and 2500 again.
            Do
                'If we are in pause status
                While Me.Pause = True
                    Thread.Sleep(200)
                    ' Leaving here skips the read, so an abort during pause ends the download with
                    ' no further data.
                    If DownLoadInformation.m_Abort = True Then Exit Do
                End While

                ' Abort is seen only between reads; a Read already blocked on the network
                ' completes first.
                If DownLoadInformation.m_Abort = True Then Exit Do
                'Read some data to buffer
                DownLoadInformation.m_BytesRead = ReadStream.Read(arrByte, 0, DownLoadInformation.m_Buffersize - 1)

                'Update Progress var
                DownLoadInformation.m_FilePosition = DownLoadInformation.m_FilePosition + DownLoadInformation.m_BytesRead

                ' The decoder keeps a UTF-8 sequence split across reads until its remaining
                ' bytes arrive; only the BytesRead bytes just read are decoded, so stale bytes
                ' left in the array by earlier, longer reads are ignored.
                sBuffer = New String(arrChar, 0, oDecoder.GetChars(arrByte, 0, Me.BytesRead, arrChar, 0))

                'Check if we write to string or to file
                If DownLoadInformation.m_ToFile = False Then
                    ' Write to string
                    DownLoadInformation.m_FileData = DownLoadInformation.m_FileData + sBuffer
                Else
                    'Write to file
                    Me.FileSTR.Write(arrByte, 0, DownLoadInformation.m_BytesRead)
                End If
                ' Invoke takes the arguments untyped, so this Object array must match
                ' DownloadProgressDelegate in order and type.
                If Not SyncObject Is Nothing Then
                    Dim dp As New DownloadProgressDelegate(AddressOf DownloadProgressDlg)
                    Dim args() As Object = {DownLoadInformation.m_BytesRead, DownLoadInformation.m_FilePosition, DownLoadInformation.m_FileLength}
                    SyncObject.Invoke(dp, args)
                Else
                    RaiseEvent DownloadProgress(DownLoadInformation.m_BytesRead, DownLoadInformation.m_FilePosition, DownLoadInformation.m_FileLength)
                End If
            Loop While DownLoadInformation.m_BytesRead <> 0

            'Close the file
            If FileSTR IsNot Nothing Then FileSTR.Close()

            'Lets close the all.. socket streams
            ReadStream.Close()
            myResp.Close()

            ' With both cleared, if a DownloadAborted or DownloadComplete handler below throws,
            ' the Catch skips them and reports that exception as DownloadError although the
            ' transfer finished.
            myResp = Nothing
            ReadStream = Nothing

            ' m_Abort stays True after an early exit from the loop, so this reports
            ' DownloadAborted instead of DownloadComplete; bytes already written stay in
            ' LocalFile.
            If Me.Abort Then
                'Lets tell we aborted the download
                Active = False
                If Not SyncObject Is Nothing Then
                    Dim da As New DownloadAbortedDelegate(AddressOf DownloadAbortedDlg)
                    SyncObject.Invoke(da, Nothing)
                Else
                    RaiseEvent DownloadAborted()
                End If
                Exit Sub
            End If
            'We come to end.. so lets send complete
            If Not SyncObject Is Nothing Then
                Dim dc As New DownloadCompleteDelegate(AddressOf DownloadCompleteDlg)
                SyncObject.Invoke(dc, Nothing)
            Else
                RaiseEvent DownloadComplete()
                Active = False
            End If

        Catch ex As Exception
            ' close file
            If FileSTR IsNot Nothing Then FileSTR.Close()
            ' ReadStream and myResp are still Nothing when the failure comes before GetResponse
            ' returns, hence the checks before closing.
            If ReadStream IsNot Nothing Then ReadStream.Close()
            If myResp IsNot Nothing Then myResp.Close()
            If Not SyncObject Is Nothing Then
                Dim de As New DownloadErrorDelegate(AddressOf DownloadErrorDlg)
                Dim args() As Object = {ex}
                SyncObject.Invoke(de, args)
            Else
                RaiseEvent DownloadError(ex)
                Active = False
            End If
        End Try

    End Sub

    ''' <summary>
    ''' DefaultValue is designer and serialization metadata only; the starting values are actually
    ''' set by ResetAll.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public ReadOnly Property StatusDescription() As String
        Get
            Return DownLoadInformation.m_StatusDescription
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public ReadOnly Property StatusCode() As String
        Get
            Return DownLoadInformation.m_StatusCode
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public ReadOnly Property Server() As String
        Get
            Return DownLoadInformation.m_Server
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public ReadOnly Property ResponseUri() As String
        Get
            Return DownLoadInformation.m_ResponseUri
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public ReadOnly Property ProtocolVersion() As String
        Get
            Return DownLoadInformation.m_ProtocolVersion
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public ReadOnly Property Method() As String
        Get
            Return DownLoadInformation.m_Method
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public ReadOnly Property LastModified() As String
        Get
            Return DownLoadInformation.m_LastModified
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public ReadOnly Property ContentEncoding() As String
        Get
            Return DownLoadInformation.m_ContentEncoding
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(Integer), "10000")>
    Public Property Timeout() As Integer
        Get
            Return DownLoadInformation.m_Timeout
        End Get
        Set(ByVal value As Integer)
            DownLoadInformation.m_Timeout = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public Property Referer() As String
        Get
            Return DownLoadInformation.m_Referer
        End Get
        Set(ByVal value As String)
            DownLoadInformation.m_Referer = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(Boolean), "False")>
    Public Property KeepAlive() As Boolean
        Get
            Return DownLoadInformation.m_KeepAlive
        End Get
        Set(ByVal value As Boolean)
            DownLoadInformation.m_KeepAlive = value
        End Set
    End Property

    ''' <summary>
    ''' Setting True from any thread asks the worker to stop at its next check; it stays True until
    ''' the next Download call clears it.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Boolean), "False")>
    Public Property Abort() As Boolean
        Get
            Return DownLoadInformation.m_Abort
        End Get
        Set(ByVal value As Boolean)
            DownLoadInformation.m_Abort = value
        End Set
    End Property

    ''' <summary>
    ''' Copied into the worker thread's Name when a download starts; changing it later does not
    ''' rename a running thread.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(String), "WebDownload")>
    Public Property ThreadName() As String
        Get
            Return DownLoadInformation.m_ThreadName
        End Get
        Set(ByVal value As String)
            DownLoadInformation.m_ThreadName = value
        End Set
    End Property

    ''' <summary>
    ''' Filled only when ToFile is False and grows by one decoded chunk per read, so reading it
    ''' mid-download returns the text received so far.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public ReadOnly Property FileData() As String
        Get
            Return DownLoadInformation.m_FileData
        End Get
    End Property

    ''' <summary>
    ''' Size of the latest read; 0 after a completed download, since the loop ends on a zero-byte
    ''' read.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Integer), "0")>
    Public ReadOnly Property BytesRead() As Integer
        Get
            Return DownLoadInformation.m_BytesRead
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "none")>
    Public ReadOnly Property FileType() As String
        Get
            Return DownLoadInformation.m_FileType
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(Integer), "0")>
    Public ReadOnly Property FileLength() As Integer
        Get
            Return DownLoadInformation.m_FileLength
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(Integer), "0")>
    Public ReadOnly Property FilePosition() As Integer
        Get
            Return DownLoadInformation.m_FilePosition
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public Property RemoteFile() As String
        Get
            Return DownLoadInformation.m_RemoteFile
        End Get
        Set(ByVal value As String)
            DownLoadInformation.m_RemoteFile = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(String), "")>
    Public Property LocalFile() As String
        Get
            Return DownLoadInformation.m_LocalFile
        End Get
        Set(ByVal value As String)
            DownLoadInformation.m_LocalFile = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the array sizes and read length for the next download, as traced in inDownload.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Integer), "1024")>
    Public Property Buffersize() As Integer
        Get
            Return DownLoadInformation.m_Buffersize
        End Get
        Set(ByVal value As Integer)
            DownLoadInformation.m_Buffersize = value
        End Set
    End Property

    ''' <summary>
    ''' DownloadToString and DownloadToFile overwrite this, so setting it directly does not choose
    ''' their target.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Boolean), "False")>
    Public Property ToFile() As Boolean
        Get
            Return DownLoadInformation.m_ToFile
        End Get
        Set(ByVal value As Boolean)
            DownLoadInformation.m_ToFile = value
        End Set
    End Property

End Class
