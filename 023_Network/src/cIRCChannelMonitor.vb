' Drives one chat pane's WinForms controls (button, rich text monitor, message box, user list)
' from any thread. Each public method checks InvokeRequired and, when called off the UI thread,
' marshals a private worker of the matching delegate type through Invoke or BeginInvoke/EndInvoke;
' otherwise it calls the worker directly. Appended text is colored, and the view follows new text
' only when the user was already near the bottom, as read through the Win32 GetScrollInfo and
' SendMessage calls. The user list holds UserInfo objects whose ToString shows the prefixed nick,
' so lookups search by exact display string, trying the bare nick and then the prefixes @ + & ~ %
' in turn. The control fields must be assigned before any method that uses them is called.
Imports System.Windows.Forms
Imports System.Drawing

Public Class cIRCChannelMonitor
	''' <summary>
	''' Each delegate mirrors a private worker's signature, because Invoke passes its Object array
	''' to the worker positionally.
	''' </summary>
	Private Delegate Sub Change_CtlButtonTextDelegate(ByVal ctrl As Button, ByVal text As String)
	Private Delegate Sub Add_MonitorTextDelegate(ByVal ctrl As RichTextBox, ByVal text As String, ByVal foreColor As Color)
	Private Delegate Sub Add_UsersToListDelegate(ByVal ctrl As ListBox, ByVal usersCollection As cUserInfoCollection)
	Private Delegate Sub Add_UserDelegate(ByVal ctrl As ListBox, ByVal userInfo As UserInfo)
	Private Delegate Sub Remove_UserDelegate(ByVal ctrl As ListBox, ByVal userInfo As UserInfo)
	Private Delegate Function User_ExistsDelegate(ByVal ctrl As ListBox, ByVal userInfo As UserInfo) As Integer
	Private Delegate Function Users_CountDelegate(ByVal ctrl As ListBox, <Runtime.InteropServices.Out()> ByRef UserCount As Integer) As Integer
	Private Delegate Sub Change_NickDelegate(ByVal ctrl As ListBox, ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo)
	Private Delegate Sub FocusControlDelegate(ByVal ctr As Control)

	''' <summary>
	''' WM_VSCROLL sent with SB_BOTTOM scrolls the control to its end; the SIF flags, ORed into
	''' SIF_ALL, choose which SCROLLINFO fields GetScrollInfo fills.
	''' </summary>
	Private WM_VSCROLL As Integer = &H115
	Private SB_BOTTOM As Integer = 7
	Private SIF_RANGE As Integer = &H1
	Private SIF_PAGE As Integer = &H2
	Private SIF_POS As Integer = &H4
	Private Const SIF_TRACKPOS As Integer = 10
	Private SIF_ALL As Integer = (SIF_RANGE Or SIF_PAGE Or SIF_POS Or SIF_TRACKPOS)
	Public SB_VERT As Integer = 1
	''' <summary>
	''' Field order and Integer sizes follow the Win32 SCROLLINFO layout, because the structure is
	''' passed ByRef to user32.
	''' </summary>
	Public Structure SCROLLINFO
		Public cbSize As Integer
		Public fMask As Integer
		Public nMin As Integer
		Public nMax As Integer
		Public nPage As Integer
		Public nPos As Integer
		Public nTrackPos As Integer
	End Structure
	Private Declare Function GetScrollInfo Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nBar As Integer, ByRef lpScrollInfo As SCROLLINFO) As Integer
	Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr,
																			ByVal wMsg As Integer,
																			ByVal wParam As Integer,
																			<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.VBByRefStr)> ByRef lParam As String) As Integer
	''' <summary>
	''' This overload, with an Integer lParam, is the one Add_MonitorText uses to send the
	''' scroll-to-bottom message.
	''' </summary>
	Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr,
																			ByVal msg As Integer,
																			ByVal wparam As Integer,
																			ByVal lparam As Integer) As Integer

	Public ClientInfo As UserInfo

	Public Channel As String
	Public SenderNick As String
	''' <summary>
	''' Marks the kind of pane; cIRCChannelMonitorCollection matches panes on these flags together
	''' with Channel or SenderNick.
	''' </summary>
	Public isChannel As Boolean
	Public isStatus As Boolean
	Public isPrivate As Boolean
	Public ctlButton As Button
	Public ctlMonitor As RichTextBox
	Public ctlMessage As TextBox
	Public ctlUsersList As ListBox

	''' <summary>
	''' Tests the button's InvokeRequired but marshals through ctlMonitor, so both controls are
	''' expected to belong to the same UI thread.
	''' </summary>
	Public Sub ChangeCtlButtonText(ByVal text As String)
		If (Me.ctlButton.InvokeRequired()) Then
			Dim d As New Change_CtlButtonTextDelegate(AddressOf Change_CtlButtonText)
			Dim args(1) As Object
			args(0) = Me.ctlButton
			args(1) = text
			Me.ctlMonitor.Invoke(d, args)
		Else
			Change_CtlButtonText(Me.ctlButton, text)
		End If
	End Sub

	Public Sub AddMonitorText(ByVal text As String, ByVal foreColor As Color)
		If (Me.ctlMonitor.InvokeRequired()) Then
			Dim d As New Add_MonitorTextDelegate(AddressOf Add_MonitorText)
			Dim args(2) As Object
			args(0) = Me.ctlMonitor
			args(1) = text
			args(2) = foreColor

			Me.ctlMonitor.Invoke(d, args)
		Else
			Add_MonitorText(Me.ctlMonitor, text, foreColor)
		End If
	End Sub

	''' <summary>
	''' Any exception from setting the text is caught and discarded, so the caller always returns
	''' normally.
	''' </summary>
	Private Sub Change_CtlButtonText(ByVal ctrl As Button, ByVal text As String)
		Try

			ctrl.Text = text

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Refresh comes first so the scroll range reflects the current content. Then, if nMax is 1000,
	''' nPos is 900 and Height is 150, 100 &lt; 150 and the view jumps to the bottom after the
	''' append; with nPos at 500 the text is appended without scrolling, which leaves a user who is
	''' reading back in place. Placing the caret at TextLength before setting SelectionColor and
	''' SelectedText inserts the new text at the end in the given color. Exceptions are swallowed.
	''' </summary>
	Private Sub Add_MonitorText(ByVal ctrl As RichTextBox, ByVal text As String, ByVal foreColor As Color)
		Try
			With ctrl
				.Refresh()
				Dim si As SCROLLINFO = getScrollInf(.Handle)
				If ((si.nMax - si.nPos) < .Height) Then
					.SelectionStart = .TextLength
					.SelectionColor = foreColor
					.SelectedText = text
					SendMessage(.Handle, WM_VSCROLL, SB_BOTTOM, 0)
				Else
					.SelectionStart = .TextLength
					.SelectionColor = foreColor
					.SelectedText = text
				End If
			End With
		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' cbSize must hold the marshaled size of the structure before the call. The result of
	''' GetScrollInfo is ignored, so on failure the fields stay zero; nMax - nPos is then 0, which
	''' is below any positive height, and the caller scrolls to the bottom.
	''' </summary>
	Public Function getScrollInf(ByVal hWnd As IntPtr) As SCROLLINFO
		Dim scrlInfo As New SCROLLINFO
		scrlInfo.fMask = SIF_ALL
		scrlInfo.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(scrlInfo)
		GetScrollInfo(hWnd, SB_VERT, scrlInfo)
		Return scrlInfo
	End Function

