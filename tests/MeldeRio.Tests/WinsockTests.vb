Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

' The chat's TCP client (023): it connects to a server on this machine, raises onConnect, sends
' text in code page 1253 and raises onDataArrival with the bytes the server sends.
Public Class WinsockTests

    ''' <summary>
    ''' Port 0 lets the system choose a free port, which is read back from LocalEndpoint before
    ''' connecting.
    ''' </summary>
    <Fact>
    Public Sub WinsockConnectsSendsAndReceives()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' The two events let the test wait, with a ten-second limit, for handlers that may run on
        ' a thread other than the test's.
        Dim connected As New ManualResetEvent(False)
        Dim arrived As New ManualResetEvent(False)
        Dim received As String = Nothing
        Dim sock As New Network.Winsock
        AddHandler sock.onConnect, Sub() connected.Set()
        AddHandler sock.onDataArrival, Sub(data As Byte(), total As Integer)
                                           ' Only the first total bytes of data are decoded, in
                                           ' the same code page 1253 the client sends with.
                                           received = Encoding.GetEncoding(1253).GetString(data, 0, total)
                                           arrived.Set()
                                       End Sub
        Try
            sock.Connect("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
            ' Connect is called before AcceptTcpClient; the listener holds the pending connection
            ' until it is accepted.
            Using server As TcpClient = listener.AcceptTcpClient()
                Assert.True(connected.WaitOne(10000))
                Assert.True(sock.Connected)
                ' In code page 1253 each Greek letter is one byte, so the line is 14 bytes and
                ' fits the 64-byte buffer.
                sock.SendData("NICK Γιώργος" & vbCrLf)
                Dim buffer(63) As Byte
                Dim count As Integer = server.GetStream().Read(buffer, 0, buffer.Length)
                Assert.Equal("NICK Γιώργος" & vbCrLf, Encoding.GetEncoding(1253).GetString(buffer, 0, count))
                Dim reply As Byte() = Encoding.GetEncoding(1253).GetBytes("PING :127.0.0.1" & vbCrLf)
                server.GetStream().Write(reply, 0, reply.Length)
                Assert.True(arrived.WaitOne(10000))
                Assert.Equal("PING :127.0.0.1" & vbCrLf, received)
            End Using
        Finally
            ' Runs even when an assertion fails, so neither the socket nor the port stays open.
            sock.Disconnect()
            listener.Stop()
        End Try
    End Sub
End Class
