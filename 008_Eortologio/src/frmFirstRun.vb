' Shows a first-run choice of language and data source in two combo boxes filled on load. The
' select button saves both as the active settings and clears the first-run flag. The Selected
' field tells the Closed handler whether to exit the whole application.
Imports GenLib

Public Class frmFirstRun
    Private Selected As Boolean

    Private Sub frmFirstRun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLangAndDataCombos(cboLang, cboData)
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            Selected = True

            ' If either combo box has no selection, the cast gives Nothing and reading Id throws,
            ' which the Catch below reports.
            PubSettings.Languages.SetOption(cSettingsLanguages.iKey.Active, CType(cboLang.SelectedItem, cGeneralObject).Id)
            PubSettings.Database.SetOption(cSettingsDatabase.iKey.Active, CType(cboData.SelectedItem, cGeneralObject).Id)

            PubSettings.Languages.SetOption(cSettingsLanguages.iKey.FirstRun, "False")

            Close()
        Catch ex As Exception
            ' The form stays open after a failed save, so closing it afterwards exits the
            ' application.
            Selected = False
            PubErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub frmFirstRun_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If Selected = False Then Windows.Forms.Application.Exit()
    End Sub

    Private Sub cboData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboData.SelectedIndexChanged
        If cboData.SelectedItem Is Nothing Then
            Return
        End If
        txtDataDesc.Text = CType(cboData.SelectedItem, cGeneralObject).Details
    End Sub

    Private Sub txtDataDesc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDataDesc.KeyPress
        ' Marking each key press handled stops typed characters from editing the description.
        e.Handled = True
    End Sub
End Class
