' Keeps one integer choice among five image radio buttons in a column named after the control plus
' "_INTEGER1", in addition to whatever the base class loads and saves. LoadData turns the stored
' code into check states, and GetDataParameters turns the checked button back into the same code.
' The two mappings must stay identical. Every check change recomputes the highlight and then
' notifies the parent that data changed.
Imports FirebirdSql.Data.FirebirdClient

Public Class ctlPeriEmfAporFatniakisAkro

    Private Sub CtlRadioImage_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CtlRadioImageA.CheckedChanged, CtlRadioImageB.CheckedChanged, CtlRadioImageC.CheckedChanged, CtlRadioImageD.CheckedChanged, CtlRadioImageEparkis.CheckedChanged
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' The control is highlighted when the base class asks for it or when any of the five
        ' buttons is checked.
        Return MyBase.ShouldHighlightControl Or CtlRadioImageA.Checked Or CtlRadioImageB.Checked Or _
        CtlRadioImageC.Checked Or CtlRadioImageD.Checked Or CtlRadioImageEparkis.Checked
    End Function


    ''' <summary>
    ''' Loads the data of a single tooth from the record.
    ''' </summary>
    ''' <param name="record"></param>
    ''' <remarks></remarks>
    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' A NULL column yields 0, which converts to False and leaves every button unchecked.
        ' Otherwise only the matching button is checked; for example, a stored 3 checks B and
        ' clears the rest.
        CtlRadioImageEparkis.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), 0, (CType(record(Me.Name & "_INTEGER1"), Integer) = 1))
        CtlRadioImageA.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), 0, (CType(record(Me.Name & "_INTEGER1"), Integer) = 2))
        CtlRadioImageB.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), 0, (CType(record(Me.Name & "_INTEGER1"), Integer) = 3))
        CtlRadioImageC.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), 0, (CType(record(Me.Name & "_INTEGER1"), Integer) = 4))
        CtlRadioImageD.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), 0, (CType(record(Me.Name & "_INTEGER1"), Integer) = 5))
    End Sub

    ''' <summary>
    ''' Gets the parameters that represent all the data of a single tooth.
    ''' </summary>
    ''' <returns>a list of parameters</returns>
    ''' <remarks></remarks>
    Public Overrides Function GetDataParameters() As List(Of System.Data.IDbDataParameter)
        Dim parameters = MyBase.GetDataParameters
        Dim buffer As FbParameter
        Dim value As Object = Nothing
        ' Codes mirror LoadData: Eparkis 1, A 2, B 3, C 4, D 5. If several are checked, the first
        ' in this order wins.
        If CtlRadioImageEparkis.Checked Then
            value = 1
        ElseIf CtlRadioImageA.Checked Then
            value = 2
        ElseIf CtlRadioImageB.Checked Then
            value = 3
        ElseIf CtlRadioImageC.Checked Then
            value = 4
        ElseIf CtlRadioImageD.Checked Then
            value = 5
        End If
        ' With no button checked, value stays Nothing.
        buffer = New FbParameter("@" + Name + "_INTEGER1", value)
        parameters.Add(buffer)
        Return parameters
    End Function
End Class
