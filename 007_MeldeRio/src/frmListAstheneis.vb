' A form that hosts the patient list control CtlListAstheneis1 and passes work to it. It forwards
' grid refreshes and the ICaller selection target to the control and sends Enter from the grid's
' find panel to the control's key handler. Closing is cancelled until the control reports ready.
' After that, the control's layout is saved, and the form position is saved when conditions allow.
Imports MainWrk
Imports MainWrk.modEnums


Public Class frmListAstheneis

    Private Sub frmListAstheneis_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        ' The position is skipped only when the form is an MDI child and UIStyle is 0. For
        ' example, UIStyle 0 with a standalone window still saves.
        If (PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) <> 0) Or (Me.IsMdiChild = False) Then
            PubObjFrm.SaveFormPosition(Me)
        End If

        ' Only the Normal list type clears the shared PubFrmLstAstheneis reference.
        If CtlListAstheneis1.AstheneisListType = ListType.Normal Then
            PubFrmLstAstheneis = Nothing
        End If

    End Sub

    Private Sub frmListAstheneis_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled while the control is not ready, and the layout is saved only once
        ' closing goes ahead.
        If CtlListAstheneis1.CtlReady = False Then
            e.Cancel = True
            Exit Sub
        End If
        CtlListAstheneis1.SaveControlLayout()
    End Sub


    Private Sub frmListAstheneis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is passed on only when the active control inside the list is the DevExpress
            ' find panel.
            If TypeOf (CtlListAstheneis1.ActiveControl) Is DevExpress.XtraGrid.Controls.FindControl Then
                CtlListAstheneis1.GridAndReposiroty_KeyDown(e)
            End If
        End If
    End Sub

    Private Sub frmListAstheneis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub

    Public Sub UpdateGridData(ByVal BeepIfStillLoading As Boolean)
        Try
            CtlListAstheneis1.LoadGridData(BeepIfStillLoading)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Public Property ICaller() As IEpilogiAstheni
        Get
            Return CtlListAstheneis1.ICaller
        End Get
        Set(ByVal value As IEpilogiAstheni)
            CtlListAstheneis1.ICaller = value
        End Set
    End Property


End Class
