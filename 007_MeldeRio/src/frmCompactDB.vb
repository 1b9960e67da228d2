' Compacts the application's database on demand while a separate progress window shows a marquee,
' then reports success or failure in a message box. The click handler runs CompactDB, and its
' Finally block ends the progress process even when packing throws. Closing the form saves its
' position and clears the shared reference to it.
Imports System.Threading

Public Class frmCompactDB
    Private Sub cmdBeginSympiknwsi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBeginSympiknwsi.Click
        Me.CompactDB()
    End Sub

    Private Sub CompactDB()
        Dim objP As New Process
        ' Records whether Start succeeded, because HasExited throws on a process that was never
        ' started.
        Dim blnStarted As Boolean = False
        Try
            Dim FileProgress As String = My.Computer.FileSystem.CombinePath(PubAppPath, "Progress.exe")
            objP.StartInfo.FileName = FileProgress
            objP.StartInfo.Arguments = String.Format("/lang {0} /showmarquee", Thread.CurrentThread.CurrentUICulture.Name)
            objP.Start()
            blnStarted = True
            ' Runs synchronously on the UI thread, so the separate process is what keeps a marquee
            ' moving meanwhile.
            PubObjDB.DBFace.PackDatabase(PubDatabaseLocation, "", "", PubObjDB)
            ' Ends the progress window before the success dialog appears, so it does not linger
            ' over it.
            If Not objP.HasExited Then objP.Kill()
            MessageBox.Show(rm.GetString("COMPACT_SUCCESSFUL"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, rm.GetString("COMPACT_NOT_COMPLETED"))
        Finally
            If blnStarted AndAlso Not objP.HasExited Then objP.Kill()
            objP.Dispose()
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmCompactDB_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
        ' Clears the shared reference so no closed form stays referenced.
        PubFrmCompactDB = Nothing
    End Sub

    Private Sub frmCompactDB_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub

    Private Sub lblBackupInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblBackupInfo.Click
        PubFrmMain.menuClick("Apothikefsi")
    End Sub
End Class
