' Keeps the open chat panes in a list and routes incoming text and user-list changes to them. A
' pane is found by its kind flag plus its channel name or private sender nick, and each call is
' forwarded to that pane's thread-marshaling methods. Add rejects a second status pane, and any
' pane whose channel or private nick is already present, comparing without regard to case. Channel
' routing compares lower-cased names, while Remove and the private branches of SendMessageToAll
' and ChangeNick compare exactly. Lookups that find nothing drop the text or return Nothing, False
' or 0.
Imports System.Collections
Imports System.Drawing

Public Class cIRCChannelMonitorCollection
	Inherits CollectionBase

	Public Event AppendText(ByVal text As String, ByVal foreColor As Color)

	''' <summary>
	''' Duplicates are ignored silently. For example, with "#Foo" already open, adding "#foo"
	''' returns without adding anything. An existing channel or private pane must have Channel or
	''' SenderNick set, because ToLower is called on it.
	''' </summary>
	Public Sub Add(ByVal obj As cIRCChannelMonitor)
		Dim monitor As cIRCChannelMonitor

		For Each monitor In Me.List
			If monitor.isStatus And obj.isStatus Then Exit Sub

			If monitor.isChannel AndAlso obj.Channel IsNot Nothing AndAlso monitor.Channel.ToLower = obj.Channel.ToLower Then
				Exit Sub
			End If

			If monitor.isPrivate AndAlso obj.SenderNick IsNot Nothing AndAlso monitor.SenderNick.ToLower = obj.SenderNick.ToLower Then
				Exit Sub
			End If
		Next

		Me.List.Add(obj)
	End Sub

	''' <summary>
	''' Matches on the isPrivate flag and an exact, case-sensitive SenderNick, and for panes
	''' that are not private also on an exact Channel. Exit Sub must
	''' follow Remove, because changing the list during For Each would throw on the next step.
	''' </summary>
	Public Sub Remove(ByVal obj As cIRCChannelMonitor)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isPrivate = obj.isPrivate AndAlso monitor.SenderNick = obj.SenderNick AndAlso (obj.isPrivate OrElse monitor.Channel = obj.Channel) Then
				Me.List.Remove(monitor)
				Exit Sub
			End If
		Next
	End Sub
	''' <summary>
	''' A typed indexer over the underlying list; an out-of-range index throws from the list.
	''' </summary>
	Default Public Property Item(ByVal iIndex As Integer) As cIRCChannelMonitor
		Get
			Return CType(Me.List(iIndex), cIRCChannelMonitor)
		End Get
		Set(ByVal Value As cIRCChannelMonitor)
			Me.List(iIndex) = Value
		End Set
	End Property

	''' <summary>
	''' Returns the first status pane, or Nothing when there is none, because the function reaches
	''' its end without a return.
	''' </summary>
	Public Function GetStatusChannelMonitor() As cIRCChannelMonitor
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isStatus Then
				Return monitor
			End If
		Next
	End Function

	''' <summary>
	''' Only the first pane that matches receives the text; text for a channel with no open pane is
	''' dropped.
	''' </summary>
	Public Sub AddChannelText(ByVal text As String, ByVal foreColor As Color, ByVal channel As String)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isChannel AndAlso monitor.Channel.ToLower = channel.ToLower Then
				monitor.AddMonitorText(text, foreColor)
				Exit Sub
			End If
		Next
	End Sub

	''' <summary>
	''' Matches on the sender's bare Nick, so prefixes play no part; with no matching private pane,
	''' the text is dropped.
	''' </summary>
	Public Sub AddPrivateText(ByVal text As String, ByVal foreColor As Color, ByVal senderNick As UserInfo)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isPrivate AndAlso monitor.SenderNick.ToLower = senderNick.Nick.ToLower Then
				monitor.AddMonitorText(text, foreColor)
				Exit Sub
			End If
		Next
	End Sub

	Public Sub AddStatusText(ByVal text As String, ByVal foreColor As Color)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isStatus Then
				monitor.AddMonitorText(text, foreColor)
				Exit Sub
			End If
		Next
	End Sub

	''' <summary>
	''' Returns False when no channel pane matches.
	''' </summary>
	Public Function isChannelMonitorLoaded(ByVal strChannel As String) As Boolean
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isChannel AndAlso monitor.Channel.ToLower = strChannel.ToLower Then
				Return True
			End If
		Next
	End Function

	Public Function isPrivateMonitorLoaded(ByVal strNick As String) As Boolean
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isPrivate AndAlso monitor.SenderNick.ToLower = strNick.ToLower Then
				Return True
			End If
		Next
	End Function

	''' <summary>
	''' Writes to every pane, including status and private panes.
	''' </summary>
	Public Sub SendMessageToAll(ByVal text As String, ByVal foreColor As Color)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			monitor.AddMonitorText(text, foreColor)
		Next
	End Sub

	''' <summary>
	''' Writes only to channel panes that list the user and to the private pane whose SenderNick
	''' equals the nick exactly; status panes are skipped. Each UserExists call can block on the UI
	''' thread.
	''' </summary>
	Public Sub SendMessageToAll(ByVal text As String, ByVal foreColor As Color, ByVal userInfo As UserInfo)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isChannel Then
				If monitor.ctlUsersList IsNot Nothing AndAlso monitor.UserExists(userInfo) > -1 Then monitor.AddMonitorText(text, foreColor)
			Else
				If monitor.isPrivate AndAlso monitor.SenderNick = userInfo.Nick Then monitor.AddMonitorText(text, foreColor)
			End If
		Next
	End Sub

