''' <summary>
''' Runs one IRC client session over a Winsock connection, sending registration and chat commands
''' and turning server lines into typed events. Bytes from DataArrive are decoded and collected in
''' mstrBuf until a chunk looks complete. SplitData then breaks the text into lines, parses each one
''' into the single shared IRCMessage, and hands it to processMessage, which raises events by
''' command. ClientInfo holds the nick used to tell your own joins, kicks and nick changes from
''' other users'. RemoteHost and RemotePort must be set before Connect is called.
''' </summary>
Public Class cIRC
    ''' <summary>
    ''' Its connect, data, disconnect and error events are handled by the private handlers below, so
    ''' every network input enters through them.
    ''' </summary>
    Public WithEvents Winsock As New Winsock

    ''' <summary>
    ''' Set True in Winsock_onConnect, and set False on disconnect or when an error leaves the
    ''' socket unconnected.
    ''' </summary>
    Public Connected As Boolean = False
    ''' <summary>
    ''' Filled by 353 name replies and handed to END_OF_NAMES handlers as this same live instance,
    ''' so the next names batch clears what they received.
    ''' </summary>
    Public UsersCollection As New cUserInfoCollection

    ''' <summary>
    ''' True means the next 353 reply starts a new list. The first 353 sets it False, and a 366 sets
    ''' it back to True.
    ''' </summary>
    Private blnClearNames As Boolean = True

    ''' <summary>
    ''' Holds the trailing text of the most recent PRIVMSG that was not addressed to the client's
    ''' own nick.
    ''' </summary>
    Private tmpTrail As String

    'mostly error numeric replies
    Const ERR_ALREADYREGISTERED As String = "462"
    Const ERR_NONICKNAMEGIVEN As String = "431"
    Const ERR_NICKNAMEINUSE As String = "433"
    Const ERR_ERRONEUSNICKNAME As String = "432"
    Const ERR_NICKCOLLISION As String = "436"
    Const ERR_BANNEDFROMCHAN As String = "474"
    Const ERR_NOSUCHNICK As String = "401"
    Const ERR_NOSUCHCHANNEL As String = "403"
    'numeric replies
    Const RPL_NAMREPLY As String = "353"
    Const RPL_ENDOFNAMES As String = "366"

#Region "Events"
    Event ChatMessage(ByVal Message As String)
    Event onConnectedToHost(ByVal Host As String, ByVal Port As Integer)

    'Text: PING :server
    Event PING(ByVal IRCMessage As cIRCMessage, ByVal PingID As String, ByRef CancelPingResponse As Boolean)

    'JOIN :#chan
    Event JOIN_ME(ByVal IRCMessage As cIRCMessage, ByVal UserInfo As UserInfo, ByVal Channel As String)
    Event JOIN_OTHER(ByVal IRCMessage As cIRCMessage, ByVal Userinfo As UserInfo, ByVal Channel As String)

    'PRIVMSG summaries
    Event onMessageArrive(ByVal IRCMessage As cIRCMessage)
    Event PRIVMSG_CHANNEL(ByVal IRCMessage As cIRCMessage, ByVal senderNick As String, ByVal Channel As String, ByVal message As String)
    Event PRIVMSG_ME(ByVal IRCMessage As cIRCMessage, ByVal senderNick As UserInfo, ByVal message As String)
    Event PRIVMSG_CTCP_ACTION_CHANNEL(ByVal IRCMessage As cIRCMessage, ByVal senderNick As String, ByVal Channel As String, ByVal message As String)

    'QUIT :this is a quit msg
    Event QUIT(ByVal IRCMessage As cIRCMessage, ByVal userInfo As UserInfo, ByVal QuitMsg As String)
    'PART #channel :Comment
    Event PART(ByVal IRCMessage As cIRCMessage, ByVal userInfo As UserInfo, ByVal Channel As String)
    'INCOMING NICK message handled by this two
    'NICK (defined in client-server)
    'NICK :newNick
    Event CHANGE_NICK_OTHER(ByVal IRCMessage As cIRCMessage, ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo)
    Event CHANGE_NICK_ME(ByVal IRCMessage As cIRCMessage, ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo)

    ':Gordon!gort@local KICK #channel Snoopy :I don't like that nick!
    Event KICK_OTHER(ByVal IRCMessage As cIRCMessage, ByVal KickerUserInfo As UserInfo, ByVal Channel As String, ByVal KickedNick As String, ByVal Reason As String)
    Event KICK_ME(ByVal IRCMessage As cIRCMessage, ByVal KickerUserInfo As UserInfo, ByVal Channel As String, ByVal KickedNick As String, ByVal Reason As String)

    Event WELCOME(ByVal IRCMessage As cIRCMessage, ByVal Nick As String, ByVal Msg As String)
    Event BANNED_FROM_CHANNEL(ByVal IRCMessage As cIRCMessage, ByVal Nick As String, ByVal Channel As String)

    Event END_OF_NAMES(ByVal IRCMessage As cIRCMessage, ByVal userInfoCollection As cUserInfoCollection, ByVal channel As String)

    Event NOTICE(ByVal IRCMessage As cIRCMessage, ByVal Notice As String)
    Event ERROR_NOSUCHNICK(ByVal IRCMessage As cIRCMessage, ByVal Nick As String)
    Event ERROR_NOSUCHCHANNEL(ByVal IRCMessage As cIRCMessage, ByVal Channel As String)
    Event ServerErrorReply_NickError(ByVal IRCMEssage As cIRCMessage)
