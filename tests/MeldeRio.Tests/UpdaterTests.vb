Imports System.Reflection
Imports System.Resources

' The new-version check of the Updater (012): the update folder holds one sub-folder per version;
' the form finds the newest one above the running version (betas only when asked for), and with
' DisplayAlertOnly it only reports what it found to its host and closes.
Public Class UpdaterTests

    Private Shared Function NewUpdateFolder(ParamArray versions As String()) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "upd-" & Guid.NewGuid.ToString("N"))
        For Each v As String In versions
            Directory.CreateDirectory(Path.Combine(dir, v))
        Next
        Return dir
    End Function

    Private Shared Function NewUpdater(dir As String, events As List(Of Integer)) As Updater.frmUpdater
        Updater.modMain.rm = New ResourceManager("Localization.Resources", Assembly.Load("App"))
        Dim frm As New Updater.frmUpdater
        frm.frmUpdaterEventsDel = Sub(f, e) events.Add(e)
        frm.AppName = "MeldeRio"
        frm.oProductVersion = New Version(1, 2, 0, 0)
        frm.strUpdateDirectoryPath = dir
        frm.SubsDateEnd = Date.Today.AddYears(1)
        Return frm
    End Function

    <Fact>
    Public Sub CheckFindsTheNewestVersionAndOffersBetasOnlyWhenAsked()
        Dim dir As String = NewUpdateFolder("1.1.0.0", "2.0.0.0", "2.5.1.0", "3.0.0.0-BETA", "notes")
        Dim events As New List(Of Integer)
        Using frm As Updater.frmUpdater = NewUpdater(dir, events)
            Assert.True(frm.CheckNewVersion("MeldeRio", "1.2.0.0", False))
            Assert.Equal(New Version(2, 5, 1, 0), frm.NewVersion)
            Assert.Equal("2.5.1.0", frm.NewVersionFolder.Name)
            Assert.True(frm.CheckNewVersion("MeldeRio", "1.2.0.0", True))
            Assert.Equal(New Version(3, 0, 0, 0), frm.NewVersion)
            Assert.False(frm.CheckNewVersion("MeldeRio", "2.5.1.0", False))
            Assert.Null(frm.NewVersion)
        End Using
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub AlertOnlyCheckWithoutALicenceAsksForTheSubscriptionAndCloses()
        Dim dir As String = NewUpdateFolder("2.0.0.0")
        Dim events As New List(Of Integer)
        Dim frm As Updater.frmUpdater = NewUpdater(dir, events)
        frm.DisplayAlertOnly = True
        Assert.True(frm.CheckNewVersion("MeldeRio", "1.2.0.0", False))
        ' No registered licence: the update is not offered (2 = subscription alert), then 1 = closed.
        Assert.Equal({2, 1}, events.ToArray())
        Assert.True(frm.IsDisposed)
        Directory.Delete(dir, True)
    End Sub
End Class
