' Sends a command string to another program's window by setting that window's text with
' WM_SETTEXT, finding the window by class name only. The handle is kept in hWndLink between calls,
' so a run of commands looks the window up once unless that window goes away.
Imports System.Runtime.InteropServices

Module modUnmanaged

  Public hWndLink As IntPtr
  ' User32
  <DllImport("user32.dll", EntryPoint:="FindWindow", CharSet:=CharSet.Unicode, SetLastError:=True)>
  Private Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
  End Function
  Declare Unicode Function IsWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean
  <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Unicode, SetLastError:=True)>
  Public Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As UInt32, ByVal wParam As IntPtr, ByVal lParam As String) As IntPtr
  End Function

  Public Const WM_SETTEXT As Long = &HC

#Region " SendString "
  Function ExecCmd(ByVal lpszCmdLine As String, ByVal szClass As String) As Integer

    '-----------------------------------------------------------------------
    ' Winmmf uses this technique for the SendString:
    '-----------------------------------------------------------------------

    If Not (IsWindow(hWndLink)) Then
      ' FindWindow runs only when the cached handle no longer identifies a window.
      hWndLink = FindWindow(szClass, vbNullString)
    End If

    ' If no window of that class exists, the command is dropped without an error.
    If IsWindow(hWndLink) Then
      Dim res As IntPtr = SendMessage(hWndLink, WM_SETTEXT, 0, lpszCmdLine)
    End If


  End Function

#End Region
End Module