#Region "UsersList"
	Public Sub AddUsersToList(ByVal usersCollection As cUserInfoCollection)
		If (Me.ctlUsersList.InvokeRequired()) Then
			Dim d As New Add_UsersToListDelegate(AddressOf Add_UsersToList)
			Dim args(1) As Object
			args(0) = Me.ctlUsersList
			args(1) = usersCollection
			Me.ctlUsersList.Invoke(d, args)
		Else
			Add_UsersToList(Me.ctlUsersList, usersCollection)
		End If
	End Sub

	''' <summary>
	''' Replaces the whole list, adding items in collection order; each item displays as its
	''' NickWithPrivileges through ToString.
	''' </summary>
	Private Sub Add_UsersToList(ByVal ctrl As ListBox, ByVal usersCollection As cUserInfoCollection)
		ctrl.Items.Clear()
		Dim userInfo As UserInfo
		For Each userInfo In usersCollection
			ctrl.Items.Add(userInfo)
		Next
	End Sub

	Public Sub AddUser(ByVal userInfo As UserInfo)
		If (Me.ctlUsersList.InvokeRequired()) Then
			Dim d As New Add_UserDelegate(AddressOf Add_User)
			Dim args(1) As Object
			args(0) = Me.ctlUsersList
			args(1) = userInfo
			Me.ctlUsersList.Invoke(d, args)
		Else
			Add_User(Me.ctlUsersList, userInfo)
		End If
	End Sub

	''' <summary>
	''' Appends without checking for an existing entry, so the same nick can be listed twice.
	''' </summary>
	Private Sub Add_User(ByVal ctrl As ListBox, ByVal userInfo As UserInfo)
		ctrl.Items.Add(userInfo)
	End Sub

	Public Sub RemoveUser(ByVal userInfo As UserInfo)
		If (Me.ctlUsersList.InvokeRequired()) Then
			Dim d As New Remove_UserDelegate(AddressOf Remove_User)
			Dim args(1) As Object
			args(0) = Me.ctlUsersList
			args(1) = userInfo
			Me.ctlUsersList.Invoke(d, args)
		Else
			Remove_User(Me.ctlUsersList, userInfo)
		End If
	End Sub

	Private Sub Remove_User(ByVal ctrl As ListBox, ByVal userInfo As UserInfo)
		Dim index As Integer = ctrl.FindStringExact(userInfo.Nick)
		If index < 0 Then
			index = ctrl.FindStringExact("@" & userInfo.Nick)
			If index < 0 Then
				index = ctrl.FindStringExact("+" & userInfo.Nick)
				If index < 0 Then
					index = ctrl.FindStringExact("&" & userInfo.Nick)
					If index < 0 Then
						index = ctrl.FindStringExact("~" & userInfo.Nick)
						If index < 0 Then
							index = ctrl.FindStringExact("%" & userInfo.Nick)
						End If
					End If
				End If
			End If
		End If
		If index > -1 Then ctrl.Items.RemoveAt(index)
	End Sub

	Public Sub ChangeNick(ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo)
		If (Me.ctlUsersList.InvokeRequired()) Then
			Dim d As New Change_NickDelegate(AddressOf Change_Nick)
			Dim args(2) As Object
			args(0) = Me.ctlUsersList
			args(1) = OldUserInfo
			args(2) = NewUserInfo
			Me.ctlUsersList.Invoke(d, args)
		Else
			Change_Nick(Me.ctlUsersList, OldUserInfo, NewUserInfo)
		End If
	End Sub

	''' <summary>
	''' NickWithPrivileges is rewritten at each failed step, so it ends with the prefix of the
	''' search that matched. For an old "bob" shown as "+bob" and a new nick "alice", the bare and @
	''' searches fail and + matches, giving "+alice". When nothing matches, the prefix ends as "%"
	''' and the new user is still added. The new entry always goes at the end of the list, not at
	''' the old position.
	''' </summary>
	Private Sub Change_Nick(ByVal ctrl As ListBox, ByVal OldUserInfo As UserInfo, ByVal NewUserInfo As UserInfo)
		Dim index As Integer = ctrl.FindStringExact(OldUserInfo.Nick)
		NewUserInfo.NickWithPrivileges = NewUserInfo.Nick
		If index < 0 Then
			index = ctrl.FindStringExact("@" & OldUserInfo.Nick)
			NewUserInfo.NickWithPrivileges = "@" & NewUserInfo.Nick
			If index < 0 Then
				index = ctrl.FindStringExact("+" & OldUserInfo.Nick)
				NewUserInfo.NickWithPrivileges = "+" & NewUserInfo.Nick
				If index < 0 Then
					index = ctrl.FindStringExact("&" & OldUserInfo.Nick)
					NewUserInfo.NickWithPrivileges = "&" & NewUserInfo.Nick
					If index < 0 Then
						index = ctrl.FindStringExact("~" & OldUserInfo.Nick)
						NewUserInfo.NickWithPrivileges = "~" & NewUserInfo.Nick
						If index < 0 Then
							index = ctrl.FindStringExact("%" & OldUserInfo.Nick)
							NewUserInfo.NickWithPrivileges = "%" & NewUserInfo.Nick
						End If
					End If
				End If
			End If
		End If
		If index > -1 Then ctrl.Items.RemoveAt(index)
		ctrl.Items.Add(NewUserInfo)
	End Sub

	''' <summary>
	''' BeginInvoke followed directly by EndInvoke blocks until the UI thread has run the search,
	''' then unboxes the index it returned.
	''' </summary>
	Public Function UserExists(ByVal userInfo As UserInfo) As Integer
		If (Me.ctlUsersList.InvokeRequired()) Then
			Dim d As New User_ExistsDelegate(AddressOf User_Exists)
			Dim args(1) As Object
			args(0) = Me.ctlUsersList
			args(1) = userInfo
			Dim result As System.IAsyncResult = Me.ctlUsersList.BeginInvoke(d, args)
			Return CType(Me.ctlUsersList.EndInvoke(result), Integer)
		Else
			Return User_Exists(Me.ctlUsersList, userInfo)
		End If
	End Function

	''' <summary>
	''' Uses the same search order as Remove_User and returns the index of the first form found, or
	''' -1 when the nick is not listed.
	''' </summary>
	Private Function User_Exists(ByVal ctrl As ListBox, ByVal userInfo As UserInfo) As Integer
		Dim index As Integer = ctrl.FindStringExact(userInfo.Nick)
		If index < 0 Then
			index = ctrl.FindStringExact("@" & userInfo.Nick)
			If index < 0 Then
				index = ctrl.FindStringExact("+" & userInfo.Nick)
				If index < 0 Then
					index = ctrl.FindStringExact("&" & userInfo.Nick)
					If index < 0 Then
						index = ctrl.FindStringExact("~" & userInfo.Nick)
						If index < 0 Then
							index = ctrl.FindStringExact("%" & userInfo.Nick)
						End If
					End If
				End If
			End If
		End If
		Return index
	End Function

	''' <summary>
	''' On the cross-thread path, the ByRef argument does not come back through the args array, so
	''' UserCount is set from the delegate's return value instead.
	''' </summary>
	Public Function UsersCount(ByVal Channel As String, ByRef UserCount As Integer) As Integer
		If (Me.ctlUsersList.InvokeRequired()) Then
			Dim d As New Users_CountDelegate(AddressOf Users_Count)
			Dim args(1) As Object
			args(0) = Me.ctlUsersList
			args(1) = UserCount
			Dim result As System.IAsyncResult = Me.ctlUsersList.BeginInvoke(d, args)
			UserCount = CType(Me.ctlUsersList.EndInvoke(result), Integer)
			Return UserCount
		Else
			Return Users_Count(Me.ctlUsersList, UserCount)
		End If
	End Function

	''' <summary>
	''' Sets the out parameter and returns the same count, so callers can use either one.
	''' </summary>
	Private Function Users_Count(ByVal ctrl As ListBox, <Runtime.InteropServices.Out()> ByRef UserCount As Integer) As Integer
		UserCount = ctrl.Items.Count
		Return ctrl.Items.Count
	End Function

	''' <summary>
	''' Tests the target control's InvokeRequired but marshals through ctlMonitor, so both controls
	''' must share a UI thread.
	''' </summary>
	Public Sub FocusControl(ByVal Ctr As Control)
		If (Ctr.InvokeRequired()) Then
			Dim d As New FocusControlDelegate(AddressOf Focus_Control)
			Dim args(0) As Object
			args(0) = Ctr
			Me.ctlMonitor.Invoke(d, args)
		Else
			Focus_Control(Ctr)
		End If
	End Sub

	Private Sub Focus_Control(ByVal ctr As Control)
		ctr.Focus()
	End Sub

#End Region

End Class
