' Connects an IRC connection object to a set of chat windows. Each handler for an IRC event
' formats a line, often localized through rm after switching the UI culture, and routes it to the
' status, channel or private monitor in ChanMonColl, colored from ChatColors. Joining a channel or
' receiving a private message builds a new monitor and raises CreatePublicChat or
' CreatePrivateChat, so the host can attach controls or keep the monitor out of the collection.
' Membership changes update the user lists and raise UsersCountChange. rm and CultureName must be
' set before localized events arrive, and startupChannel must be set before the first welcome,
' which sends the auto-join.
Option Strict On
Option Explicit On
Imports System.Drawing
Imports System.Resources

Public Class cIRCEvents

    ''' <summary>
    ''' Holds one color per kind of chat line. The constructor fills it through createChatColors,
    ''' and since it is a public structure field a host can replace single colors afterwards.
    ''' </summary>
    Public ChatColors As ChatColor
    'some interface to the client info and client configuration
    'IRC connection
    Public WithEvents IRC As New cIRC

    'the languager resource managment for multi-lingual operation sub system
    Public rm As ResourceManager
    'the culture name to handle events from
    Public CultureName As String

    'chat sessions managment
    Public ChanMonColl As New cIRCChannelMonitorCollection

    'the name of the init channel
    'the channel to join just after 001 RPL_WELCOME
    'sometimes on server, instead of getting to the intended channel
    'you get redirected to the real channel due to return flag in
    'channel's client join option
    Public startupChannel As String

    'raw text for joining channel - during immediate join
    Public ChannelRawText As String

    ''' <summary>
    ''' The Status* members color lines written to the status view; the others color channel and
    ''' private lines by event kind.
    ''' </summary>
    Structure ChatColor
        Dim ActionText As Color
        Dim JoinText As Color
        Dim KickText As Color
        Dim NickText As Color
        Dim PrivmsgText As Color
        Dim PartText As Color
        Dim QuitText As Color
        Dim OtherText As Color
        Dim StatusNormalText As Color
        Dim StatusWarningText As Color
        Dim StatusRawText As Color
    End Structure


    '------------------------------------------------
    'create public chat event
    '------------------------------------------------
    Public Event CreatePublicChat(ByRef channelMonitor As cIRCChannelMonitor, ByRef DoNotAddMonitor As Boolean)


    '------------------------------------------------
    'create private chat event when somebody talked to the client
    '------------------------------------------------
    Public Event CreatePrivateChat(ByRef channelMonitor As cIRCChannelMonitor, ByRef DoNotAddMonitor As Boolean)

    ''' <summary>
    ''' Default palette. Join, kick, part, nick and normal status lines all share green, so those
    ''' events differ only by their wording.
    ''' </summary>
    Private Sub createChatColors()
        With ChatColors
            .ActionText = Color.Purple
            .JoinText = Color.Green
            .KickText = Color.Green
            .PrivmsgText = Color.Black
            .PartText = Color.Green
            .QuitText = Color.Blue
            .OtherText = Color.Gray
            .NickText = Color.Green
            .StatusNormalText = Color.Green
            .StatusWarningText = Color.OrangeRed
            .StatusRawText = Color.MediumBlue
        End With
    End Sub

    ''' <summary>
    ''' Only logs the ping to the status view; CancelResponse is not set here, so this handler never
    ''' asks for the response to be suppressed.
    ''' </summary>
    Public Sub PING(ByVal IRCMessage As cIRCMessage, ByVal PingID As String, ByRef CancelResponse As Boolean) Handles IRC.PING
        'user just want to be ping? pong! That's it!
        ChanMonColl.AddStatusText(vbNewLine & "- Ping? Pong!" & vbNewLine & "-", ChatColors.StatusNormalText)
        'nothing more to do!
    End Sub


    ''' <summary>
    ''' Does nothing; all display work happens in the command-specific handlers of this class.
    ''' </summary>
    Public Sub onMessageArrive(ByVal IRCMessage As cIRCMessage) Handles IRC.onMessageArrive
    End Sub


    Public Sub PRIVMSG_CHANNEL(ByVal IRCMessage As cIRCMessage, ByVal senderNick As String, ByVal Channel As String, ByVal message As String) Handles IRC.PRIVMSG_CHANNEL
        ' Echoes the line into the monitor for Channel in the form <nick> message.
        ChanMonColl.AddChannelText(vbNewLine & "<" & senderNick & "> " & message, ChatColors.PrivmsgText, Channel)
        ' The mention test is a case-insensitive substring match, so with own nick "bob" a message
        ' "bobby left" also raises SomebodyTalked2U.
        If message.ToLower.IndexOf(IRC.ClientInfo.Nick.ToLower) > -1 Then
            RaiseEvent SomebodyTalked2U(senderNick, message)
        End If
    End Sub


    Public Sub PRIVMSG_CTCP_ACTION_CHANNEL(ByVal IRCMessage As cIRCMessage, ByVal senderNick As String, ByVal Channel As String, ByVal message As String) Handles IRC.PRIVMSG_CTCP_ACTION_CHANNEL
        ' Actions render as "* nick text" in ActionText color and use the same mention test as
        ' plain channel messages.
        ChanMonColl.AddChannelText(vbNewLine & "* " & senderNick & " " & message, ChatColors.ActionText, Channel)
        If message.ToLower.IndexOf(IRC.ClientInfo.Nick.ToLower) > -1 Then
            RaiseEvent SomebodyTalked2U(senderNick, message)
        End If
    End Sub

    Private Sub PRIVMSG_ME(ByVal IRCMessage As cIRCMessage, ByVal senderNick As UserInfo, ByVal message As String) Handles IRC.PRIVMSG_ME
        'case that somebody talks to client privately
        'new window popup for that!

        Dim channelMonitor As New cIRCChannelMonitor
        ' A fresh monitor is built for every incoming private message. CreatePrivateChat receives
        ' it and DoNotAddMonitor ByRef, so a handler can set DoNotAddMonitor True to keep it out
        ' of the collection.
        Dim DoNotAddMonitor As Boolean
        Dim ctlMonitor As System.Windows.Forms.RichTextBox
        Dim ctlMessage As System.Windows.Forms.TextBox

        With channelMonitor
            .ClientInfo = IRC.ClientInfo
            ' These locals are unassigned, so the monitor's controls are Nothing until a
            ' CreatePrivateChat handler sets them.
            .ctlMonitor = ctlMonitor
            .ctlMessage = ctlMessage
            .isPrivate = True
            .SenderNick = senderNick.Nick
        End With
        RaiseEvent CreatePrivateChat(channelMonitor, DoNotAddMonitor)
        ' The monitor is added only after the event, so a handler's veto takes effect.
        If Not DoNotAddMonitor Then ChanMonColl.Add(channelMonitor)

        With senderNick
            ' AddPrivateText is keyed by the sender's UserInfo, so the text goes to that sender's
            ' private monitor.
            ChanMonColl.AddPrivateText(vbNewLine & "<" & .Nick & "> " & message, ChatColors.PrivmsgText, senderNick)
        End With
        ' A private message always counts as being talked to, so no nick test is made here.
        RaiseEvent SomebodyTalked2U(senderNick.Nick, message)
    End Sub

    'case that client joins channel
    'show channel new window for starting chit-chats
    Public Sub JOIN_ME(ByVal IRCMessage As cIRCMessage, ByVal UserInfo As UserInfo, ByVal Channel As String) Handles IRC.JOIN_ME
        ' Follows the same build, raise and add sequence as a private chat, but the monitor is
        ' marked as a channel and carries a users list control.
        Dim channelMonitor As New cIRCChannelMonitor
        Dim DoNotAddMonitor As Boolean
        Dim ctlMonitor As System.Windows.Forms.RichTextBox
        Dim ctlMessage As System.Windows.Forms.TextBox
        Dim ctlUsersList As System.Windows.Forms.ListBox

        ' Runs before any rm.GetString call in the handler so that lookups use CultureName's
        ' culture.
        ChangeCulture(CultureName)

        With channelMonitor
            .Channel = Channel
            .ClientInfo = IRC.ClientInfo
            .ctlMonitor = ctlMonitor
            .ctlMessage = ctlMessage
            .ctlUsersList = ctlUsersList
            .isChannel = True
        End With
        RaiseEvent CreatePublicChat(channelMonitor, DoNotAddMonitor)
        If Not DoNotAddMonitor Then ChanMonColl.Add(channelMonitor)

        'some IRC command line trick
        'it can cause the channel to be redirected into a different channel
        If ChannelRawText <> "" Then
            ' Printed before the join banner so the channel log starts with the raw command that
            ' led to this channel.
            ChanMonColl.AddChannelText(vbNewLine & ChannelRawText & vbNewLine & "-", ChatColors.StatusRawText, Channel)
        End If
        ' IRC_CHANNEL is used as a prefix with the channel name appended directly, not as a format
        ' string.
        ChanMonColl.AddChannelText(vbNewLine & rm.GetString("IRC_CHANNEL") & Channel, ChatColors.JoinText, Channel)
        RaiseEvent UsersCountChange(Channel)
    End Sub

    'case that other user joins channel
    Public Sub JOIN_OTHER(ByVal IRCMessage As cIRCMessage, ByVal UserInfo As Network.UserInfo, ByVal Channel As String) Handles IRC.JOIN_OTHER
        ChangeCulture(CultureName)
        ' AddUser targets only the monitor for Channel; the notice shows NickWithPrivileges so any
        ' stored privilege marks appear.
        ChanMonColl.AddUser(UserInfo, Channel)
        ChanMonColl.AddChannelText(vbNewLine & String.Format(rm.GetString("IRC_USER_JOINED"), UserInfo.NickWithPrivileges), ChatColors.JoinText, Channel)
        RaiseEvent UsersCountChange(Channel)
    End Sub

    Public Sub QUIT(ByVal IRCMessage As cIRCMessage, ByVal userInfo As UserInfo, ByVal QuitMsg As String) Handles IRC.QUIT
        ChangeCulture(CultureName)
        ' A quit carries no channel, so both the notice and the removal use collection-wide calls
        ' keyed by userInfo, and the notice is sent while the user is still listed.
        ChanMonColl.SendMessageToAll(vbNewLine & String.Format(rm.GetString("IRC_USER_QUIT"), userInfo.NickWithPrivileges, QuitMsg), ChatColors.QuitText, userInfo)
        ChanMonColl.RemoveUser(userInfo)
        ' Every channel monitor gets UsersCountChange, whether or not the user was in it; private
        ' monitors are skipped.
        For Each channelmonitor As cIRCChannelMonitor In ChanMonColl
            If channelmonitor.isChannel Then
                'somebody had quit -> fire the event!
                RaiseEvent UsersCountChange(channelmonitor.Channel)
            End If
        Next channelmonitor
    End Sub

    Public Sub PART(ByVal IRCMessage As cIRCMessage, ByVal userInfo As UserInfo, ByVal Channel As String) Handles IRC.PART
        ChangeCulture(CultureName)
        ChanMonColl.RemoveUser(userInfo, Channel)
        ' The part reason is taken from the message's trailing text, and the IRC_USER_QUIT wording
        ' is reused rather than a separate part string.
        ChanMonColl.AddChannelText(vbNewLine & String.Format(rm.GetString("IRC_USER_QUIT"), userInfo.NickWithPrivileges, IRCMessage.Params.Trailing), ChatColors.PartText, Channel)
        RaiseEvent UsersCountChange(Channel)
    End Sub


    '------------------------------------------------
    'change nick event on other events handler
    '------------------------------------------------
    Public Event CHANGE_NICK_OTHER(ByVal IRCMessage As cIRCMessage, ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo)
    '------------------------------------------------
    'change nick event on me event handler
    '------------------------------------------------
    Public Event CHANGE_NICK_ME(ByVal IRCMessage As cIRCMessage, ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo)


    Private Sub CHANGE_NICK_OTHER_EVENT(ByVal IRCMessage As cIRCMessage, ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo) Handles IRC.CHANGE_NICK_OTHER

        ' Nick lists are updated first, then the notice is routed by NewUserInfo, and finally the
        ' event is re-raised for the host.
        ChanMonColl.ChangeNick(OldUserInfo, NewUserInfo)
        ChanMonColl.SendMessageToAll(vbNewLine & String.Format(rm.GetString("IRC_CHANGE_NICK_OTHER_EVENT"), OldUserInfo.Nick, NewUserInfo.Nick), ChatColors.NickText, NewUserInfo)
        RaiseEvent CHANGE_NICK_OTHER(IRCMessage, OldUserInfo, NewUserInfo)

    End Sub


    Private Sub CHANGE_NICK_ME_EVENT(ByVal IRCMessage As cIRCMessage, ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo) Handles IRC.CHANGE_NICK_ME
        ChangeCulture(CultureName)
        ChanMonColl.ChangeNick(OldUserInfo, NewUserInfo)
        ' Uses the same IRC_CHANGE_NICK_OTHER_EVENT text as another user's nick change; only the
        ' re-raised event differs.
        ChanMonColl.SendMessageToAll(vbNewLine & String.Format(rm.GetString("IRC_CHANGE_NICK_OTHER_EVENT"), OldUserInfo.Nick, NewUserInfo.Nick), ChatColors.NickText, NewUserInfo)
        RaiseEvent CHANGE_NICK_ME(IRCMessage, OldUserInfo, NewUserInfo)
    End Sub


    Private Sub KICK_OTHER(ByVal IRCMessage As cIRCMessage, ByVal KickerUserInfo As UserInfo, ByVal Channel As String, ByVal KickedNick As String, ByVal Reason As String) Handles IRC.KICK_OTHER
        ChangeCulture(CultureName)
        ' The kicked user is known only by nick, so a bare UserInfo holding just that nick serves
        ' as the removal key.
        Dim tmpUserInfo As New UserInfo
        tmpUserInfo.Nick = KickedNick
        ChanMonColl.RemoveUser(tmpUserInfo, Channel)
        ChanMonColl.AddChannelText(vbNewLine & String.Format(rm.GetString("IRC_KICK_OTHER"), KickerUserInfo.NickWithPrivileges, KickedNick, Reason), ChatColors.KickText, Channel)
        RaiseEvent UsersCountChange(Channel)
    End Sub


    Private Sub KICK_ME(ByVal IRCMessage As cIRCMessage, ByVal KickerUserInfo As UserInfo, ByVal Channel As String, ByVal KickedNick As String, ByVal Reason As String) Handles IRC.KICK_ME
        ChangeCulture(CultureName)
        Dim tmpUserInfo As New UserInfo
        tmpUserInfo.Nick = KickedNick
        ChanMonColl.RemoveUser(tmpUserInfo, Channel)
        ' The channel monitor stays in ChanMonColl after the client is kicked; only the user entry
        ' is removed.
        ChanMonColl.AddChannelText(vbNewLine & String.Format(rm.GetString("IRC_KICK_ME"), KickerUserInfo.NickWithPrivileges, KickedNick, Reason), ChatColors.KickText, Channel)
        RaiseEvent UsersCountChange(Channel)
    End Sub

    'do auto-join after first connection
    Private bFirstWelcome As Boolean = False
    Public Sub WELCOME(ByVal IRCMessage As cIRCMessage, ByVal Nick As String, ByVal Msg As String) Handles IRC.WELCOME
        ' bFirstWelcome makes the auto-join and onWelcome happen once per connection; Disconnect
        ' resets it, so a reconnect joins startupChannel again.
        If Not bFirstWelcome Then
            ' Sent as a raw command, JOIN :channel plus a newline, through the same path as
            ' SendStatusMessage.
            IRC.SendStatusMessage("JOIN :" & startupChannel & vbNewLine)
            bFirstWelcome = True
            RaiseEvent onWelcome(Nick)
        End If
    End Sub

    Private Sub ERROR_NOSUCHNICK(ByVal IRCMessage As cIRCMessage, ByVal Nick As String) Handles IRC.ERROR_NOSUCHNICK
        ChangeCulture(CultureName)
        ' Unlike the kick handlers, this builds the key through createUserInfo(Nick), so the error
        ' text lands in the private monitor for that nick.
        Dim tmpUserInfo = New UserInfo
        tmpUserInfo.createUserInfo(Nick)
        ChanMonColl.AddPrivateText(vbNewLine & String.Format(rm.GetString("IRC_ERROR_NOSUCHNICK"), Nick), ChatColors.QuitText, tmpUserInfo)
    End Sub

    Public Sub ERROR_NOSUCHCHANNEL(ByVal IRCMessage As cIRCMessage, ByVal Channel As String) Handles IRC.ERROR_NOSUCHCHANNEL
        ChangeCulture(CultureName)
        ' Goes to the status view, since no channel monitor exists for a channel the server
        ' reports as missing.
        ChanMonColl.AddStatusText(vbNewLine & String.Format(rm.GetString("IRC_ERROR_NOSUCHCHANNEL"), Channel) & vbNewLine & "-", ChatColors.StatusWarningText)
    End Sub

    Private Sub Disconnect() Handles IRC.onDisconect
        ChangeCulture(CultureName)
        ' Announced in every monitor before onDisconnect is raised; then bFirstWelcome is reset so
        ' that the next WELCOME joins again.
        ChanMonColl.SendMessageToAll(vbNewLine & rm.GetString("IRC_DISCONNECTED") & vbNewLine & "-", ChatColors.StatusNormalText)
        RaiseEvent onDisconnect()
        bFirstWelcome = False
    End Sub

    Private Sub onConnectedToHost(ByVal RemoteHost As String, ByVal RemotePort As Integer) Handles IRC.onConnectedToHost
        ChangeCulture(CultureName)
        ChangeCulture(CultureName)
        ' onConnect is raised before the connected notice is written, so host handlers run first.
        RaiseEvent onConnect(RemoteHost, RemotePort)
        ChanMonColl.SendMessageToAll(vbNewLine & rm.GetString("IRC_CONNECTED") & vbNewLine & "-", ChatColors.StatusNormalText)

    End Sub


    '------------------------------------------------
    'nickname error event
    '------------------------------------------------
    Public Event NickError(ByVal IRCMEssage As cIRCMessage)
    Private Sub ServerErrorReply_NickError(ByVal IRCMEssage As cIRCMessage) Handles IRC.ServerErrorReply_NickError
        ' Passes nick errors straight through to the host; nothing is written to any monitor.
        RaiseEvent NickError(IRCMEssage)
    End Sub


    Private Sub BANNED_FROM_CHANNEL(ByVal IRCMessage As cIRCMessage, ByVal Nick As String, ByVal Channel As String) Handles IRC.BANNED_FROM_CHANNEL
        ChangeCulture(CultureName)
        ' The ban notice uses StatusNormalText, not the warning color used for a missing channel.
        ChanMonColl.AddStatusText(vbNewLine & String.Format(rm.GetString("IRC_BANNED_FROM_CHANNEL"), Channel) & vbNewLine & "-", ChatColors.StatusNormalText)
    End Sub


    Private Sub END_OF_NAMES(ByVal IRCMessage As cIRCMessage, ByVal userInfoCollection As cUserInfoCollection, ByVal channel As String) Handles IRC.END_OF_NAMES
        ' Fills the channel's user list from the completed names reply, then announces the count
        ' change.
        ChanMonColl.AddUsersToList(userInfoCollection, channel)
        RaiseEvent UsersCountChange(channel)
    End Sub


    Public Sub SendPublicMessage(ByVal Message As String, ByVal TargetChannel As String)
        ' Your own line is echoed locally before sending, since an IRC server does not send a
        ' client's own PRIVMSG back to it.
        ChanMonColl.AddChannelText(vbNewLine & "<" & IRC.ClientInfo.Nick & "> " & Message, ChatColors.PrivmsgText, TargetChannel)
        IRC.SendPublicMessage(Message, TargetChannel)
    End Sub

    Public Sub SendPrivateMessage(ByVal Message As String, ByVal TargetNick As String)
        ' A UserInfo holding only the nick routes the echo to that nick's private monitor.
        Dim tmpUserInfo As New UserInfo
        tmpUserInfo.Nick = TargetNick
        ChanMonColl.AddPrivateText(vbNewLine & "<" & IRC.ClientInfo.Nick & "> " & Message, ChatColors.PrivmsgText, tmpUserInfo)
        IRC.SendPrivateMessage(Message, TargetNick)
    End Sub


    '-------------------------------------
    'send status message
    '-------------------------------------
    Public Sub SendStatusMessage(ByVal Message As String)
        ' A raw pass-through, so Message must already be a complete IRC command, including its
        ' line end, as WELCOME's JOIN shows.
        IRC.SendStatusMessage(Message)
    End Sub


    '-------------------------------------
    'event to indicate how many users in a channel
    '-------------------------------------
    Public Event UsersCountChange(ByVal Channel As String)

    Public Sub New()
        ' Colors are set in the constructor, so ChatColors is ready before any IRC event arrives.
        createChatColors()
    End Sub

    '-------------------------------------
    'event to say somebody talk to this
    '-------------------------------------
    Public Event SomebodyTalked2U(ByVal Nick As String, ByVal Message As String)

    '-------------------------------------
    'event to handle connection with remote host
    '-------------------------------------
    Public Event onConnect(ByVal RemoteHost As String, ByVal RemotePort As Integer)
    Public Event onDisconnect()
    Public Event onWelcome(ByVal Nick As String)

    Public Sub ChangeCulture(ByVal CultureName As String)
        ' ChangeUICulture sets the current thread's UI culture, which ResourceManager.GetString
        ' uses when no culture is passed.
        My.Application.ChangeUICulture(CultureName)
    End Sub

End Class
