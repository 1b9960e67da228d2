''' <summary>
''' Hosts the CtlImageScanAndBrowse1 control, restoring the window position on load and saving it on
''' close. Closing is refused with a beep while the control's file-adding background worker is busy,
''' and the global PubFrmImgAndScan reference is cleared once the form has closed.
''' </summary>
Public Class frmImagesScanerAndBrowser

    Private Sub frmImagesScanerAndBrowser_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        PubObjFrm.SaveFormPosition(Me)

        PubFrmImgAndScan = Nothing


    End Sub

    Private Sub frmImagesScanerAndBrowser_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If CtlImageScanAndBrowse1.BackgroundWorkerFileAdd.IsBusy Then
            Beep()
            e.Cancel = True
        End If

    End Sub

    Private Sub frmImagesScanerAndBrowser_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Try

            PubObjFrm.LoadFormPosition(Me)

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub


End Class
