''' <summary>
''' Adds a date editor to the base yes/no label control, kept in the column named after the control
''' plus "_DATE1". LoadData and GetDataParameters call the base class first, so the base values
''' travel with the date. Editing the date refreshes the highlight before the parent is notified.
''' </summary>
Public Class ctlYesNoLabelDateMemo


    Private Sub DateEditMain_EditValueChanged(sender As Object, e As System.EventArgs) Handles DateEditMain.EditValueChanged
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' Both operands are evaluated, so the base check always runs; the control is highlighted
        ' if the base says so or any date is present.
        Return MyBase.ShouldHighlightControl() Or Not DateEditMain.EditValue Is Nothing
    End Function

    Public Overrides Sub LoadData(record As System.Data.IDataReader)
        MyBase.LoadData(record)

        ' A NULL date clears the editor.
        If Not record.IsDBNull(record.GetOrdinal(Name & "_DATE1")) Then
            DateEditMain.EditValue = CDate(record(Name & "_DATE1"))
        Else
            DateEditMain.EditValue = Nothing
        End If
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' The date parameter is appended after the base parameters.
        Dim newPar As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_DATE1", CType(DateEditMain.EditValue, Object))
        params.Add(newPar)

        Return params
    End Function
End Class
