Imports Progman

''' <summary>
''' Activates a subscription: sends the serial number and the holder's name to the subscription
''' server through Progman.cSubscriptionManager and shows its answer. The answer is only shown;
''' the licence itself is changed nowhere here.
''' </summary>
Public Class frmSubscriptionActivate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The three editors are laid out in the constructor's loop, which pairs them by index with the
    ''' captions serial, first name and last name, so the two arrays there must keep the same order.
    ''' </summary>
    Friend WithEvents txtSerialNumber As New DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirstName As New DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLastName As New DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnActivate As New DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As New DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        MyBase.New()
        Dim captions() As String = {"Serial", rm.GetString("NAME"), rm.GetString("DG_EPONYMO")}
        Dim edits() As DevExpress.XtraEditors.TextEdit = {txtSerialNumber, txtFirstName, txtLastName}
        For i As Integer = 0 To 2
            Me.Controls.Add(New DevExpress.XtraEditors.LabelControl With {.Text = captions(i), .Location = New Point(12, 15 + i * 30)})
            ' Row i puts its label at y = 15 + 30i and its editor at y = 12 + 30i, so the rows sit
            ' at 12, 42 and 72, and the last editor ends at 92, above the buttons at 105.
            edits(i).SetBounds(110, 12 + i * 30, 260, 20)
            Me.Controls.Add(edits(i))
        Next
        btnActivate.SetBounds(174, 105, 95, 25)
        btnClose.SetBounds(275, 105, 95, 25)
        btnActivate.Text = rm.GetString("ACTIVATION")
        btnClose.Text = rm.GetString("CLOSE")
        Me.Controls.AddRange(New Control() {btnActivate, btnClose})
        Me.ClientSize = New Size(384, 142)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Text = rm.GetString("ACTIVATION")
        ' Enter starts the activation and Esc closes the form.
        Me.AcceptButton = btnActivate
        Me.CancelButton = btnClose
    End Sub

    Private Sub btnActivate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim request As New cSubscriptionActivation
            Dim pcID As String = ""
            Dim pcIDType As Integer
            ' GetPCID fills both variables by reference, so the request carries this machine's
            ' identifier and its type next to the typed fields.
            Call (New GenLib.cReg).GetPCID(pcID, pcIDType)
            request.SerialNumber = txtSerialNumber.Text.Trim
            request.FirstName = txtFirstName.Text.Trim
            request.LastName = txtLastName.Text.Trim
            request.PC_ID = pcID
            request.PC_ID_Type = pcIDType
            Dim answer As cSubscriptionActivation = (New cSubscriptionManager).SendSubscriptionActivationRequest(request, "")
            ' Success needs both a non-null answer and a Result equal to RES_SUCCESS; otherwise
            ' the warning shows Result and ResultData, or an empty text when no answer came back.
            If answer IsNot Nothing AndAlso answer.Result = cSubscriptionActivation.RES_SUCCESS Then
                MessageBox.Show(rm.GetString("SUBSCRIPTION_ACTIVATED"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(If(answer Is Nothing, "", answer.Result & " " & answer.ResultData), rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            ' Any exception from the machine-ID lookup or from the request lands here, and its
            ' message is shown while the form stays open for another try.
            MessageBox.Show(ex.Message, rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs even after an exception, so the wait cursor set at the start never stays on.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
