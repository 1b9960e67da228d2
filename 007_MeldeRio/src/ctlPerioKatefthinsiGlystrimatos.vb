''' <summary>
''' Adds a numeric spin editor to a base control and stores it under the control's Name plus
''' _INTEGER2. Edits refresh the highlight and notify the parent, loading maps DBNull to an empty
''' editor, and saving appends one Firebird parameter.
''' </summary>
Public Class ctlPerioKatefthinsiGlystrimatos

    Private Sub SpinEditGlystrima_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEditGlystrima.EditValueChanged
        Me.Highlighted = Me.ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        Return MyBase.ShouldHighlightControl() Or SpinEditGlystrima.Value > 0
    End Function
    
    Public Overrides Sub LoadData(record As System.Data.IDataReader)
        MyBase.LoadData(record)

        Me.SpinEditGlystrima.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER2")), Nothing, record(Me.Name & "_INTEGER2"))
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim result As List(Of IDbDataParameter) = MyBase.GetDataParameters()

        ' Zero is sent as Nothing, so 0 and an empty editor save alike; a value of 3 is sent as 3.
        Dim fbp As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_INTEGER2", If(Me.SpinEditGlystrima.Value = 0, Nothing, Me.SpinEditGlystrima.EditValue))
        result.Add(fbp)

        Return result
    End Function


End Class
