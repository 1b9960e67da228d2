''' <summary>
''' Extends the base yes/no label control with a date editor that is stored in the column named
''' after the control plus "_DATE1". LoadData and GetDataParameters call the base class first, so
''' the base values are loaded and saved along with the date. Each date edit recomputes the
''' highlight and then notifies the parent that data changed.
''' </summary>
Public Class ctlYesNoLabelDate

    Private Sub DateEditMain_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles DateEditMain.EditValueChanged
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' VB's Or evaluates both sides, and either one highlights the control: with the base
        ' returning False and a date set, the result is True.
        Return MyBase.ShouldHighlightControl() Or Not DateEditMain.EditValue Is Nothing
    End Function

    Public Overrides Sub LoadData(record As System.Data.IDataReader)
        MyBase.LoadData(record)

        ' Column is Name plus "_DATE1"; a NULL clears the date.
        If Not record.IsDBNull(record.GetOrdinal(Name & "_DATE1")) Then
            DateEditMain.EditValue = CDate(record(Name & "_DATE1"))
        Else
            DateEditMain.EditValue = Nothing
        End If
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' The parameter name matches the column that LoadData reads.
        Dim newPar As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_DATE1", CType(DateEditMain.EditValue, Object))
        params.Add(newPar)

        Return params
    End Function
End Class
