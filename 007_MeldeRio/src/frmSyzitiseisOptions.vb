' A settings window for the chat feature: it loads a nickname and a connect-at-startup flag from
' the "Chat" section of PubObjNINI into its controls and writes them back on save. Editing either
' control clears DataSaved, which enables the save button, and saving sets it again. Closing with
' unsaved edits asks for confirmation, and once closed the shared PubFrmSyzytiseisOptions
' reference is cleared.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class frmSyzitiseisOptions

#Region "Private Variables"
    Private mblnDataSaved As Boolean
#End Region


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "Υποχρεωτικός Κώδικας"

    Public Property DataSaved() As Boolean
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            If Value = True Then
                Me.btnSave.Enabled = False
            Else
                Me.btnSave.Enabled = True
            End If
        End Set
        Get
            DataSaved = mblnDataSaved
        End Get
    End Property

    Private Sub _DataChanged_(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtNickName.TextChanged, chStartup.CheckedChanged
        DataSaved = False
    End Sub

    ''' <summary>
    ''' Setting the controls here can fire the change handlers and so clear DataSaved.
    ''' </summary>
    Public Sub FillFormWithObjectData()

        Try

            ' With no stored nickname, a default is built from the culture name and the unpadded
            ' current time parts, e.g. culture el-GR at day 5, 14:07:09.123 gives
            ' Dr_el-GR_51479123.
            Me.txtNickName.Text = IIf(PubObjNINI.Configs("Chat").GetString("SyzitiseisNickName", "") <> "", _
         PubObjNINI.Configs("Chat").GetString("SyzitiseisNickName", ""), "Dr_" & System.Threading.Thread.CurrentThread.CurrentCulture.ToString & "_" & Now.Day & Now.Hour & Now.Minute & Now.Second & Now.Millisecond)

            Me.chStartup.Checked = PubObjNINI.Configs("Chat").GetBoolean("SyzitiseisSyndesiAtStartup", False)

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnSave.Click

        With PubObjNINI

            .Configs("Chat").Set("SyzitiseisNickName", Me.txtNickName.Text.Trim)

            .Configs("Chat").Set("SyzitiseisSyndesiAtStartup", Me.chStartup.Checked)


            .Save()
            ' Must come before Close so the Closing handler sees saved data and skips the prompt.
            Me.DataSaved = True
            Me.Close()
        End With
    End Sub
#End Region

    Private Sub frmAstheniRandevouOptions_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) _
    Handles Me.Closing
        Dim intResult As MsgBoxResult
        Dim intStyle As MsgBoxStyle

        ' DefaultButton2 preselects No, so pressing Enter keeps the window open.
        intStyle = MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2

        If Me.DataSaved = False Then
            intResult = MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), intStyle, PubAppName)
            Select Case intResult
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If

    End Sub

    Private Sub frmSyzitiseisOptions_Closed(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Closed
        PubFrmSyzytiseisOptions = Nothing

    End Sub

    
End Class
