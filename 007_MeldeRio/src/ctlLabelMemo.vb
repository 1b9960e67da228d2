''' <summary>
''' Ties a memo editor to the column named after the control plus "_MEMO1". It loads the column
''' after the base load and appends its Firebird parameter after the base list. Each text change
''' recomputes highlighting and then notifies the parent.
''' </summary>
Public Class ctlLabelMemo

    Private Sub MemoEdit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoEdit.EditValueChanged
        Me.Highlighted = Me.ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub
    Public Overrides Function ShouldHighlightControl() As Boolean
        ' Highlighted when the base check holds or the memo has any text.
        Return MyBase.ShouldHighlightControl() Or Not String.IsNullOrEmpty(Me.MemoEdit.Text)
    End Function
    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' A null column clears the current text.
        If Not record.IsDBNull(record.GetOrdinal(Me.Name & "_MEMO1")) Then
            Me.MemoEdit.EditValue = CType(record.Item(Me.Name & "_MEMO1"), String)
        Else
            Me.MemoEdit.EditValue = Nothing
        End If
    End Sub
    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' Empty text goes out as DBNull, so a blank memo is saved as null, which LoadData later
        ' shows as a cleared editor.
        Dim param As FirebirdSql.Data.FirebirdClient.FbParameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_MEMO1", If(String.IsNullOrEmpty(Me.MemoEdit.Text), DBNull.Value, CObj(Me.MemoEdit.EditValue)))
        params.Add(param)
        Return params
    End Function
End Class
