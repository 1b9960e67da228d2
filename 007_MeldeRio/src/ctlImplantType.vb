' Adds two spin-edit values to a base data control, with columns and parameters named from the
' control's Name plus _DIAMETER or _MHKOS. LoadData fills both editors from a reader after the
' base load. GetDataParameters adds their Firebird parameters after the base ones. Any edit
' recomputes highlighting and notifies the parent.
Imports FirebirdSql.Data.FirebirdClient
Public Class ctlImplantType
    Private Sub SpinEdit_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEditDiameter.EditValueChanged, SpinEditMhkos.EditValueChanged
        Me.Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub
    Public Overrides Function ShouldHighlightControl() As Boolean
        ' Or does not short-circuit, so the base check always runs alongside both value tests.
        Return MyBase.ShouldHighlightControl() Or (SpinEditDiameter.Value <> 0) Or (SpinEditMhkos.Value <> 0)
    End Function

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' A database NULL becomes Nothing in the editor instead of a value.
        Me.SpinEditDiameter.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_DIAMETER")), Nothing, record(Me.Name & "_DIAMETER"))
        Me.SpinEditMhkos.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_MHKOS")), Nothing, record(Me.Name & "_MHKOS"))
    End Sub
    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' A zero in the editor is sent as Nothing rather than 0; a control named Foo yields
        ' parameter @Foo_DIAMETER.
        Dim param1 As New FbParameter("@" & Me.Name & "_DIAMETER", If(SpinEditDiameter.Value = 0, Nothing, SpinEditDiameter.EditValue))
        params.Add(param1)
        Dim param2 As New FbParameter("@" & Me.Name & "_MHKOS", If(SpinEditMhkos.Value = 0, Nothing, SpinEditMhkos.EditValue))
        params.Add(param2)
        Return params
    End Function
End Class
