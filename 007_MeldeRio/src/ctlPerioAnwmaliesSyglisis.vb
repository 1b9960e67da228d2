''' <summary>
''' Tracks three editors (a check box and two spin editors), highlights the control when any holds a
''' non-default value, and maps them to and from database columns named after the control's Name
''' plus a suffix.
''' </summary>
Public Class ctlPerioAnwmaliesSyglisis
    Private Sub Controls_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEditLavidodontia.EditValueChanged, SpinEditOrizProtaksi.EditValueChanged, SpinEditKatakYperkalypsi.EditValueChanged
        ' Highlighting is recomputed on every edit so it follows the current values before the
        ' parent is notified.
        Me.Highlighted = Me.ShouldHighlightControl
        Me.NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' With the box unchecked and both spins at 0, only the base result decides.
        Return MyBase.ShouldHighlightControl Or _
            CheckEditLavidodontia.Checked Or _
            SpinEditKatakYperkalypsi.Value > 0 Or _
            SpinEditOrizProtaksi.Value > 0
    End Function

    Public Overrides Sub LoadData(ByVal [record] As System.Data.IDataReader)
        MyBase.LoadData([record])
        ' Columns are located by Name plus suffix, so Name must match the query's column prefix;
        ' AndAlso skips the read when the column is null, leaving it unchecked.
        Me.CheckEditLavidodontia.Checked = Not [record].IsDBNull([record].GetOrdinal(Me.Name & "_BOOL1")) AndAlso [record].Item(Me.Name & "_BOOL1")
        ' A null column clears the editor to Nothing.
        Me.SpinEditKatakYperkalypsi.EditValue = If([record].IsDBNull([record].GetOrdinal(Me.Name & "_INTEGER2")), Nothing, [record].Item(Me.Name & "_INTEGER2"))
        Me.SpinEditOrizProtaksi.EditValue = If([record].IsDBNull([record].GetOrdinal(Me.Name & "_INTEGER3")), Nothing, [record].Item(Me.Name & "_INTEGER3"))
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim list = MyBase.GetDataParameters()
        ' An unchecked box is written as Nothing rather than False.
        list.Add(New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_BOOL1", If(Me.CheckEditLavidodontia.Checked, Me.CheckEditLavidodontia.EditValue, Nothing)))
        ' A value of 0 is written as Nothing, so zero and empty both round-trip as null.
        list.Add(New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_INTEGER2", If(Me.SpinEditKatakYperkalypsi.Value = 0, Nothing, Me.SpinEditKatakYperkalypsi.EditValue)))
        list.Add(New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_INTEGER3", If(Me.SpinEditOrizProtaksi.Value = 0, Nothing, Me.SpinEditOrizProtaksi.EditValue)))
        ' The returned list holds the base parameters first, then these three.
        Return list
    End Function
End Class
