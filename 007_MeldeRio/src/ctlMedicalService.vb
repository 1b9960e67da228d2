''' <summary>
''' A medical service to invoice: a TREATMENTWORKS row with no dental work category (so it stays
''' out of the dental treatment list and odontogram) and a price, offered on invoices.
''' </summary>
Public Class ctlMedicalService
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents txtDescription As New DevExpress.XtraEditors.TextEdit
    Friend WithEvents spinPrice As New DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnSave As New DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As New DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' IsDirty becomes True on any edit of the description or price and is reset after a successful
    ''' insert.
    ''' </summary>
    Private mblnIsDirty As Boolean

    Public Sub New()
        MyBase.New()
        Me.Controls.Add(New DevExpress.XtraEditors.LabelControl With {.Text = rm.GetString("MEDICAL_SERVICE"), .Location = New Point(8, 11)})
        txtDescription.SetBounds(100, 8, 200, 20)
        spinPrice.SetBounds(100, 34, 100, 20)
        btnSave.SetBounds(100, 64, 95, 25)
        btnClose.SetBounds(205, 64, 95, 25)
        btnSave.Text = "OK"
        btnClose.Text = rm.GetString("CLOSE")
        Me.Controls.AddRange(New Control() {txtDescription, spinPrice, btnSave, btnClose})
        ' MinimumSize is the layout size of 310 by 96. ParentChanged uses it to grow the hosting
        ' window.
        Me.Size = New Size(310, 96)
        Me.MinimumSize = Me.Size
        Me.Dock = DockStyle.Fill
    End Sub

    Public Property IsDirty() As Boolean
        Get
            Return mblnIsDirty
        End Get
        Set(ByVal value As Boolean)
            mblnIsDirty = value
        End Set
    End Property

    Private Sub Field_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged, spinPrice.EditValueChanged
        IsDirty = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' A blank or whitespace-only description stops the save with a message. The price is
            ' not checked.
            If txtDescription.Text.Trim = "" Then
                MessageBox.Show(rm.GetString("DESCRIPTION_REQUIRED_TO_SAVE"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim cmd As IDbCommand = PubObjDB.Connection.CreateCommand()
            ' WORKCATEGORY 0 and DEFAULT_FOR_INVOICE 1 are fixed in the SQL, so only ID,
            ' description and price come from the form, all as parameters.
            cmd.CommandText = "INSERT INTO TREATMENTWORKS (ID, DESCRIPTION, PRICE, WORKCATEGORY, DEFAULT_FOR_INVOICE) VALUES (@ID, @DESCRIPTION, @PRICE, 0, 1)"
            PubObjDB.DBFace.AddParameter(cmd, "@ID", CInt(PubObjDB.GetNewID))
            PubObjDB.DBFace.AddParameter(cmd, "@DESCRIPTION", txtDescription.Text.Trim)
            PubObjDB.DBFace.AddParameter(cmd, "@PRICE", CDbl(spinPrice.Value))
            cmd.ExecuteNonQuery()
            ' The host closes only after the insert succeeds. On an exception the error is shown
            ' and the window stays open with the typed values.
            IsDirty = False
            If Me.ParentForm IsNot Nothing Then Me.ParentForm.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If Me.ParentForm IsNot Nothing Then Me.ParentForm.Close()
    End Sub

    ''' <summary>The window hosting the control grows to the control's size.</summary>
    Private Sub ctlMedicalService_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        If Me.Parent IsNot Nothing Then
            ' Each dimension keeps the larger of the current client size and the minimum, so a 200
            ' by 150 client becomes 310 by 150. The host only grows and never shrinks.
            Me.Parent.ClientSize = New Size(Math.Max(Me.Parent.ClientSize.Width, Me.MinimumSize.Width), Math.Max(Me.Parent.ClientSize.Height, Me.MinimumSize.Height))
        End If
    End Sub

End Class
