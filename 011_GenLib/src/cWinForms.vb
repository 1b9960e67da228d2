' Stores and restores a form's location, client size and window state in a settings store, keyed
' by the form's Name plus a fixed suffix. Settings must be assigned first. The Load methods go in
' form load, SaveFormPosition in closing, and SaveSettings then persists the store. Every error in
' the load and save methods is swallowed.
Imports Microsoft.VisualBasic
Imports System.Windows.forms
Imports System.Drawing

Public Class cWinForms

    'Application has to inherit from settingsbase
    'add a setting with
    ' name: (someString)_CLIENTSIZE
    ' type: system.drawing.size
    ' scope: user
    ' name: (someString)_LOCATION
    ' type: system.drawing.point
    ' scope: user
    ' name: (someString)_WINDOWSTATE
    ' type: integer
    ' scope: user

    'Call functions from within formload and closing event

    Private Const CONST_LOCATION As String = "Location"
    Private Const CONST_CLIENTSIZE As String = "ClientSize"
    Private Const CONST_WINDOWSTATE As String = "WindowState"

    Public Settings As System.Configuration.SettingsBase

    Public Sub LoadFormPosition(ByVal frm As Form)
        Try
            ' Client size is read only when a location is stored, so the two are expected to be
            ' saved together.
            If Not Settings(frm.Name & CONST_LOCATION) = Nothing Then
                frm.Location = DirectCast(Settings(frm.Name + CONST_LOCATION), Point)
                frm.ClientSize = DirectCast(Settings(frm.Name + CONST_CLIENTSIZE), Size)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadFormPositionWnd(ByVal frm As Form)
        Try
            If Not Settings(frm.Name & CONST_LOCATION) = Nothing Then
                frm.Location = DirectCast(Settings(frm.Name + CONST_LOCATION), Point)
                frm.ClientSize = DirectCast(Settings(frm.Name + CONST_CLIENTSIZE), Size)
                ' CInt turns the stored integer back into a state: 0 is Normal and 2 is Maximized,
                ' as SaveFormPosition writes them.
                frm.WindowState = CInt(Settings(frm.Name + CONST_WINDOWSTATE))
            ElseIf Settings(frm.Name + CONST_WINDOWSTATE) = Windows.Forms.FormWindowState.Maximized Then
                frm.WindowState = Windows.Forms.FormWindowState.Maximized
            End If
            
        Catch ex As Exception

        End Try
    End Sub

    Public Sub SaveFormPosition(ByVal frm As Form)
        Try
            ' Minimized forms save nothing. A maximized form keeps its last normal bounds, so
            ' loading does not reuse the maximized size.
            If frm.WindowState = FormWindowState.Normal Then
                Settings(frm.Name & CONST_CLIENTSIZE) = frm.ClientSize
                Settings(frm.Name & CONST_LOCATION) = frm.Location
                ' Only frmMain resets its state to Normal.
                If frm.Name = "frmMain" Then
                    Settings(frm.Name & CONST_WINDOWSTATE) = 0 'FormWindowState.Normal
                End If

            ElseIf frm.WindowState = FormWindowState.Maximized Then
                Settings(frm.Name & CONST_WINDOWSTATE) = 2 'FormWindowState.Maximized
            End If
        Catch ex As Exception

        End Try
    End Sub


   

    ''' <summary>
    ''' Until this runs, the save methods only change in-memory values.
    ''' </summary>
    Public Sub SaveSettings()
        Settings.Save()
    End Sub

End Class
