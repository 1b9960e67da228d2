''' <summary>
''' Yes/No control whose two check boxes hold one three-state answer: yes, no or none. Edits
''' re-highlight the control and notify the parent, and a right-click on either box clears both.
''' Loading and saving use one column named Name plus a suffix, "_BOOL1" by default, and overloads
''' accept another suffix.
''' </summary>
Public Class ctlYesNoLabel
  Private Sub chNo_chYes_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chNo.EditValueChanged, chYes.EditValueChanged
    Me.Highlighted = ShouldHighlightControl()
    NotifyParentForDataChanged(Me, e)
  End Sub

  Public Overrides Function ShouldHighlightControl() As Boolean
    ' Only a Yes answer highlights; No and none do not.
    Return MyBase.ShouldHighlightControl() Or chYes.Checked
  End Function

  Private Sub chNo_chYes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chNo.MouseUp, chYes.MouseUp
    If e.Button = Windows.Forms.MouseButtons.Right Then
      chNo.Checked = False
      chYes.Checked = False
    End If
  End Sub

  Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
    LoadData(record, "_BOOL1")
  End Sub

  Public Overloads Sub LoadData(ByVal record As System.Data.IDataReader, ByVal yesNoFieldName As String)
    MyBase.LoadData(record)
    Dim value As Nullable(Of Boolean)
    If Not record.IsDBNull(record.GetOrdinal(Me.Name & yesNoFieldName)) Then
      value = CBool(record.Item(Me.Name & yesNoFieldName))
    End If
    ' With a stored False, value is False, so Yes ends unchecked and No checked; a NULL leaves
    ' both unchecked.
    chYes.Checked = If(value.HasValue AndAlso value.Value, True, False)
    chNo.Checked = If(value.HasValue AndAlso Not value.Value, True, False)
  End Sub

  Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
    Return GetDataStoreParameters("_BOOL1")
  End Function

  Public Overloads Function GetDataStoreParameters(ByVal yesNoFieldName As String) As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
    Dim value As Nullable(Of Boolean)
    Dim result = MyBase.GetDataParameters()
    ' Yes takes priority if both are checked; with neither, value stays empty and the parameter
    ' gets no value.
    If chYes.Checked Then
      value = True
    ElseIf chNo.Checked Then
      value = False
    End If
    Dim param1 As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & yesNoFieldName, value)
    result.Add(param1)
    Return result

  End Function

End Class
