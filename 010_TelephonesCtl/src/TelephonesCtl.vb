''' <summary>
''' The caption of a telephone field ("Οικίας", "Κινητό", ...): a click opens the list of
''' kinds; "Άλλο..." asks for a free description through frmAllo.
''' </summary>
Public Class TelephonesCtl

    ''' <summary>Raised when the user picks a description from the menu or frmAllo.</summary>
    Public Event MenuClick1(ByVal sender As Object, ByVal e As EventArgs)

    <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            Return lblTelephone.Text
        End Get
        Set(ByVal value As String)
            lblTelephone.Text = value
            MyBase.Text = value
        End Set
    End Property

    ''' <summary>Shows the chosen description and reports the user's choice.</summary>
    Public Sub SetLabelText(ByVal strText As String)
        Me.Text = strText
        RaiseEvent MenuClick1(Me, EventArgs.Empty)
    End Sub

    Private Sub lblTelephone_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblTelephone.MouseUp
        mnuTelephones.Show(lblTelephone, New Point(0, lblTelephone.Height))
    End Sub

    Private Sub mnuKind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOikias.Click, mnuErgasias.Click, mnuKinito.Click, mnuFax.Click
        SetLabelText(CType(sender, ToolStripItem).Text)
    End Sub

    Private Sub mnuAllo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAllo.Click
        Using frm As New frmAllo
            frm.myTelephonesCtl = Me
            frm.ShowDialog(Me.FindForm())
        End Using
    End Sub
End Class
