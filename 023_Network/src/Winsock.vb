Imports System.Net.Sockets

''' <summary>
''' TCP client for cIRC. Events are raised on socket threads; text is sent in code page 1253,
''' the one cIRC decodes with.
''' </summary>
Public Class Winsock
    Public Event onConnect()
    Public Event onDataArrival(ByVal Data() As Byte, ByVal TotalBytes As Integer)
    Public Event onError(ByVal Description As String)
    Public Event onDisconnect()

    Private mSocket As Socket
    Private mBuffer(8191) As Byte

    Public ReadOnly Property Connected() As Boolean
        Get
            Return mSocket IsNot Nothing AndAlso mSocket.Connected
        End Get
    End Property

    Public Sub Connect(ByVal RemoteHost As String, ByVal RemotePort As Integer)
        Try
            Dim sock As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            mSocket = sock
            sock.BeginConnect(RemoteHost, RemotePort, AddressOf ConnectDone, sock)
        Catch ex As Exception
            RaiseEvent onError(ex.Message)
        End Try
    End Sub

    Private Sub ConnectDone(ByVal ar As IAsyncResult)
        Dim sock As Socket = CType(ar.AsyncState, Socket)
        Try
            sock.EndConnect(ar)
        Catch ex As Exception
            If sock Is mSocket Then RaiseEvent onError(ex.Message)
            Exit Sub
        End Try
        RaiseEvent onConnect()
        BeginReceive(sock)
    End Sub

    Private Sub BeginReceive(ByVal sock As Socket)
        Try
            sock.BeginReceive(mBuffer, 0, mBuffer.Length, SocketFlags.None, AddressOf ReceiveDone, sock)
        Catch ex As Exception
            Closed(sock)
        End Try
    End Sub

    Private Sub ReceiveDone(ByVal ar As IAsyncResult)
        Dim sock As Socket = CType(ar.AsyncState, Socket)
        Dim count As Integer
        Try
            count = sock.EndReceive(ar)
        Catch ex As Exception
            Closed(sock)
            Exit Sub
        End Try
        If count = 0 Then
            Closed(sock)
            Exit Sub
        End If
        ' One byte more than received, as Dim data(count) gives: the chat (cIRC.DataArrive) takes a
        ' chunk as complete when its last LF is at the second-to-last position.
        Dim data(count) As Byte
        Array.Copy(mBuffer, data, count)
        RaiseEvent onDataArrival(data, count)
        BeginReceive(sock)
    End Sub

    ''' <summary>
    ''' A connection ended or broken by the other side raises onDisconnect once. A socket closed
    ''' by Disconnect, or replaced by a new Connect, raises nothing here.
    ''' </summary>
    Private Sub Closed(ByVal sock As Socket)
        If sock IsNot mSocket Then Exit Sub
        mSocket = Nothing
        sock.Close()
        RaiseEvent onDisconnect()
    End Sub

    Public Sub SendData(ByVal Data As String)
        Try
            mSocket.Send(System.Text.Encoding.GetEncoding(1253).GetBytes(Data))
        Catch ex As Exception
            RaiseEvent onError(ex.Message)
        End Try
    End Sub

    Public Sub Disconnect()
        Dim sock As Socket = mSocket
        mSocket = Nothing
        If sock Is Nothing Then Exit Sub
        Try
            If sock.Connected Then sock.Shutdown(SocketShutdown.Both)
        Catch
        End Try
        sock.Close()
        RaiseEvent onDisconnect()
    End Sub
End Class
