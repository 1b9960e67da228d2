' Brings a named process's main window to the front, waiting for the process to appear if needed,
' either on the calling thread or asynchronously. SetFocusWithNewThread queues SetFocus through a
' delegate's BeginInvoke. SetFocus polls for the process, activates it, and calls ShowWindow to
' restore it when IsIconic reports it minimized.
Imports System.Runtime.InteropServices

Public Class cWin32WindowsForms

    ''' <summary>
    ''' This ShowWindow command restores a minimized window.
    ''' </summary>
    Private Const SW_RESTORE As Integer = 9

    <DllImport("user32.dll", CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function ShowWindow(ByVal handle As System.IntPtr, ByVal nCmd As Integer) As Boolean
    End Function

    <DllImport("user32.dll", CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function IsIconic(ByVal hWnd As System.IntPtr) As Boolean

    End Function


    Private Delegate Sub dlg_SetFocusWithNewThread(ByVal strAppName As String, ByVal timeout As Integer, ByVal errorsAllowed As Integer, ByVal ErrorSleepDuration As Integer)

    Public Sub SetFocusWithNewThread(ByVal strAppName As String, ByVal timeout As Integer, ByVal errorsAllowed As Integer, ByVal ErrorSleepDuration As Integer)
        Dim dlgSetFocus As New dlg_SetFocusWithNewThread(AddressOf SetFocus)
        ' BeginInvoke runs SetFocus on a thread-pool thread and returns at once, with no callback
        ' or state.
        dlgSetFocus.BeginInvoke(strAppName, timeout, errorsAllowed, ErrorSleepDuration, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' timeout is in milliseconds, measured from entry across all retries, because startTime is
    ''' never reset.
    ''' </summary>
    Public Sub SetFocus(ByVal strAppName As String, ByVal timeout As Integer, ByVal errorsAllowed As Integer, ByVal ErrorSleepDuration As Integer)

        Dim startTime As Date = Date.Now
        Dim errors As Integer = 0

        Do
            Try

                ' This checks every 50 ms until at least one process has the name.
                Do Until Process.GetProcessesByName(strAppName).GetLength(0) >= 1

                    System.Threading.Thread.Sleep(50)

                    If Date.Now.Subtract(startTime).TotalMilliseconds > timeout Then
                        MsgBox("Timeout")
                        Exit Sub

                    End If

                Loop

                Dim matchingProcesses As Process() = Process.GetProcessesByName(strAppName)
                ' When several processes match, the last element of the array is used.
                Dim wndProcess As Process = matchingProcesses(matchingProcesses.Length - 1)

                AppActivate(wndProcess.Id)
                If IsIconic(wndProcess.MainWindowHandle) Then
                    ShowWindow(wndProcess.MainWindowHandle, SW_RESTORE)
                End If
                Exit Do

            Catch ex As ArgumentException
                ' An ArgumentException is retried after ErrorSleepDuration. An errorsAllowed of 1
                ' or less ends on the first one.
                errors += 1

                If errors >= errorsAllowed Then
                    MsgBox(ex.ToString())
                    Exit Do
                End If

                System.Threading.Thread.Sleep(ErrorSleepDuration)

            Catch ex As Exception
                MsgBox(ex.ToString())
                Exit Do
            End Try
        Loop

    End Sub

End Class
