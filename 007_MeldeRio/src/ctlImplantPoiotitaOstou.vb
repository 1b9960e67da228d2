' Keeps one choice out of four radio images as a single integer from 1 to 4, in the column named
' after the control with "_INTEGER1" appended. This sits on top of the base control's own loading
' and saving. LoadData checks the image whose number matches the stored value. GetDataParameters
' turns the checked image back into its number, and every checked change refreshes highlighting
' before telling the parent.
Imports FirebirdSql.Data.FirebirdClient
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class ctlImplantPoiotitaOstou

    Private Sub CtlRadioImage_CheckedChanged(sender As Object, e As EventArgs) Handles CtlRadioImage1.CheckedChanged, CtlRadioImage4.CheckedChanged, CtlRadioImage3.CheckedChanged, CtlRadioImage2.CheckedChanged
        ' Highlighting is recomputed before the parent is told, so the parent sees the updated
        ' state.
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)

    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean

        Return MyBase.ShouldHighlightControl() Or CtlRadioImage1.Checked Or CtlRadioImage2.Checked _
            Or CtlRadioImage3.Checked Or CtlRadioImage4.Checked

    End Function

    Public Overrides Sub LoadData(record As System.Data.IDataReader)

        MyBase.LoadData(record)
        ' Each image compares the same column with its own number, and the 1 or 0 result converts
        ' to True or False. A NULL or unmatched value leaves all four unchecked.
        CtlRadioImage1.Checked = If(Not record.IsDBNull(record.GetOrdinal(Name & "_INTEGER1")) AndAlso CInt(record.Item(Name & "_INTEGER1")) = 1, 1, 0)
        CtlRadioImage2.Checked = If(Not record.IsDBNull(record.GetOrdinal(Name & "_INTEGER1")) AndAlso CInt(record.Item(Name & "_INTEGER1")) = 2, 1, 0)
        CtlRadioImage3.Checked = If(Not record.IsDBNull(record.GetOrdinal(Name & "_INTEGER1")) AndAlso CInt(record.Item(Name & "_INTEGER1")) = 3, 1, 0)
        CtlRadioImage4.Checked = If(Not record.IsDBNull(record.GetOrdinal(Name & "_INTEGER1")) AndAlso CInt(record.Item(Name & "_INTEGER1")) = 4, 1, 0)

    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)

        Dim parameters As List(Of IDbDataParameter) = MyBase.GetDataParameters()

        Dim value As Object = Nothing
        ' Images are tested in order 1 to 4, so the first checked one wins. With none checked, the
        ' parameter value stays Nothing.
        If (CtlRadioImage1.Checked) Then
            value = 1
        ElseIf (CtlRadioImage2.Checked) Then
            value = 2
        ElseIf (CtlRadioImage3.Checked) Then
            value = 3
        ElseIf (CtlRadioImage4.Checked) Then
            value = 4
        End If

        Dim param2 As New FbParameter("@" & Name & "_INTEGER1", value)
        parameters.Add(param2)

        Return parameters

    End Function

End Class
