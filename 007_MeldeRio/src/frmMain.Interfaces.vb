' Part of the main MDI form that answers callbacks from other windows, along with a few of its own
' toolbar and timer events. The calendar window reports its load, close and reload events, so the
' main form can restore or save its position and reload the data. The recalls window is created
' once and reused after that. The selected patient lives in a private field that is mirrored to a
' shared variable. The patient bar's buttons clear it, reload it, or open a modal selection list.
' A timer counts its ticks in the settings before it starts an update check.
Imports MainWrk
Imports MainWrk.modEnums
Imports dznet

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements MainWrk.IEpilogiAstheni

    Private Delegate Sub dlg_ChangeChatStatusButtonText()
    Private Delegate Sub IRCNickErrorDelegate(ByVal IRCMEssage As Network.cIRCMessage)
    Private Delegate Sub IRConConnectDelegate(ByVal RemoteHost As String, ByVal RemotePort As Integer)
    Private Delegate Sub IRConDisconnectDelegate()
    Private Delegate Sub IRConWelcomeDelegate(ByVal Nick As String)
    Private Delegate Sub ChangeNickMedeleg(ByVal IRCMessage As Network.cIRCMessage, ByVal OldUserInfo As Network.UserInfo, ByVal NewUserInfo As Network.UserInfo)
    Private Delegate Sub ChangeNickOtherdeleg(ByVal IRCMessage As Network.cIRCMessage, ByVal OldUserInfo As Network.UserInfo, ByVal NewUserInfo As Network.UserInfo)
    Private Delegate Sub SomebodyTalked2UDelegate(ByVal Nick As String, ByVal Message As String)
    Private Delegate Sub CreatePrivateChatdeleg(ByRef channelMonitor As Network.cIRCChannelMonitor, ByRef DoNotAddMonitor As Boolean)
    Private Delegate Sub CreatePublicChatdeleg(ByRef channelMonitor As Network.cIRCChannelMonitor, ByRef DoNotAddMonitor As Boolean)
    Private Delegate Sub IRCUsersCountChangeDelegate(ByVal Channel As String)


#Region "Interface Eortologio -> Main Form"
    Public Sub frmEortologioEvents(ByVal frmEortologio As Eortologio.frmEortologio, ByVal frmEvent As Integer)
        Select Case frmEvent
            Case Eortologio.modEnums2.frmEvent.frmLoad
                PubObjFrm.LoadFormPosition(PubfrmEortologio)

            Case Eortologio.modEnums2.frmEvent.frmClose
                PubObjFrm.SaveFormPosition(frmEortologio)
                ' The window is closing, so the shared reference is cleared once its position has
                ' been saved.
                PubfrmEortologio = Nothing

            Case Eortologio.modEnums2.frmEvent.ReloadEvents
                LoadEortologio()

        End Select
    End Sub
#End Region

#Region "Interface Recalls -> Main Form"

    Public Sub EidopoiiseisClick(ByVal AutoShow As Boolean)
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Only one recalls window is kept: while the reference is set, the existing window is
            ' activated instead of a new one being created.
            If PubFrmRecalls Is Nothing Then
                PubFrmRecalls = New frmRecalls
                PubFrmRecalls.MdiParent = Me
                PubFrmRecalls.StartPosition = FormStartPosition.CenterScreen
                ' With AutoShow False the window is shown straight away; with AutoShow True it is
                ' not shown here and is instead flagged to close itself when there are no recalls,
                ' and InitControl gets the same flag.
                If AutoShow = False Then
                    PubFrmRecalls.Show()
                Else
                    PubFrmRecalls.CtlRecalls1.CloseWindowIfNoRecalls = True
                End If

                PubFrmRecalls.CtlRecalls1.InitControl(AutoShow)
            Else
                PubFrmRecalls.Activate()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' The Finally block restores the cursor even when creating or initialising the window
            ' throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region

    Private Sub DockSyzitiseis_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DockSyzitiseis.GotFocus
        ' Giving focus to the discussions dock stops the blinker.
        DisableBlinker()
    End Sub

