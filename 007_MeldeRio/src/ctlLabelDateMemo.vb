''' <summary>
''' Ties a date editor to the record column named after the control plus "_DATE1". LoadData reads
''' that column after the base load, and GetDataParameters appends a matching Firebird parameter
''' after the base list. Each edit recomputes highlighting and then notifies the parent.
''' </summary>
Public Class ctlLabelDateMemo

    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEditMain.EditValueChanged
        Me.Highlighted = Me.ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub
    Public Overrides Function ShouldHighlightControl() As Boolean
        ' Or evaluates both sides, so the base check always runs. The date part is true only when
        ' the editor exists and holds a value.
        Return MyBase.ShouldHighlightControl() Or Not Me.DateEditMain Is Nothing AndAlso Not Me.DateEditMain.EditValue Is Nothing
    End Function
    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' A null column clears whatever date is already shown.
        If Not record.IsDBNull(record.GetOrdinal(Me.Name & "_DATE1")) Then
            Me.DateEditMain.EditValue = CType(record.Item(Me.Name & "_DATE1"), Date)
        Else
            Me.DateEditMain.EditValue = Nothing
        End If
    End Sub
    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        Dim param As FirebirdSql.Data.FirebirdClient.FbParameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_DATE1", Me.DateEditMain.EditValue)
        params.Add(param)
        Return params
    End Function
End Class
