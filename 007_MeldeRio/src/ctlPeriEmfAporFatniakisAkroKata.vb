' Keeps one integer choice among four image radio buttons in the control's "_INTEGER1" column,
' alongside the base class data. LoadData decodes the stored code into check states,
' GetDataParameters encodes the checked button back, and the two mappings must match. Every check
' change updates the highlight and notifies the parent.
Imports FirebirdSql.Data.FirebirdClient

Public Class ctlPeriEmfAporFatniakisAkroKata
 
    Private Sub CtlRadioImage_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CtlRadioImageI.CheckedChanged, CtlRadioImageII.CheckedChanged, _
    CtlRadioImageIII.CheckedChanged, CtlRadioImageIV.CheckedChanged
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' The control is highlighted if the base class requires it or if any of the four buttons
        ' is checked.
        Return MyBase.ShouldHighlightControl Or CtlRadioImageI.Checked Or CtlRadioImageII.Checked Or _
        CtlRadioImageIII.Checked Or CtlRadioImageIV.Checked
    End Function


    ''' <summary>
    ''' Loads the data of a single tooth from the record.
    ''' </summary>
    ''' <param name="record"></param>
    ''' <remarks></remarks>
    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' A NULL column gives 0, which becomes False and leaves all four unchecked. Otherwise a
        ' stored 2 checks II and clears I, III and IV.
        CtlRadioImageI.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), 0, (CType(record(Me.Name & "_INTEGER1"), Integer) = 1))
        CtlRadioImageII.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), 0, (CType(record(Me.Name & "_INTEGER1"), Integer) = 2))
        CtlRadioImageIII.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), 0, (CType(record(Me.Name & "_INTEGER1"), Integer) = 3))
        CtlRadioImageIV.Checked = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), 0, (CType(record(Me.Name & "_INTEGER1"), Integer) = 4))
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
        ' Codes mirror LoadData: I 1, II 2, III 3, IV 4. The first checked button in this order
        ' decides the code.
        If CtlRadioImageI.Checked Then
            value = 1
        ElseIf CtlRadioImageII.Checked Then
            value = 2
        ElseIf CtlRadioImageIII.Checked Then
            value = 3
        ElseIf CtlRadioImageIV.Checked Then
            value = 4
        End If
        ' If no button is checked, the parameter carries Nothing as its value.
        buffer = New FbParameter("@" + Name + "_INTEGER1", value)
        parameters.Add(buffer)
        Return parameters
    End Function

End Class
