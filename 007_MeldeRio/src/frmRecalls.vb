''' <summary>
''' Hosts the recalls control and restores and stores the window position and the control's layout.
''' On load it sets the control's startup checkbox from the RecallsCheckAtStartup setting, which
''' defaults to False. On close it clears the shared PubFrmRecalls reference.
''' </summary>
Public Class frmRecalls
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmRecalls_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The position is saved unless the UI style setting is 0 (the default) and the form is
        ' shown as an MDI child.
        If Not (PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) = 0) Or Not Me.IsMdiChild Then
            PubObjFrm.SaveFormPosition(Me)
        End If
        PubFrmRecalls = Nothing
    End Sub


    Private Sub frmRecalls_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The control's layout is saved during FormClosing, which runs before FormClosed.
        Me.CtlRecalls1.SaveControlLayout()
    End Sub

    Private Sub frmRecalls_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            PubObjFrm.LoadFormPosition(Me)
            CtlRecalls1.chkStartup.Checked = PubObjNINI.Configs("Settings").GetBoolean("RecallsCheckAtStartup", False)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Any loading error is shown to the user instead of reaching the caller.
    ''' </summary>
    Public Sub UpdateGridData(ByVal BeepIfStillLoading As Boolean)
        Try
            Me.CtlRecalls1.LoadGridData(BeepIfStillLoading)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

End Class