#End Region
    Event onDisconect()

    Private Sub onDisconnect() Handles Winsock.onDisconnect
        Connected = False
        RaiseEvent onDisconect()
    End Sub

#Region "Properties"
    Private mstrRemoteHost As String

    Public Property RemoteHost() As String
        Get
            Return mstrRemoteHost
        End Get
        Set(ByVal Value As String)
            mstrRemoteHost = Value
        End Set
    End Property

    Private mintRemotePort As Integer

    Public Property RemotePort() As Integer
        Get
            Return mintRemotePort
        End Get
        Set(ByVal Value As Integer)
            mintRemotePort = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' One instance is reused for every line, so an event handler that keeps a reference will see
    ''' it overwritten by the next line parsed.
    ''' </summary>
    Private IRCMessage As New cIRCMessage
    ''' <summary>
    ''' Handles text that may hold several LF-terminated lines. Each line is parsed and dispatched
    ''' in turn, and an exception on one line is swallowed so the remaining lines still run.
    ''' </summary>
    Private Sub SplitData(ByVal Databuffer As String)
        Dim strArr As String()
        Dim strItem As String
        Dim strData As String
        Dim CrLfchar As Char() = {Constants.vbLf}

        strData = Databuffer.ToString()
        strArr = strData.Split(CrLfchar)

        For Each strItem In strArr
            Try
                ' Skips empty and one-character pieces, such as the empty string after the final
                ' LF.
                If strItem.Length < 2 Then Continue For

                ' Params must be emptied first because the shared message object still holds the
                ' previous line's parameters.
                IRCMessage.Params.Clear()
                ' Removes CR so that lines ending in CRLF and lines ending in LF alone parse the
                ' same way.
                IRCMessage.Value = strItem.Replace(Chr(13), "")
                IRCMessage.createPrefix()
                IRCMessage.createCommand()
                processMessage(IRCMessage)
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Raises onMessageArrive for every line before the command-specific event. Commands with no
    ''' matching case raise only that event.
    ''' </summary>
    Private Sub processMessage(ByVal IRCMessage As cIRCMessage)
        Dim newUserInfo As New UserInfo
        RaiseEvent onMessageArrive(IRCMessage)
        Select Case IRCMessage.Command
            Case "PING"
                ' Handlers can set this ByRef flag to True to suppress the automatic PONG reply.
                Dim blnCancelPingResponse As Boolean = False
                RaiseEvent PING(IRCMessage, IRCMessage.Params.Trailing, blnCancelPingResponse)

                If Not blnCancelPingResponse Then
                    PONG(IRCMessage)
                End If

            Case "JOIN"
                newUserInfo.createUserInfo(IRCMessage.Prefix.getNick)

                If newUserInfo.Nick = ClientInfo.Nick Then
                    RaiseEvent JOIN_ME(IRCMessage, newUserInfo, IRCMessage.Params.Trailing)
                Else
                    RaiseEvent JOIN_OTHER(IRCMessage, newUserInfo, IRCMessage.Params.Trailing)
                End If

            Case "QUIT"
                newUserInfo.createUserInfo(IRCMessage.Prefix.getNick)
                RaiseEvent QUIT(IRCMessage, newUserInfo, IRCMessage.Params.Trailing)

            Case "PRIVMSG"
                newUserInfo.createUserInfo(IRCMessage.Prefix.getNick)

                ' The first middle parameter is the target. When it equals the client's nick, the
                ' message is private; otherwise it went to a channel.
                If IRCMessage.Params.Middle(0) = mobjClientInfo.Nick Then 'context is private chat
                    Dim strTrailing As String = IRCMessage.Params.Trailing
                    ' Private text starting with Chr(1) is a CTCP request and leaves the Select
                    ' without raising any event.
                    If strTrailing.Length > 0 AndAlso Asc(strTrailing.Substring(0, 1)) = 1 Then 'ctcp support
                        Exit Select
                    End If
                    RaiseEvent PRIVMSG_ME(IRCMessage, newUserInfo, IRCMessage.Params.Trailing)
                Else
                    ' action like nod/me/wave/afk
                    tmpTrail = IRCMessage.Params.Trailing

                    ' For Chr(1) & "ACTION waves" & Chr(1), the length is 14 and the space is at
                    ' index 7. Substring(8, 14 - 7 - 2) gives "waves", which drops the closing
                    ' Chr(1).
                    If tmpTrail.IndexOf(Chr(1)) = 0 AndAlso tmpTrail.IndexOf("ACTION") = 1 Then
                        Dim misIndex As Integer
                        misIndex = tmpTrail.IndexOf(" ")
                        RaiseEvent PRIVMSG_CTCP_ACTION_CHANNEL(IRCMessage, IRCMessage.Prefix.getNick, IRCMessage.Params.Middle(0), tmpTrail.Substring(misIndex + 1, tmpTrail.Length - misIndex - 2))
                    Else
                        RaiseEvent PRIVMSG_CHANNEL(IRCMessage, IRCMessage.Prefix.getNick, IRCMessage.Params.Middle(0), tmpTrail)
                    End If
                End If

            Case "NICK"
                Dim newInfo As New UserInfo

                ' The old nick comes from the prefix and the new nick from the trailing parameter.
                newUserInfo.createUserInfo(IRCMessage.Prefix.getNick)
                newInfo.Nick = IRCMessage.Params.Trailing

                If newUserInfo.Nick = ClientInfo.Nick Then
                    ' ClientInfo is updated before the event is raised, so CHANGE_NICK_ME handlers
                    ' already see the new nick.
                    ClientInfo.Nick = newInfo.Nick
                    RaiseEvent CHANGE_NICK_ME(IRCMessage, newUserInfo, newInfo)
                Else
                    RaiseEvent CHANGE_NICK_OTHER(IRCMessage, newUserInfo, newInfo)
                End If

            Case "PART"
                newUserInfo.createUserInfo(IRCMessage.Prefix.getNick)
                RaiseEvent PART(IRCMessage, newUserInfo, IRCMessage.Params.Middle(0))

            Case "KICK"
                newUserInfo.createUserInfo(IRCMessage.Prefix.getNick)
                ' In KICK, Middle(0) is the channel and Middle(1) is the kicked nick, which
                ' decides between the two events.
                If IRCMessage.Params.Middle(1) = ClientInfo.Nick Then
                    RaiseEvent KICK_ME(IRCMessage, newUserInfo, IRCMessage.Params.Middle(0), IRCMessage.Params.Middle(1), IRCMessage.Params.Trailing)
                Else
                    RaiseEvent KICK_OTHER(IRCMessage, newUserInfo, IRCMessage.Params.Middle(0), IRCMessage.Params.Middle(1), IRCMessage.Params.Trailing)
                End If

            Case "001"
                'RE = ":server 001 nick :Welcome to the IRC Network"
                RaiseEvent WELCOME(IRCMessage, IRCMessage.Params.Middle(0), IRCMessage.Params.Trailing)

            ' All five nick and registration errors share one event, and handlers can read
            ' IRCMessage.Command to tell them apart.
            Case ERR_ALREADYREGISTERED, ERR_ERRONEUSNICKNAME, ERR_NICKCOLLISION, ERR_NICKNAMEINUSE, ERR_NONICKNAMEGIVEN
                RaiseEvent ServerErrorReply_NickError(IRCMessage)

            Case ERR_NOSUCHNICK
                ' Middle(0) of an error reply is the client's own nick, so the nick or channel in
                ' question is Middle(1).
                RaiseEvent ERROR_NOSUCHNICK(IRCMessage, IRCMessage.Params.Middle(1))

            Case ERR_NOSUCHCHANNEL
                RaiseEvent ERROR_NOSUCHCHANNEL(IRCMessage, IRCMessage.Params.Middle(1))

            Case RPL_NAMREPLY
                'RE = ":server 353 nick = #channel :@nick1 @nick2"
                Dim nicksArray() As String

                ' Trim removes outer spaces. Doubled inner spaces still leave empty entries, and
                ' the loop below skips those.
                nicksArray = IRCMessage.Params.Trailing.Trim.Split(" ".ToCharArray)

                ' A long names list may come as several 353 lines. Clearing happens only on the
                ' first one, so the later lines append to it.
                If blnClearNames Then
                    UsersCollection.Clear()
                    blnClearNames = False
                End If

                Dim nickItem As String
                Dim newUser As UserInfo

                For Each nickItem In nicksArray
                    If nickItem <> "" Then
                        newUser = New UserInfo
                        newUser.createUserInfo(nickItem)
                        UsersCollection.Add(newUser)
                    End If
                Next

            Case ERR_BANNEDFROMCHAN
                'RE = ":server 474 nick #whatever :Cannot join channel (+b)"
                RaiseEvent BANNED_FROM_CHANNEL(IRCMessage, IRCMessage.Params.Middle(0), IRCMessage.Params.Middle(1)) 'watch out here

            Case RPL_ENDOFNAMES
                'RE = ":server 366 nick = #channel :End of /NAMES list."
                blnClearNames = True
                RaiseEvent END_OF_NAMES(IRCMessage, UsersCollection, IRCMessage.Params.Middle(1))

            Case "NOTICE"
                RaiseEvent NOTICE(IRCMessage, IRCMessage.Params.Trailing)
        End Select
    End Sub


