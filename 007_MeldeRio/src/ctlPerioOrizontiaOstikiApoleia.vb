''' <summary>
''' Horizontia ostiki Apoleia rizikou parametros
''' DOC: PerioFinalParameters.tex 
'''       3.3.1. Γενική οστική απώλεια και Εντοπισμένη οστική απώλεια περιοδοντικό νόσημα
'''       3.3.2. Γενική οστική απώλεια και Εντοπισμένη οστική απώλεια περιοδοντικό νόσημα ιδοποιείται ως εντοπισμένη οστική απώλεια
''' </summary>
''' <remarks></remarks>
Public Class ctlPerioOrizontiaOstikiApoleia

    Private Sub SpinEditEntopismeni_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEditEntopismeni.EditValueChanged, SpinEditGenikevmeni.EditValueChanged, CtlCboTeethSelectorEntopismeni.EditValueChanged
        ' Each edit to either spin editor or to the teeth selector recomputes the highlight first
        ' and then tells the parent, so the parent sees the updated highlight state.
        Me.Highlighted = Me.ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' Or evaluates every operand. The control is highlighted if the base rule holds, if either
        ' count is non-zero, or if any teeth are selected; for example, localized 0 and general 2
        ' gives highlighted.
        Return MyBase.ShouldHighlightControl Or SpinEditEntopismeni.Value <> 0 Or _
                                            SpinEditGenikevmeni.Value <> 0 Or _
                                            Not String.IsNullOrEmpty(CtlCboTeethSelectorEntopismeni.SelectedTeeth)
    End Function

#Region "Database Related Methods"

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' A null memo clears the teeth already in the selector.
        If (Not (record.IsDBNull((record.GetOrdinal(Me.Name & "_MEMO1"))))) Then
            ' Column names are the control's Name plus a suffix; a control named X reads X_MEMO1,
            ' X_INTEGER1 and X_INTEGER2.
            CtlCboTeethSelectorEntopismeni.SetSelectedTeeth(CStr(record.Item(Me.Name & "_MEMO1")), True)
        Else
            CtlCboTeethSelectorEntopismeni.SetSelectedTeeth(String.Empty, True)
        End If
        ' A database null sets EditValue to Nothing rather than to a number.
        SpinEditEntopismeni.EditValue = If(record.IsDBNull((record.GetOrdinal(Me.Name & "_INTEGER1"))), Nothing, record.Item(Me.Name & "_INTEGER1"))
        SpinEditGenikevmeni.EditValue = If(record.IsDBNull((record.GetOrdinal(Me.Name & "_INTEGER2"))), Nothing, record.Item(Me.Name & "_INTEGER2"))
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim retData As System.Collections.Generic.List(Of System.Data.IDbDataParameter) = MyBase.GetDataParameters

        ' The memo value is the selector's ToString text, under the same Name-based key that
        ' LoadData reads.
        Dim parameterMEMO1 As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_MEMO1", CtlCboTeethSelectorEntopismeni.ToString)
        retData.Add(parameterMEMO1)

        ' A zero count is saved as null, matching the highlight rule that treats zero as unset.
        Dim parameterINTEGER1 As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_INTEGER1", If(SpinEditEntopismeni.Value = 0, Nothing, SpinEditEntopismeni.EditValue))
        retData.Add(parameterINTEGER1)

        Dim parameterINTEGER2 As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_INTEGER2", If(SpinEditGenikevmeni.Value = 0, Nothing, SpinEditGenikevmeni.EditValue))
        retData.Add(parameterINTEGER2)

        Return retData
    End Function

#End Region
End Class
