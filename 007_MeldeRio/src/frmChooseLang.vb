' Asks which interface language to use. The combo holds English and Greek entries keyed by culture
' code and is preselected from the current UI culture. Whatever entry is selected when the form
' closes is written to the Settings section as Locale and saved.
Imports GenLib
Imports MainWrk

Public Class frmChooseLang

  Private Sub frmChooseLang_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
    PubObjNINI.Configs("Settings").Set("Locale", CType(cboLanguage.SelectedItem, GenLib.cGeneralObject).Id)
    PubObjNINI.Save()
  End Sub

  Private Sub frmChooseLang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim objLanguage1 As New cGeneralObject("el-GR", rm.GetString("LANG_GREEK")), objLanguage2 As cGeneralObject
    objLanguage2 = New cGeneralObject("en-US", rm.GetString("LANG_ENGLISH"))
    Me.cboLanguage.Items.Clear()
    Me.cboLanguage.Items.Add(objLanguage2)
    Me.cboLanguage.Items.Add(objLanguage1)
    ' Any UI culture other than Greek preselects English.
    If My.Application.UICulture.TwoLetterISOLanguageName = "el" Then
      Me.cboLanguage.SelectedItem = objLanguage1
    Else
      Me.cboLanguage.SelectedItem = objLanguage2
    End If
  End Sub

  Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
    Me.Close()
  End Sub

  Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    ' Cancel ends the whole application rather than just closing this form.
    Application.Exit()
  End Sub

End Class
