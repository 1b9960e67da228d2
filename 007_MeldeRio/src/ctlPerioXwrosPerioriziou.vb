''' <summary>
''' Control, or part of one, that edits three check boxes and two tooth selectors and mirrors them
''' to five database columns whose names start with the control's Name. An edit to any of the five
''' inputs recomputes the highlight and then tells the parent that data changed. LoadData fills the
''' inputs from the current reader row after the base load. GetDataParameters builds Firebird
''' parameters named "@" plus the same column names, so both methods must keep the same five
''' suffixes, and the base parameters come first in the returned list.
''' </summary>
Public Class ctlPerioXwrosPerioriziou
  Private Sub CheckEdit_All_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CheckEditOliki.EditValueChanged, CheckEditFysiologikos.EditValueChanged, CheckEditHanoidis.EditValueChanged, CtlCboTeethSelectorOliki.EditValueChanged, CtlCboTeethSelectorHanoidis.EditValueChanged
    Me.Highlighted = ShouldHighlightControl()
    NotifyParentForDataChanged(Me, e)
  End Sub

  Public Overrides Function ShouldHighlightControl() As Boolean
    ' Highlighted when any box is checked or either selector has teeth.
    Return MyBase.ShouldHighlightControl() Or CheckEditFysiologikos.Checked Or CheckEditHanoidis.Checked Or CheckEditOliki.Checked Or
      Not String.IsNullOrEmpty(CtlCboTeethSelectorHanoidis.SelectedTeeth) Or Not String.IsNullOrEmpty(CtlCboTeethSelectorOliki.SelectedTeeth)
  End Function

  Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
    MyBase.LoadData(record)
    ' Column names are the control's Name plus a suffix, so renaming the control changes the
    ' columns it reads and writes. GetOrdinal fails if a column is absent.
    ' A NULL column clears the selection.
    CtlCboTeethSelectorHanoidis.SetSelectedTeeth(record.Item(Me.Name & "_HANOID"), True)
    CtlCboTeethSelectorOliki.SetSelectedTeeth(record.Item(Me.Name & "_OLIKI"), True)
    ' A NULL flag reads as unchecked; any other value goes through CBool.
    CheckEditFysiologikos.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_FYSBOOL1")), False,
                                       CBool(record.Item(Me.Name & "_FYSBOOL1")))
    CheckEditHanoidis.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_HANBOOL2")), False,
                                   CBool(record.Item(Me.Name & "_HANBOOL2")))
    CheckEditOliki.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_OLIBOOL3")), False,
                                CBool(record.Item(Me.Name & "_OLIBOOL3")))
  End Sub

  Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
    Dim result = MyBase.GetDataParameters()
    ' With Name "ctlX" this parameter is "@ctlX_HANOID", matching the column LoadData reads.
    Dim paramHanoid As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_HANOID", CtlCboTeethSelectorHanoidis.ToString())
    result.Add(paramHanoid)
    Dim paramOliki As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_OLIKI", CtlCboTeethSelectorOliki.ToString())
    result.Add(paramOliki)
    ' An unchecked box sends Nothing rather than its EditValue, and on reload a NULL column gives
    ' unchecked, so an unchecked box comes back unchecked.
    Dim paramFysBool As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_FYSBOOL1", If(CheckEditFysiologikos.Checked, CheckEditFysiologikos.EditValue, Nothing))
    result.Add(paramFysBool)
    Dim paramHanoidBool As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_HANBOOL2", If(CheckEditHanoidis.Checked, CheckEditHanoidis.EditValue, Nothing))
    result.Add(paramHanoidBool)
    Dim paramOlikiBool As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Name & "_OLIBOOL3", If(CheckEditOliki.Checked, CheckEditOliki.EditValue, Nothing))
    result.Add(paramOlikiBool)
    Return result
  End Function


End Class
