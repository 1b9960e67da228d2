Imports Network

''' <summary>
''' Chat connection, the chat pages made for channels and private talks, the timers and the closing
''' of the main window.
''' </summary>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements MainWrk.IEpilogiAstheni

    ' True while the user wants the chat connected; IRCTimer reconnects until then.
    Private m_ChatWanted As Boolean

    ''' <summary>
    ''' Connects the chat on a background thread with the Chat settings (server, port, nickname,
    ''' channel). The status page gets its monitor the first time.
    ''' </summary>
    Public Sub StartThreadSyzitiseis()
        Try
            Dim oChat = PubObjNINI.Configs("Chat")
            If IRC.ChanMonColl.GetStatusChannelMonitor Is Nothing Then
                Dim statusMonitor As New cIRCChannelMonitor
                statusMonitor.isStatus = True
                statusMonitor.ctlMonitor = RichBaseStatusMonitor
                statusMonitor.ctlMessage = txtChanBaseMsg
                statusMonitor.ctlButton = btnStatusDisconnect
                IRC.ChanMonColl.Add(statusMonitor)
                UltraTabIRC.Tabs("status").Tag = statusMonitor
            End If
            IRC.rm = rm
            IRC.CultureName = Threading.Thread.CurrentThread.CurrentUICulture.Name
            IRC.startupChannel = oChat.GetString("SyzitiseisChannel", "#MeldeRio")
            With IRC.IRC
                .RemoteHost = oChat.GetString("SyzitiseisServer", "127.0.0.1")
                .RemotePort = oChat.GetInt("SyzitiseisPort", 6667)
                .ClientInfo.Nick = oChat.GetString("SyzitiseisNickName", Environment.UserName)
                .ClientInfo.Email = .ClientInfo.Nick
                .ClientInfo.Message = PubAppName
            End With
            m_ChatWanted = True
            btnStatusDisconnect.Text = rm.GetString("CHAT_CONNECTING")
            IRC.ChanMonColl.AddStatusText(vbNewLine & rm.GetString("CHAT_CONNECTING"), IRC.ChatColors.StatusNormalText)
            Dim oThread As New Threading.Thread(AddressOf IRC.IRC.Connect)
            oThread.IsBackground = True
            oThread.Start()
            IRCTimer.Enabled = True
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Connect when the chat is off, disconnect when it is on (status button and Chat menu).
    ''' </summary>
    Private Sub btnStatusDisconnectClick()
        If m_ChatWanted Then
            m_ChatWanted = False
            IRCTimer.Enabled = False
            IRC.IRC.Disconnect()
            ChatDisconnected()
        Else
            StartThreadSyzitiseis()
        End If
    End Sub

    Private Sub btnStatusDisconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStatusDisconnect.Click
        btnStatusDisconnectClick()
    End Sub

    Private Sub ChatDisconnected()
        btnStatusDisconnect.Text = rm.GetString("CONNECT")
        BarSyndesiSyzitiseis.Caption = rm.GetString("CONNECT")
        IRC.ChanMonColl.AddStatusText(vbNewLine & rm.GetString("DISCONNECTED"), IRC.ChatColors.StatusWarningText)
    End Sub

    Private Sub IRC_onDisconnect() Handles IRC.onDisconnect
        Try
            If Me.IsHandleCreated Then Me.BeginInvoke(New IRConDisconnectDelegate(AddressOf ChatDisconnected))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every 5 seconds: a chat that should be connected and is not is connected again.
    ''' </summary>
    Private Sub IRCTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles IRCTimer.Tick
        If m_ChatWanted AndAlso Not IRC.IRC.Winsock.Connected Then
            IRC.IRC.Connect()
        End If
    End Sub

    Private Sub ResizeChatControls()
        TabPagesControlResizer()
    End Sub

    ''' <summary>
    ''' A page for a joined channel (monitor, users list, message box) or a private talk (monitor,
    ''' message box, Close button); it is filled in by the monitor that the chat library keeps.
    ''' </summary>
    Private Sub AddChatPage(ByVal channelMonitor As cIRCChannelMonitor, ByVal isChannel As Boolean)
        Dim sKey As String = If(isChannel, channelMonitor.Channel, channelMonitor.SenderNick)
        If UltraTabIRC.Tabs.Exists(sKey) Then Exit Sub
        Dim iTab As Infragistics.Win.UltraWinTabControl.UltraTab = UltraTabIRC.Tabs.Add(sKey, sKey)
        Dim ctlMonitor As New RichTextBox With {.Dock = DockStyle.Fill, .ReadOnly = True, .BackColor = Color.White}
        Dim ctlMessage As New TextBox With {.Dock = DockStyle.Bottom}
        AddHandler ctlMessage.KeyPress, AddressOf txtSendIRCMessage_KeyPress
        AddHandler ctlMonitor.LinkClicked, AddressOf RichMonitor_LinkClicked
        iTab.TabPage.Controls.Add(ctlMonitor)
        If isChannel Then
            Dim ctlUsers As New ListBox With {.Dock = DockStyle.Right, .Width = 123, .Sorted = True}
            AddHandler ctlUsers.DoubleClick, AddressOf lstBaseChannelUsers_DoubleClick
            iTab.TabPage.Controls.Add(ctlUsers)
            channelMonitor.ctlUsersList = ctlUsers
        Else
            Dim ctlClose As New Button With {.Dock = DockStyle.Bottom, .Text = rm.GetString("CLOSE")}
            AddHandler ctlClose.Click, AddressOf btnPrivateClose_Click
            iTab.TabPage.Controls.Add(ctlClose)
            channelMonitor.ctlButton = ctlClose
            channelMonitor.isPrivate = True
        End If
        iTab.TabPage.Controls.Add(ctlMessage)
        ctlMonitor.BringToFront()
        channelMonitor.ctlMonitor = ctlMonitor
        channelMonitor.ctlMessage = ctlMessage
        iTab.Tag = channelMonitor
        UltraTabIRC.SelectedTab = iTab
    End Sub

    Private Sub CreatePublicChat(ByRef channelMonitor As cIRCChannelMonitor, ByRef DoNotAddMonitor As Boolean)
        AddChatPage(channelMonitor, True)
    End Sub

    Private Sub CreatePrivateChat(ByRef channelMonitor As cIRCChannelMonitor, ByRef DoNotAddMonitor As Boolean)
        AddChatPage(channelMonitor, False)
    End Sub

    Private Sub IRC_CreatePublicChat(ByRef channelMonitor As cIRCChannelMonitor, ByRef DoNotAddMonitor As Boolean) Handles IRC.CreatePublicChat
        Me.Invoke(New CreatePublicChatdeleg(AddressOf CreatePublicChat), New Object() {channelMonitor, DoNotAddMonitor})
    End Sub

    Private Sub IRC_CreatePrivateChat(ByRef channelMonitor As cIRCChannelMonitor, ByRef DoNotAddMonitor As Boolean) Handles IRC.CreatePrivateChat
        Me.Invoke(New CreatePrivateChatdeleg(AddressOf CreatePrivateChat), New Object() {channelMonitor, DoNotAddMonitor})
    End Sub

    ''' <summary>
    ''' Double-clicking a user of a channel opens a private talk with that user.
    ''' </summary>
    Private Sub lstBaseChannelUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBaseChannelUsers.DoubleClick
        Try
            Dim lst As ListBox = CType(sender, ListBox)
            If lst.SelectedItem Is Nothing Then Exit Sub
            Dim sNick As String = lst.SelectedItem.ToString.TrimStart("@"c, "+"c, "&"c, "~"c, "%"c)
            If sNick = IRC.IRC.ClientInfo.Nick Then Exit Sub
            Dim oMonitor As New cIRCChannelMonitor
            oMonitor.SenderNick = sNick
            oMonitor.ClientInfo = IRC.IRC.ClientInfo
            AddChatPage(oMonitor, False)
            IRC.ChanMonColl.Add(oMonitor)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the private talk whose page holds the button.
    ''' </summary>
    Private Sub btnPrivateClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrivateClose.Click
        For Each iTab As Infragistics.Win.UltraWinTabControl.UltraTab In UltraTabIRC.Tabs
            If iTab.TabPage.Contains(CType(sender, Control)) Then
                Dim oMonitor As cIRCChannelMonitor = TryCast(iTab.Tag, cIRCChannelMonitor)
                If oMonitor IsNot Nothing Then IRC.ChanMonColl.Remove(oMonitor)
                UltraTabIRC.Tabs.Remove(iTab)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every 30 seconds the open appointments window reloads its appointments, so bookings made on
    ''' other computers show. The timer is switched off while an appointment is being edited.
    ''' </summary>
    Private Sub CheckRandevouTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckRandevouTimer.Tick
        Try
            If PubRestoringDatabase OrElse PubBackingupDatabase Then Exit Sub
            If PubFrmAsthenisRandevou IsNot Nothing Then
                PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.Appointments, True, False)
            End If
        Catch ex As Exception
            CheckRandevouTimer.Enabled = False
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The main window keeps its layout and position; closing it ends Application.Run in Main,
    ''' which then cleans up.
    ''' </summary>
    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        CheckRandevouTimer.Enabled = False
        IRCTimer.Enabled = False
        SaveMenuAndDock()
        PubObjFrm.SaveFormPosition(Me)
        Application.ExitThread()
    End Sub

End Class
