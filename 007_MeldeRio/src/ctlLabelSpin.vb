''' <summary>
''' Ties a spin editor to the integer column named after the control plus "_INTEGER1". It loads the
''' column after the base load and appends its parameter after the base list. Each value change
''' recomputes highlighting and notifies the parent.
''' </summary>
Public Class ctlLabelSpin

    Private Sub SpinEditEntopismeni_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit.EditValueChanged
        Me.Highlighted = Me.ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub
    Public Overrides Function ShouldHighlightControl() As Boolean
        Return MyBase.ShouldHighlightControl() Or Not Me.SpinEdit.Value = 0
    End Function
    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        Me.SpinEdit.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), Nothing, record.Item(Me.Name & "_INTEGER1"))
    End Sub
    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' Zero is sent as Nothing, matching the highlighting check, which also treats zero as
        ' unset.
        Dim param As FirebirdSql.Data.FirebirdClient.FbParameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_INTEGER1", If(Me.SpinEdit.Value = 0, Nothing, Me.SpinEdit.EditValue))
        params.Add(param)
        Return params
    End Function
End Class
