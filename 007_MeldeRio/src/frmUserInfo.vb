''' <summary>
''' Hosts the user-info control in a window that restores its saved position and size on load and
''' saves them on close. If the control reports unsaved data when the window is closing, the user is
''' asked whether to close, and answering No cancels the close. The constructor makes Enter press
''' the control's save button and Escape press its close button.
''' </summary>
Public Class frmUserInfo

    Private Sub frmUserInfo_FormClosed(ByVal sender As System.Object, _
                                       ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                       Handles Me.FormClosed

        'save form's position and size
        PubObjFrm.SaveFormPosition(Me)

    End Sub


    Private Sub frmUserInfo_FormClosing(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                        Handles Me.FormClosing
        ' DefaultButton2 makes No the preselected answer, so pressing Enter keeps the window open.
        Dim MessageStyle As MsgBoxStyle = MsgBoxStyle.YesNo Or _
                                          MsgBoxStyle.Exclamation Or _
                                          MsgBoxStyle.DefaultButton2
        If CtlUserInfo.DataSaved = False Then
            Select Case (MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), _
                                MessageStyle, _
                                PubAppName))

                ' Only this answer stops the close; the unsaved data is not saved by this handler.
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If
    End Sub

    Private Sub frmUserInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'restore form's position and size
        PubObjFrm.LoadFormPosition(Me)

        'Set focus to form caption
        Me.CtlUserInfo.txtName.Focus()
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.AcceptButton = Me.CtlUserInfo.btnSave
        Me.CancelButton = Me.CtlUserInfo.btnClose
    End Sub
End Class
