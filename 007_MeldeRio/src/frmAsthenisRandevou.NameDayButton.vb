''' <summary>
''' The name-day button drawn in a day's header carries its date in Appearance.Tag; clicking it
''' opens the name-day calendar on that date.
''' </summary>
Partial Public Class frmAsthenisRandevou

    Private Sub OnCustomButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs)
        Try
            Dim oButton As Infragistics.Win.ButtonUIElement = CType(e.Element, Infragistics.Win.ButtonUIElement)
            PubFrmMain.menuClick(PubFrmMain.BarEortologio.Name)
            If PubfrmEortologio IsNot Nothing AndAlso TypeOf oButton.Appearance.Tag Is Date Then
                PubfrmEortologio.SetActiveDate(CDate(oButton.Appearance.Tag))
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

End Class
