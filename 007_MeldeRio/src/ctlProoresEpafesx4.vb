Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' Premature contacts in the four movements (centric, protrusive, right and left lateral): four
''' ticks, kept in the columns named after the control with "_INTEGER1" to "_INTEGER4".
''' </summary>
Public Class ctlProoresEpafesx4
    Inherits ctlFieldBase

    ''' <summary>
    ''' Slot i of the four ticks is read from and written to the column ending in "_INTEGER" and i +
    ''' 1, so slot 0 is "_INTEGER1" and slot 3 is "_INTEGER4".
    ''' </summary>
    Private chEpafes(3) As DevExpress.XtraEditors.CheckEdit

    Public Sub New()
        MyBase.New()
        Dim captions() As String = {"Κεντρική", "Προολίσθηση", "Δεξιά", "Αριστερή"}
        For i As Integer = 0 To 3
            chEpafes(i) = New DevExpress.XtraEditors.CheckEdit
            chEpafes(i).Text = captions(i)
            ' Each tick starts 104 pixels right of the one before, so the last box at i = 3 starts
            ' at 316 and ends at 416, inside the 420-pixel width set below.
            chEpafes(i).Location = New Point(4 + i * 104, 4)
            chEpafes(i).Size = New Size(100, 20)
            AddHandler chEpafes(i).CheckedChanged, AddressOf chEpafes_CheckedChanged
            Me.Controls.Add(chEpafes(i))
        Next
        Me.Size = New Size(420, 30)
    End Sub

    Private Sub chEpafes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The highlight is worked out again on every tick change, before the parent is told the
        ' data changed.
        Me.Highlighted = Me.ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        Dim anyChecked As Boolean = False
        For Each ch As DevExpress.XtraEditors.CheckEdit In chEpafes
            anyChecked = anyChecked Or ch.Checked
        Next
        ' The control is highlighted when the base class asks for it or when at least one of the
        ' four ticks is set.
        Return MyBase.ShouldHighlightControl() Or anyChecked
    End Function

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        For i As Integer = 0 To 3
            Dim column As String = Me.Name & "_INTEGER" & (i + 1)
            ' Only a stored 1 ticks the box, so a null column, a 0 or any other number leaves it
            ' clear; GetOrdinal throws if the column is missing from the record.
            chEpafes(i).Checked = Not record.IsDBNull(record.GetOrdinal(column)) AndAlso CInt(record.Item(column)) = 1
        Next
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        For i As Integer = 0 To 3
            ' Always writes 1 or 0, never null, so a column that was null when loaded is saved
            ' back as 0.
            params.Add(New FbParameter("@" & Me.Name & "_INTEGER" & (i + 1), If(chEpafes(i).Checked, 1, 0)))
        Next
        Return params
    End Function

End Class