#Region "ICaller - Επιλεγμένος Ασθενής"

    ''' <summary>
    ''' The getter ignores intCaller; the setter writes both the shared variable and the private
    ''' field, so the two always hold the same patient.
    ''' </summary>
    Public Property EpilegmenosAsthenis(ByVal intCaller As Source) As cAsthenis Implements IEpilogiAstheni.EpilegmenosAsthenis
        Get
            Return m_EpilegmenosAsthenis
        End Get

        Set(ByVal Value As cAsthenis)
            PubEpilegmenosAsthenis = Value
            m_EpilegmenosAsthenis = Value
        End Set
    End Property

    Private Sub RepositoryBarSelectedPatient_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryBarSelectedPatient.ButtonPressed
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Close clears the selection; Redo reloads the current patient by ID, or opens the
            ' selection list when there is none; any other button kind does nothing.
            If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Close Then
                EpilegmenosAsthenis(Source.MAIN) = Nothing
            ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Redo Then
                If EpilegmenosAsthenis(Source.MAIN) IsNot Nothing Then
                    LoadPatient(DirectCast(EpilegmenosAsthenis(Source.MAIN), cAsthenis).ID, True)
                Else
                    SelectDefaultPatient()
                End If
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub RepositoryBarSelectedPatient_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RepositoryBarSelectedPatient.MouseUp
        Dim beSenderBar As DevExpress.XtraEditors.ButtonEdit
        Dim HitInfo As DevExpress.XtraEditors.ViewInfo.EditHitInfo
        Dim bi As DevExpress.XtraEditors.ViewInfo.ButtonEditViewInfo

        Try
            Me.Cursor = Cursors.WaitCursor

            beSenderBar = TryCast(sender, DevExpress.XtraEditors.ButtonEdit)
            bi = TryCast(beSenderBar.GetViewInfo, DevExpress.XtraEditors.ViewInfo.ButtonEditViewInfo)
            ' The click point is hit-tested inside the editor, so only clicks on one of its
            ' buttons open the list; if sender is not a ButtonEdit, the Nothing result throws and
            ' the Catch reports it.
            HitInfo = bi.CalcHitInfo(New Point(e.X, e.Y))

            If HitInfo.HitTest = DevExpress.XtraEditors.ViewInfo.EditHitTest.Button Then SelectDefaultPatient()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub SelectDefaultPatient()
        Dim frmListAstheneis As New frmListAstheneis
        ' The list gets this form as its ICaller, and ShowDialog blocks until the list closes.
        frmListAstheneis.ICaller = Me
        frmListAstheneis.StartPosition = FormStartPosition.CenterScreen
        frmListAstheneis.CtlListAstheneis1.InitControl(ListType.Selection)
        frmListAstheneis.ShowDialog()
    End Sub

#End Region

    Private Sub XtraTabbedMdiManager1_PageAdded(ByVal sender As Object, ByVal e As DevExpress.XtraTabbedMdi.MdiTabPageEventArgs) Handles XtraTabbedMdiManager1.PageAdded
    End Sub

#Region "Check for Updates"
    Private Sub tmrCheckForUpdates_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCheckForUpdates.Tick
        Dim UpdateCheckCount As Integer

        ' The interval is set to 86,400,000 ms (24 hours), so every tick after the first comes a
        ' day apart.
        tmrCheckForUpdates.Interval = 86400000
        Dim CheckAfter As Integer = 60
        ' A missing key defaults to 61, which is above 60, so a first run checks at once; a stored
        ' 60 is raised to 61 and saved, and the next tick then checks.
        UpdateCheckCount = PubObjNINI.Configs("Settings").GetInt("UpdateCheckCount", CheckAfter + 1)

        If UpdateCheckCount > CheckAfter Then
            CheckForUpdate(True, Me, False, False)
        Else
            UpdateCheckCount += 1
            PubObjNINI.Configs("Settings").Set("UpdateCheckCount", UpdateCheckCount)
        End If
    End Sub
#End Region

End Class
