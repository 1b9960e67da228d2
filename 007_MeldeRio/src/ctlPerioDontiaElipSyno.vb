''' <summary>
''' Adds two tooth selectors to a base control and keeps highlighting, loading and saving in step
''' for both. Editing either selector recomputes the highlight and notifies the parent. LoadData
''' fills both selectors from the reader. GetDataParameters appends one Firebird parameter per
''' selector after the base parameters, all named from the control's Name.
''' </summary>
Public Class ctlPerioDontiaElipSyno

    Private Sub CtlCboTeethSelectorElSyn_EditValueChanged(sender As Object, e As EventArgs) Handles CtlCboTeethSelectorEleiponta.EditValueChanged, CtlCboTeethSelectorSynostismena.EditValueChanged

        Me.Highlighted = Me.ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)

    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' True when the base says so or when either selector holds a non-empty tooth string; Or
        ' evaluates every operand.
        Return MyBase.ShouldHighlightControl() Or Not String.IsNullOrEmpty(CtlCboTeethSelectorEleiponta.SelectedTeeth) Or Not String.IsNullOrEmpty(CtlCboTeethSelectorSynostismena.SelectedTeeth)
    End Function

    Public Overrides Sub LoadData(record As System.Data.IDataReader)
        MyBase.LoadData(record)

        ' Column names come from the control's Name, so renaming it changes the columns read. A
        ' DBNull column clears the selection.
        Me.CtlCboTeethSelectorEleiponta.SetSelectedTeeth(record(Me.Name & "_ELEIPONTA"), True)

        Me.CtlCboTeethSelectorSynostismena.SetSelectedTeeth(record(Me.Name & "_SYNOSTISMENA"), True)
    End Sub

    Public Overrides Function GetDataParameters() As List(Of IDbDataParameter)
        Dim result As List(Of IDbDataParameter) = MyBase.GetDataParameters()

        Dim fbp As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_eleiponta", Me.CtlCboTeethSelectorEleiponta.ToString)
        result.Add(fbp)

        Dim fbp2 As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_synostismena", Me.CtlCboTeethSelectorSynostismena.ToString)
        result.Add(fbp2)

        Return result
    End Function
End Class
