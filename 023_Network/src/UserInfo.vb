''' <summary>
''' Holds one user's nick as shown in a channel list; createUserInfo splits a leading @ or + into
''' isOper or isPlus plus the bare Nick, and ToString returns the raw form for display.
''' </summary>
Public Class UserInfo
	Public Nick As String
	Public Email As String
	Public User As String
	Public isOper As Boolean
	Public isPlus As Boolean
	Public isAmper As Boolean
	Public isModeOQ As Boolean
	Public NickWithPrivileges As String
	Public Message As String
	Public Sub New()

	End Sub

	Public Sub createUserInfo(ByVal completeNick As String)
		Me.NickWithPrivileges = completeNick
		' completeNick must be non-empty, since Substring(0, 1) throws on an empty string.
		If Me.NickWithPrivileges.Substring(0, 1) = "@" Then
			Me.isOper = True
			Me.Nick = Me.NickWithPrivileges.Substring(1)
		ElseIf Me.NickWithPrivileges.Substring(0, 1) = "+" Then
			Me.isPlus = True
			Me.Nick = Me.NickWithPrivileges.Substring(1)
		Else
			Me.Nick = Me.NickWithPrivileges
		End If
	End Sub

	Public Overrides Function ToString() As String
		Return Me.NickWithPrivileges
	End Function
End Class