#Region "UsersList"
	''' <summary>
	''' Unlike RemoveUser with a channel, this does not stop at the first match, so every matching
	''' pane is refreshed.
	''' </summary>
	Public Sub AddUsersToList(ByVal usersCollection As cUserInfoCollection, ByVal channel As String)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isChannel AndAlso monitor.Channel.ToLower = channel.ToLower Then
				monitor.AddUsersToList(usersCollection)
			End If
		Next
	End Sub

	Public Sub AddUser(ByVal userInfo As UserInfo, ByVal channel As String)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isChannel AndAlso monitor.Channel.ToLower = channel.ToLower Then
				monitor.AddUser(userInfo)
			End If
		Next
	End Sub

	''' <summary>
	''' Stops after the first pane that matches the channel.
	''' </summary>
	Public Sub RemoveUser(ByVal userInfo As UserInfo, ByVal channel As String)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isChannel AndAlso monitor.Channel.ToLower = channel.ToLower Then
				monitor.RemoveUser(userInfo)
				Exit Sub
			End If
		Next
	End Sub

	''' <summary>
	''' Removes the user from every channel pane that lists them, whatever the channel.
	''' </summary>
	Public Sub RemoveUser(ByVal userInfo As UserInfo)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isChannel AndAlso monitor.UserExists(userInfo) > -1 Then
				monitor.RemoveUser(userInfo)
			End If
		Next
	End Sub

	''' <summary>
	''' The same NewUserInfo object is added to each channel pane that lists the old nick, and
	''' Change_Nick rewrites it on each pass, so its NickWithPrivileges ends with the prefix found
	''' in the last pane. A private pane's SenderNick is renamed so that later AddPrivateText calls
	''' find it.
	''' </summary>
	Public Sub ChangeNick(ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo)
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isChannel Then
				If monitor.UserExists(OldUserInfo) > -1 Then
					monitor.ChangeNick(OldUserInfo, NewUserInfo)
				End If
			Else
				If monitor.isPrivate AndAlso monitor.SenderNick = OldUserInfo.Nick Then
					monitor.SenderNick = NewUserInfo.Nick
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Returns the count of the first matching channel pane; with no match it returns 0 and leaves
	''' UserCount unchanged.
	''' </summary>
	Public Function UsersCount(ByVal Channel As String, ByRef UserCount As Integer) As Integer
		Dim monitor As cIRCChannelMonitor
		For Each monitor In Me.List
			If monitor.isChannel AndAlso monitor.Channel.ToLower = Channel.ToLower Then
				Return monitor.UsersCount(Channel, UserCount)
			End If
		Next
	End Function
#End Region

End Class
