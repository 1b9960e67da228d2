''' <summary>
''' Adds a memo editor to the base yes/no label control, kept in the column named after the control
''' plus "_MEMO1". LoadData and GetDataParameters call the base class first, so the base values are
''' loaded and saved together with the memo. Each memo edit recomputes the highlight and then tells
''' the parent that data changed.
''' </summary>
Public Class ctlYesNoLabelMemo


    Private Sub MemoEdit_EditValueChanged(sender As Object, e As System.EventArgs) Handles MemoEdit.EditValueChanged
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' The check uses the displayed Text, not EditValue, so a memo holding an empty string
        ' counts the same as no memo.
        Return MyBase.ShouldHighlightControl() Or Not String.IsNullOrEmpty(MemoEdit.Text)
    End Function

    Public Overrides Sub LoadData(record As System.Data.IDataReader)
        MyBase.LoadData(record)

        ' The column is the control Name plus "_MEMO1"; a NULL clears the memo text.
        If Not record.IsDBNull(record.GetOrdinal(Name & "_MEMO1")) Then
            MemoEdit.EditValue = CType(record(Name & "_MEMO1"), String)
        Else
            MemoEdit.EditValue = Nothing
        End If
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' Empty or null text is sent as DBNull, so clearing the memo stores NULL rather than an
        ' empty string; otherwise EditValue is sent as it stands.
        Dim newPar As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_MEMO1", If(String.IsNullOrEmpty(MemoEdit.Text), DBNull.Value, CType(MemoEdit.EditValue, Object)))
        params.Add(newPar)

        Return params
    End Function
End Class