#Region "Commands"
    Private Sub PONG(ByVal IRCMsg As cIRCMessage)
        ' Echoes the PING's trailing token back, as the server expects.
        Winsock.SendData("PONG :" & IRCMsg.Params.Trailing & vbNewLine)
    End Sub

    Public Sub Connect()
        ' Uses whatever host and port were set beforehand. Registration is sent later, in
        ' Winsock_onConnect.
        Winsock.Connect(RemoteHost, RemotePort)
    End Sub

    Public Sub Disconnect()
        Winsock.Disconnect()
    End Sub
#End Region

    ''' <summary>
    ''' buf is Shared; each cIRC instance keeps its own pending text in mstrBuf.
    ''' </summary>
    Public Shared buf As String
    Private mstrBuf As String

    ''' <summary>
    ''' Appends each decoded chunk to mstrBuf and only splits the buffer once the completeness test
    ''' passes. Any exception here is swallowed.
    ''' </summary>
    Private Sub DataArrive(ByVal Data() As Byte, ByVal TotalBytes As Integer) Handles Winsock.onDataArrival
        Try
            Dim leidomeno As String
            Dim lastlf As Integer
            Dim lastcrlf As Integer

            leidomeno = BytestoString(Data)

            ' An empty decode returns before touching mstrBuf.
            If leidomeno = "" Then
                Exit Sub
            End If

            lastlf = leidomeno.LastIndexOf(Constants.vbLf)
            lastcrlf = leidomeno.Length - 2
            mstrBuf = mstrBuf & leidomeno

            ' A chunk counts as complete only when its last LF sits at the second-to-last
            ' position. With a 10-character chunk, an LF at index 8 triggers the split and an LF
            ' at index 9 does not. Otherwise the text waits in mstrBuf for the next chunk.
            If lastlf = lastcrlf Then
                ' The whole buffer, including earlier incomplete chunks, is parsed, then cleared
                ' so those lines are not processed twice.
                SplitData(mstrBuf)
                mstrBuf = ""
            End If
        Catch ex As Exception

        Finally

        End Try

    End Sub

    Public Function BytestoString(ByVal Data() As Byte) As String
        Dim iso As System.Text.Encoding
        ' Decodes the entire byte array with code page 1253.
        iso = System.Text.Encoding.GetEncoding(1253)
        Return iso.GetString(Data)
    End Function

#Region "Client Information"
    ''' <summary>
    ''' Read directly in the PRIVMSG case and through ClientInfo elsewhere; both refer to this same
    ''' object unless ClientInfo is reassigned.
    ''' </summary>
    Private mobjClientInfo As New UserInfo

    Public Property ClientInfo() As UserInfo
        Get
            Return mobjClientInfo
        End Get
        Set(ByVal Value As UserInfo)
            mobjClientInfo = Value
        End Set
    End Property
#End Region

#Region "Methods and Functions"
    Private Sub Winsock_onConnect() Handles Winsock.onConnect
        Connected = True
        ' Registration sends NICK first, then USER with ClientInfo.Email as the user name and
        ' ClientInfo.Message as the real-name trailing text.
        Winsock.SendData("NICK " & ClientInfo.Nick & vbNewLine)
        Winsock.SendData("USER " & ClientInfo.Email & " localhost" & " 127.0.0.1" & " :" & ClientInfo.Message & vbNewLine)
        RaiseEvent onConnectedToHost(RemoteHost, RemotePort)
    End Sub

    Private Sub Winsock_onError(ByVal Description As String) Handles Winsock.onError
        ' An error is treated as a disconnect only when the socket reports it is no longer
        ' connected.
        If Winsock.Connected() = False Then
            Connected = False
            RaiseEvent onDisconect()
        End If

    End Sub

    Public Sub SendPublicMessage(ByVal Message As String, ByVal TargetChannel As String)
        ' The message goes as the trailing parameter after " :", so it may contain spaces. A line
        ' break is appended.
        Winsock.SendData("PRIVMSG " & TargetChannel & " :" & Message & vbNewLine)
    End Sub

    Public Sub SendPrivateMessage(ByVal Message As String, ByVal TargetNick As String)
        Winsock.SendData("PRIVMSG " & TargetNick & " :" & Message & vbNewLine)
    End Sub

    Public Sub SendStatusMessage(ByVal Message As String)
        ' Sends the text unchanged with no line terminator added, so the caller must include the
        ' full command and its newline.
        Winsock.SendData(Message)
    End Sub
#End Region

End Class
