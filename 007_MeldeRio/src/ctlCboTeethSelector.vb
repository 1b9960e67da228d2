Imports DevExpress.XtraEditors

''' <summary>
''' Picks a set of teeth. The selection is kept as the tooth numbers joined with commas
''' ("11,12,46"), which is the text saved to the database; the button opens a list of the teeth
''' to tick.
''' </summary>
Public Class ctlCboTeethSelector
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public Event EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Friend WithEvents cboTeeth As New DevExpress.XtraEditors.ButtonEdit

    Public Sub New()
        MyBase.New()
        cboTeeth.Dock = DockStyle.Fill
        Me.Controls.Add(cboTeeth)
        Me.Size = New Size(150, 21)
    End Sub

    ''' <summary>The selected teeth, comma separated; empty when none is selected.</summary>
    Public ReadOnly Property SelectedTeeth() As String
        Get
            Return If(cboTeeth.EditValue Is Nothing OrElse IsDBNull(cboTeeth.EditValue), "", CStr(cboTeeth.EditValue))
        End Get
    End Property

    ''' <summary>
    ''' Shows the given selection. With Silent the EditValueChanged event is not raised, as when a
    ''' record is loaded.
    ''' </summary>
    Public Sub SetSelectedTeeth(ByVal Teeth As Object, ByVal Silent As Boolean)
        mblnSilent = Silent
        Try
            cboTeeth.EditValue = If(Teeth Is Nothing OrElse IsDBNull(Teeth), Nothing, CStr(Teeth))
        Finally
            mblnSilent = False
        End Try
    End Sub

    Public Overrides Function ToString() As String
        Return SelectedTeeth
    End Function

    Private mblnSilent As Boolean = False

    Private Sub cboTeeth_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeeth.EditValueChanged
        If Not mblnSilent Then RaiseEvent EditValueChanged(Me, e)
    End Sub

    Private Sub cboTeeth_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboTeeth.ButtonClick
        Try
            Using frm As New Form, lst As New CheckedListBox, btnOK As New Button
                Dim selected As New List(Of String)(SelectedTeeth.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries))
                For quadrant As Integer = 1 To 4
                    For tooth As Integer = 1 To 8
                        Dim number As String = CStr(quadrant * 10 + tooth)
                        lst.Items.Add(number, selected.Contains(number))
                    Next
                Next
                lst.MultiColumn = True
                lst.ColumnWidth = 45
                lst.CheckOnClick = True
                lst.Dock = DockStyle.Fill
                btnOK.Text = "OK"
                btnOK.DialogResult = DialogResult.OK
                btnOK.Dock = DockStyle.Bottom
                frm.Controls.Add(lst)
                frm.Controls.Add(btnOK)
                frm.AcceptButton = btnOK
                frm.FormBorderStyle = FormBorderStyle.FixedToolWindow
                frm.StartPosition = FormStartPosition.Manual
                frm.Location = Me.PointToScreen(New Point(0, Me.Height))
                frm.Size = New Size(420, 240)
                If frm.ShowDialog(Me.FindForm) = DialogResult.OK Then
                    Dim teeth As New List(Of String)
                    For Each item As Object In lst.CheckedItems
                        teeth.Add(CStr(item))
                    Next
                    cboTeeth.EditValue = If(teeth.Count = 0, Nothing, String.Join(",", teeth.ToArray))
                End If
            End Using
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

End Class
