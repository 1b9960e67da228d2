' Edits three tooth selectors and one numeric index, stored in database columns named after the
' control's Name plus a fixed suffix. LoadData fills the editors from a record, and
' GetDataParameters turns them back into Firebird parameters with the same names. Any edit
' recomputes the highlight flag and notifies the parent.
Imports DevExpress.XtraEditors

Public Class ctlPerioRiskVaktiriakiPlaka

    Private Sub CtlCboTeethSelectorElafres_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEditDeiktis.EditValueChanged, CtlCboTeethSelectorElafres.EditValueChanged, _
        CtlCboTeethSelectorMegales.EditValueChanged, CtlCboTeethSelectorMetries.EditValueChanged
        ' Runs for any of the four editors, so the highlight always reflects the current values
        ' before the parent is told.
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' The control is highlighted if the base rule holds, the index is non-zero, or any
        ' selector has teeth.
        Return MyBase.ShouldHighlightControl() Or _
            SpinEditDeiktis.Value <> 0 Or _
            Not String.IsNullOrEmpty(CtlCboTeethSelectorElafres.SelectedTeeth) Or _
            Not String.IsNullOrEmpty(CtlCboTeethSelectorMetries.SelectedTeeth) Or _
            Not String.IsNullOrEmpty(CtlCboTeethSelectorMegales.SelectedTeeth)
    End Function

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        CtlCboTeethSelectorElafres.SetSelectedTeeth(record(Name & "_ELAFRES"), True)
        CtlCboTeethSelectorMetries.SetSelectedTeeth(record(Name & "_METRIES"), True)
        CtlCboTeethSelectorMegales.SetSelectedTeeth(record(Name & "_MEGALES"), True)
        ' A null column leaves the spin editor empty rather than raising a cast error.
        SpinEditDeiktis.EditValue = If(record.IsDBNull(record.GetOrdinal(Name & "_INTEGER1")), _
                                       Nothing, _
                                       record(Name & "_INTEGER1"))
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim parameters As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' For a control named X this gives "@X_ELAFRES", matching the column LoadData reads.
        Dim elafresParam = New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_ELAFRES", CtlCboTeethSelectorElafres.ToString)
        parameters.Add(elafresParam)
        Dim metriesParam = New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_METRIES", CtlCboTeethSelectorMetries.ToString)
        parameters.Add(metriesParam)
        Dim megalesParam = New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_MEGALES", CtlCboTeethSelectorMegales.ToString)
        parameters.Add(megalesParam)
        ' A zero index is sent as Nothing, so zero and an empty editor are saved the same way.
        Dim integerParam = New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_INTEGER1", If(SpinEditDeiktis.Value = 0, Nothing, SpinEditDeiktis.EditValue))
        parameters.Add(integerParam)
        Return parameters
    End Function

End Class
