''' <summary>
''' Ties a radio group to the integer column named after the control plus "_INTEGER1". LoadData
''' selects the item whose Value equals the stored number, and GetDataParameters appends the
''' selected Value as a Firebird parameter after the base list. The group is exposed read-only, with
''' its contents serialized by the designer, so its items can be set at design time. Selection
''' changes recompute highlighting and notify the parent, and a right-click clears the selection.
''' </summary>
Public Class ctlLabelRadioDynamic

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always), _
System.ComponentModel.Localizable(True), _
    System.ComponentModel.BrowsableAttribute(True), _
    System.ComponentModel.CategoryAttribute("Control"), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property RadioGroupCtrl() As DevExpress.XtraEditors.RadioGroup
        Get
            Return Me.RadioGroup
        End Get
    End Property


    Private Sub RadioGroup_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RadioGroup.MouseUp
        ' Releasing the right button resets SelectedIndex to -1, the no-choice state. When that
        ' changes the index, the SelectedIndexChanged handler below updates highlighting and
        ' notifies the parent.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Me.RadioGroupCtrl.SelectedIndex = -1
        End If
    End Sub

    Private Sub RadioGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup.SelectedIndexChanged
        Me.Highlighted = Me.ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub
    Public Overrides Function ShouldHighlightControl() As Boolean
        ' Highlighted when the base check holds or any item is selected, that is, an index of 0 or
        ' higher.
        Return MyBase.ShouldHighlightControl() Or (Me.RadioGroupCtrl.SelectedIndex > -1)
    End Function
    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' The stored integer must equal one item's Value to select it. A null column clears the
        ' choice.
        If Not record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")) Then
            Me.RadioGroup.EditValue = CType(record.Item(Me.Name & "_INTEGER1"), Integer)
        Else
            Me.RadioGroup.EditValue = Nothing
        End If
    End Sub
    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        Dim param As FirebirdSql.Data.FirebirdClient.FbParameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_INTEGER1", Me.RadioGroup.EditValue)
        params.Add(param)
        Return params
    End Function
End Class
