' Binds one record to a control that pairs a yes/no child editor with a numeric spin editor,
' reading both in LoadData, returning both as Firebird parameters, and recomputing highlighting on
' each edit.
Imports FirebirdSql.Data.FirebirdClient
Imports MainWrk

Public Class ctlPerioRiskSynergasiaAsthenous

    Private Sub CtlCboTeethSelectorElafres_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SYNERGASIA_ASTHENOUS.DataChanged, SYNERGASIA_ASTHENOUS.DataChanged, SpinEditDeiktis.EditValueChanged
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' Any one condition highlights: the base rule, a nonzero spin value, or the child's Yes
        ' box checked.
        Return MyBase.ShouldHighlightControl() Or SpinEditDeiktis.Value <> 0 Or SYNERGASIA_ASTHENOUS.chYes.Checked
    End Function

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)

        SYNERGASIA_ASTHENOUS.LoadData(record)
        ' A database null clears the spin editor instead of showing zero.
        SpinEditDeiktis.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), Nothing, record(Me.Name & "_INTEGER1"))

    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim l As List(Of System.Data.IDbDataParameter) = MyBase.GetDataParameters
        Dim p As System.Data.IDbDataParameter

        ' A zero value is saved as Nothing, so zero and an empty field are stored alike; the name
        ' matches the column read in LoadData.
        p = New FbParameter("@" & Me.Name & "_INTEGER1", If(SpinEditDeiktis.Value = 0, Nothing, SpinEditDeiktis.EditValue))
        l.Add(p)

        l.AddRange(SYNERGASIA_ASTHENOUS.GetDataParameters())

        Return l
    End Function
End Class
