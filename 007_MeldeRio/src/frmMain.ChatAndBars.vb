' Runs the main form's chat tabs and saves and restores its toolbar and docking layout. IRC events
' can arrive off the UI thread, so each handler passes its work to the UI thread with
' BeginInvoke/EndInvoke or Invoke before touching controls. Every chat tab keeps a
' cIRCChannelMonitor in its Tag, and the send, resize, user-count and focus code all read that Tag
' back. The dock and bar layouts go through My.Settings as text: SaveMenuAndDock writes them, and
' LoadMenuAndDock restores the dock layout first and then the bars.
Imports Network
Imports MainWrk

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IEpilogiAstheni



    Private Sub IRC_onConnect(ByVal RemoteHost As String, ByVal RemotePort As Integer) Handles IRC.onConnect
        Try

            ' BeginInvoke followed at once by EndInvoke blocks the calling thread until
            ' IRConConnect has run on the UI thread. The empty Catch swallows any exception,
            ' including one thrown by IRConConnect.
            Dim MyDelegate As New IRConConnectDelegate(AddressOf IRConConnect)
            Dim MyArgs() As Object = {RemoteHost, RemotePort}
            Dim MyAsyncResult As IAsyncResult = Me.BeginInvoke(MyDelegate, MyArgs)
            Me.EndInvoke(MyAsyncResult)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub IRConConnect(ByVal RemoteHost As String, ByVal RemotePort As Integer)
        Me.btnStatusDisconnect.Text = rm.GetString("DISCONNECT")
        Me.BarSyndesiSyzitiseis.Caption = rm.GetString("DISCONNECT")
        ' The status tab gets its monitor here, so later code that casts a tab's Tag to
        ' cIRCChannelMonitor also finds one for this tab.
        UltraTabIRC.Tabs.Item("status").Tag = IRC.ChanMonColl.GetStatusChannelMonitor

    End Sub

    Private Sub IRC_NickError(ByVal IRCMEssage As cIRCMessage) Handles IRC.NickError
        Try
            Dim MyDelegate As New IRCNickErrorDelegate(AddressOf IRCNickError)
            Dim MyArgs() As Object = {IRCMEssage}
            Dim MyAsyncResult As IAsyncResult = Me.BeginInvoke(MyDelegate, MyArgs)
            Me.EndInvoke(MyAsyncResult)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub IRCNickError(ByVal IRCMEssage As cIRCMessage)
        Try
            ' The connection is dropped before the message box blocks, and then the chat settings
            ' open through menuClick, the same path a toolbar click takes.
            IRC.IRC.Disconnect()
            MessageBox.Show(rm.GetString("NICK_NOT_ACCEPTED") + Chr(13) + Chr(10) + rm.GetString("NICK_NOT_ACCEPTED_2") + Chr(13) + Chr(10) + rm.GetString("NICK_NOT_ACCEPTED_3"), rm.GetString("CHAT"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.menuClick(Me.BarRithmiseisSyzitisewn.Name)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub


    Private Sub IRC_onWelcome(ByVal Nick As String) Handles IRC.onWelcome
        Try

            Dim MyDelegate As New IRConWelcomeDelegate(AddressOf IRConWelcome)
            Dim MyArgs() As Object = {Nick}
            Dim MyAsyncResult As IAsyncResult = Me.BeginInvoke(MyDelegate, MyArgs)
            Me.EndInvoke(MyAsyncResult)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub IRConWelcome(ByVal Nick As String)
        ChangeStatusTabText(Nick)
    End Sub

    Private Sub ChangeStatusTabText(ByVal Nick As String)
        ' The nick is appended to the localized prefix with no separator added here.
        UltraTabIRC.Tabs("status").Text = rm.GetString("CHAT_STATE") + Nick
    End Sub


    Private Sub IRC_UsersCountChange(ByVal Channel As String) Handles IRC.UsersCountChange
        ' The delegate points back at this same method, so the call made through Invoke runs on
        ' the UI thread, where InvokeRequired is False, and takes the Else branch.
        If Me.UltraTabIRC.InvokeRequired Then
            Dim MyDelegate As New IRCUsersCountChangeDelegate(AddressOf IRC_UsersCountChange)
            Dim MyArgs() As Object = {Channel}
            Me.UltraTabIRC.Invoke(MyDelegate, MyArgs)
        Else
            IRCUsersCountChange(Channel)
        End If

    End Sub

    Private Sub IRCUsersCountChange(ByVal Channel As String)
        Dim iTab As Infragistics.Win.UltraWinTabControl.UltraTab
        For Each iTab In UltraTabIRC.Tabs
            If Not (iTab.Tag Is Nothing) Then
                With CType(iTab.Tag, cIRCChannelMonitor)
                    ' Names are compared case-insensitively and only channel monitors can match.
                    ' For example, a "#foo" event retitles the tab whose Channel is "#Foo" to
                    ' "#Foo [12]" when its user list holds 12 items, and the loop stops there.
                    If .isChannel AndAlso .Channel.ToLower = Channel.ToLower Then
                        iTab.Text = .Channel + " [" + CStr(.ctlUsersList.Items.Count) + "]"
                        Exit For
                    End If

                End With
            End If
        Next
    End Sub


    ''' <summary>
    ''' There is no Handles clause, so this runs only for text boxes it is attached to at run time.
    ''' Text that is empty or only whitespace is cleared and nothing is sent.
    ''' </summary>
    Private Sub txtSendIRCMessage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            Try
                Dim iTextBox As TextBox = CType(sender, TextBox)
                If iTextBox.Text.Trim = "" Then
                    iTextBox.Text = ""
                    Exit Sub
                End If
                Dim iTab As Infragistics.Win.UltraWinTabControl.UltraTab
                ' This finds the tab whose page holds the text box that raised the key press, so
                ' the message goes to that tab's channel or nick.
                For Each iTab In UltraTabIRC.Tabs
                    If iTab.TabPage.Contains(iTextBox) Then
                        Exit For
                    End If
                Next
                Dim ChanMon As cIRCChannelMonitor = CType(iTab.Tag, cIRCChannelMonitor)
                ' A channel tab sends a public message and a private tab sends to the other nick.
                ' If neither flag is set, nothing is sent, but the box is still cleared.
                If ChanMon.isChannel Then
                    Me.IRC.SendPublicMessage(iTextBox.Text, ChanMon.Channel)
                ElseIf ChanMon.isPrivate Then
                    Me.IRC.SendPrivateMessage(iTextBox.Text, ChanMon.SenderNick)
                End If
                iTextBox.Text = ""
                ' Marking the key as handled stops the Enter character from reaching the text box
                ' after it has been cleared.
                e.Handled = True


            Catch ex As Exception
                PubObjErr.ShowBadError(ex, "")
            End Try

        End If
    End Sub


    Private Sub txtChanBaseMsg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChanBaseMsg.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            ' The text goes out untrimmed with CRLF appended, so pressing Enter in an empty box
            ' still sends a bare CRLF.
            Me.IRC.SendStatusMessage(Me.txtChanBaseMsg.Text + Chr(13) + Chr(10))
            Me.txtChanBaseMsg.Text = ""
        End If
    End Sub


    Private Sub UltraTabIRC_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabIRC.SelectedTabChanged
        ' The resize runs before the null checks, and it also focuses the message box, so a tab
        ' with a monitor is focused twice.
        TabPagesControlResizer()

        Try

            If UltraTabIRC.SelectedTab Is Nothing Then Exit Sub
            Dim ChanMon As cIRCChannelMonitor = CType(UltraTabIRC.SelectedTab.Tag, cIRCChannelMonitor)

            If ChanMon Is Nothing Then Exit Sub

            If Not (ChanMon.ctlMessage Is Nothing) Then
                ChanMon.FocusControl(ChanMon.ctlMessage)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub


    Private Sub UltraTabIRC_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraTabIRC.Resize
        Try

            ResizeChatControls()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TabPagesControlResizer()
        If UltraTabIRC.SelectedTab Is Nothing Then Exit Sub
        Dim Width As Integer = Me.UltraTabIRC.SelectedTab.TabPage.Width
        Dim pageHeight As Integer = Me.UltraTabIRC.SelectedTab.TabPage.Height
        Dim ChanMon As cIRCChannelMonitor = CType(UltraTabIRC.SelectedTab.Tag, cIRCChannelMonitor)
        ' When the tab has no monitor, control jumps past the blinker reset, so the timer keeps
        ' its state.
        If ChanMon Is Nothing Then GoTo ExitSub
        If ChanMon.isChannel Then
            ' This pins the user list to the right edge at 123 px wide with a 1 px margin. For a
            ' page of 800x500 it sits at (676,1) with size 123x478.
            ChanMon.ctlUsersList.Location = New Point(Width - 123 - 1, 1)
            ChanMon.ctlUsersList.Size = New Size(123, pageHeight - 20 - 2)

        End If
        If Not (ChanMon.ctlMessage Is Nothing) Then
            ChanMon.FocusControl(ChanMon.ctlMessage)
        End If
        ' The scroll-all pass runs only while firstActivation is False, and after that the flag
        ' stays True.
        If Not (Me.firstActivation) Then
            ScrollChatMonitorsToBottom()
            Me.firstActivation = True
        End If

        ' Switching to a tab that has a monitor stops the chat blinker.
        Me.tmrChatBlinker.Enabled = False

ExitSub:
    End Sub


    Private Sub ScrollChatMonitorsToBottom()
        Try
            Dim iTab As Infragistics.Win.UltraWinTabControl.UltraTab
            For Each iTab In UltraTabIRC.Tabs
                Dim ChanMon As cIRCChannelMonitor = CType(iTab.Tag, cIRCChannelMonitor)
                If Not (ChanMon Is Nothing) Then
                    ' A zero-length selection at the end of the text, followed by ScrollToCaret,
                    ' brings the last line of each monitor into view.
                    ChanMon.ctlMonitor.SelectionStart = ChanMon.ctlMonitor.Text.Length
                    ChanMon.ctlMonitor.SelectionLength = 0
                    ChanMon.ctlMonitor.ScrollToCaret()
                End If
            Next

            ' After scrolling, focus goes back to the selected tab's message box.
            Dim chanmon1 As cIRCChannelMonitor = CType(UltraTabIRC.SelectedTab.Tag, cIRCChannelMonitor)

            If chanmon1 Is Nothing Then Exit Sub

            If Not (chanmon1.ctlMessage Is Nothing) Then
                chanmon1.FocusControl(chanmon1.ctlMessage)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try


    End Sub


    Private Sub tmrChatBlinker_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrChatBlinker.Tick
    End Sub

    ''' <summary>
    ''' Despite its name, this handles SomebodyTalked2U. It overloads the user-count handler by
    ''' parameter list and uses the same Invoke-or-call-directly pattern.
    ''' </summary>
    Private Sub IRC_UsersCountChange(ByVal Nick As String, ByVal Message As String) Handles IRC.SomebodyTalked2U
        If Me.UltraTabIRC.InvokeRequired Then
            Dim MyDelegate As New SomebodyTalked2UDelegate(AddressOf IRCSomebodyTalked2U)
            Dim MyArgs() As Object = {Nick, Message}
            Me.UltraTabIRC.Invoke(MyDelegate, MyArgs)
        Else
            IRCSomebodyTalked2U(Nick, Message)
        End If

    End Sub

    Private Sub IRCSomebodyTalked2U(ByVal Nick As String, ByVal Message As String)

    End Sub

    Private Sub DisableBlinker()
        Me.tmrChatBlinker.Enabled = False
    End Sub


    Private Sub RichMonitor_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) _
  Handles RichBaseStatusMonitor.LinkClicked
        Try
            ' Only links that GetBrowsableLink accepts are handed to the shell.
            Dim target As Uri = GetBrowsableLink(e.LinkText)
            If target Is Nothing Then Exit Sub
            Process.Start(target.AbsoluteUri)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try


    End Sub

    Private Function GetBrowsableLink(ByVal linkText As String) As Uri
        If linkText Is Nothing Then Return Nothing
        Dim text As String = linkText.Trim()
        Dim target As Uri = Nothing
        If Not Uri.TryCreate(text, UriKind.Absolute, target) Then
            If Not text.StartsWith("www.", StringComparison.OrdinalIgnoreCase) Then Return Nothing
            If Not Uri.TryCreate(Uri.UriSchemeHttp & Uri.SchemeDelimiter & text, UriKind.Absolute, target) Then Return Nothing
        End If
        If target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps OrElse _
           target.Scheme = Uri.UriSchemeFtp OrElse target.Scheme = Uri.UriSchemeMailto Then
            Return target
        End If
        Return Nothing
    End Function

    Private Sub SaveMenuAndDock()
        Try
            Dim MS As New IO.MemoryStream
            DockManager1.SaveLayoutToStream(MS)
            ' SaveLayoutToStream leaves the position at the end, so the stream is rewound before
            ' reading it back as text.
            MS.Position = 0
            Dim SR As New IO.StreamReader(MS)
            ' This only assigns the settings properties and does not call Save. A failure is
            ' swallowed, so the old values may remain.
            My.Settings.frmMainDockManager = SR.ReadToEnd
            Dim MS1 As New IO.MemoryStream
            BarManager1.SaveLayoutToStream(MS1)
            MS1.Position = 0
            Dim SR1 As New IO.StreamReader(MS1)
            My.Settings.frmMainBarManager = SR1.ReadToEnd
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadMenuAndDock()
        Try
            ' The saved layout does not overwrite the panel captions, so they keep their current
            ' localized text.
            DockManager1.SerializationOptions.RestoreDockPanelsText = False
            Dim PanelsStr As String = My.Settings.frmMainDockManager

            ' An empty dock setting exits before the bar layout is read, so the bars are not
            ' restored either.
            If PanelsStr Is Nothing OrElse PanelsStr.Length = 0 Then Exit Sub
            Dim MS As New IO.MemoryStream
            Dim SW As New IO.StreamWriter(MS)
            ' AutoFlush makes sure the written text is in the MemoryStream before it is rewound
            ' and read.
            SW.AutoFlush = True
            SW.Write(PanelsStr)
            MS.Position = 0
            ' Each restore has its own Try, so a dock layout that fails to load does not stop the
            ' bar layout from loading.
            Try
                DockManager1.RestoreLayoutFromStream(MS)
            Catch ex As Exception

            End Try

            Dim MenuStr As String = My.Settings.frmMainBarManager
            If MenuStr Is Nothing OrElse MenuStr.Length = 0 Then Exit Sub
            Dim MS1 As New IO.MemoryStream
            Dim SW1 As New IO.StreamWriter(MS1)
            SW1.AutoFlush = True
            SW1.Write(MenuStr)
            MS1.Position = 0
            Try
                BarManager1.RestoreLayoutFromStream(MS1)
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Every character typed on the form is appended to frmKeys, including Escape.
        frmKeys = frmKeys + CStr(e.KeyChar)
        If e.KeyChar = ChrW(System.Windows.Forms.Keys.Escape) AndAlso Not (Me.ActiveMdiChild Is Nothing) Then
            Me.ActiveMdiChild.Close()
        End If
    End Sub

    Private Sub BarWindow_GetItemData(ByVal sender As Object, ByVal e As EventArgs) Handles BarWindow.GetItemData
        ' With no MDI children, every window-menu item is disabled.
        If Me.MdiChildren.Length <= 0 Then
            Me.BarOrizontiaParathesi.Enabled = False
            Me.BarKatakorifiParathesi.Enabled = False
            Me.BarEpikalipsi.Enabled = False
            Me.BarMinimizeAll.Enabled = False
            Me.BarNormalAll.Enabled = False
            Me.BarCloseAll.Enabled = False
        Else
            ' When XtraTabbedMdiManager1 has an MDI parent, the arrange, minimize and restore
            ' items stay disabled. Close-all is enabled whenever any child exists.
            If Me.XtraTabbedMdiManager1.MdiParent Is Nothing Then
                Me.BarOrizontiaParathesi.Enabled = True
                Me.BarKatakorifiParathesi.Enabled = True
                Me.BarEpikalipsi.Enabled = True
                Me.BarMinimizeAll.Enabled = True
                Me.BarNormalAll.Enabled = True
            Else
                Me.BarOrizontiaParathesi.Enabled = False
                Me.BarKatakorifiParathesi.Enabled = False
                Me.BarEpikalipsi.Enabled = False
                Me.BarMinimizeAll.Enabled = False
                Me.BarNormalAll.Enabled = False
            End If
            Me.BarCloseAll.Enabled = True
        End If

    End Sub

    Private Sub BarManager1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarManager1.ItemClick
        ' Every bar item click is passed on to menuClick by the item's Name.
        Me.menuClick(e.Item.Name)
    End Sub
End Class
