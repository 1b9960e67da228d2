' A yes/no label control extended with a teeth selector, whose selection is stored in a
' "<Name>_MEMO1" column next to the base fields. Selecting teeth also counts toward highlighting,
' and edits notify the parent.
Imports MeldeRio.General_Functions.DynamicControls
Imports MeldeRio.Dynamic_Controls
Imports FirebirdSql.Data.FirebirdClient

Public Class ctlYesNoLabelTeeth : Inherits ctlYesNoLabel
    Public Overrides Function ShouldHighlightControl() As Boolean
        ' Any non-empty selected-teeth string highlights the control even when the base answer
        ' would not.
        Return MyBase.ShouldHighlightControl() Or Not String.IsNullOrEmpty(CtlCboTeethSelectorMain.SelectedTeeth)
    End Function

    Private Sub CtlCboTeethSelectorMain_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtlCboTeethSelectorMain.EditValueChanged
        Me.Highlighted = ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        'Teeth
        CtlCboTeethSelectorMain.cboTeeth.EditValue = Nothing
        ' The selector is cleared first so that a null column leaves it empty rather than showing
        ' the previous record's teeth.
        If Not record.IsDBNull(record.GetOrdinal(Me.Name & "_MEMO1")) Then
            Me.CtlCboTeethSelectorMain.SetSelectedTeeth(record(Me.Name & "_MEMO1"), True)
        End If
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim data As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' The value is saved from the selector's ToString, while loading goes through
        ' SetSelectedTeeth, so a round trip relies on both using the same text format.
        Dim par As New FbParameter("@" & Me.Name & "_MEMO1", Me.CtlCboTeethSelectorMain.ToString)
        data.Add(par)
        Return data
    End Function
End Class
