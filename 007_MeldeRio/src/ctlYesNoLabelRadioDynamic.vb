' A yes/no pair of check boxes added to a dynamic label-radio control, storing a tri-state answer
' in a "<Name>_BOOL1" column. LoadData sets the boxes from a data reader row, and
' GetDataParameters turns them back into a Firebird parameter appended to the base list. Any
' change recomputes the highlight and notifies the parent.
Imports MeldeRio.General_Functions.DynamicControls
Imports MeldeRio.Dynamic_Controls
Imports FirebirdSql.Data.FirebirdClient

Public Class ctlYesNoLabelRadioDynamic : Inherits ctlLabelRadioDynamic

    ''' <summary>
    ''' Both boxes share this handler, so every edit refreshes Highlighted before the parent hears
    ''' about the change.
    ''' </summary>
    Private Sub chNo_chYes_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chNo.EditValueChanged, chYes.EditValueChanged
        Me.Highlighted = ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub
    Public Overrides Function ShouldHighlightControl() As Boolean
        ' Or evaluates both sides, so the base check always runs; only a Yes answer adds
        ' highlighting, while No alone does not.
        Return MyBase.ShouldHighlightControl() Or Me.chYes.Checked
    End Function
    Private Sub chNo_chYes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chYes.MouseUp, chNo.MouseUp
        ' A right-click on either box clears both, returning the answer to unset.
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            chNo.Checked = False
            chYes.Checked = False
        End If
    End Sub
    Public Overrides Sub LoadData(record As System.Data.IDataReader)
        MyBase.LoadData(record)
        Dim res As Boolean?
        ' GetOrdinal needs the row to contain the "<Name>_BOOL1" column; a null value leaves res
        ' without a value.
        If Not record.IsDBNull(record.GetOrdinal(Me.Name & "_BOOL1")) Then
            res = CBool(record(Me.Name & "_BOOL1"))
        End If
        ' Null checks neither box; a stored True checks Yes and clears No, and False does the
        ' reverse.
        Me.chYes.Checked = res.HasValue AndAlso res.Value
        Me.chNo.Checked = res.HasValue AndAlso Not res.Value
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim res As Boolean? = Nothing
        Dim data As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' Yes wins if both are checked; with neither checked, res stays Nothing and the parameter
        ' carries no value.
        If Me.chYes.Checked Then
            res = True
        ElseIf Me.chNo.Checked Then
            res = False
        End If
        Dim par As New FbParameter("@" & Me.Name & "_BOOL1", res)
        data.Add(par)
        Return data
    End Function
End Class
