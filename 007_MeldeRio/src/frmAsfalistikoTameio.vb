''' <summary>
''' One insurance fund (ASFALISTIKATAMEIA): description and notes, saved, deleted, and the list
''' it was opened from refreshed.
''' </summary>
Public Class frmAsfalistikoTameio
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents txtDescription As New DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSxolia As New DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnSave As New DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As New DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As New DevExpress.XtraEditors.SimpleButton

    Private mblnNewRecord As Boolean
    ''' <summary>
    ''' Starts True so a form that is closed before any edit closes without the save prompt.
    ''' </summary>
    Private mblnDataSaved As Boolean = True

    ''' <summary>
    ''' Must be set before FillFormWithObjectData, save or delete, since all three read it without a
    ''' Nothing check.
    ''' </summary>
    Public Property objAsfalistikoTameio() As cAsfalistikoTameio
    Public Property CallerForm() As frmListAsfalistikaTameia

    Public Sub New()
        MyBase.New()
        Dim lblDescription As New DevExpress.XtraEditors.LabelControl With {.Text = rm.GetString("MedicinesDescription"), .Location = New Point(12, 15)}
        Dim lblSxolia As New DevExpress.XtraEditors.LabelControl With {.Text = rm.GetString("MedicinesSimioseis"), .Location = New Point(12, 45)}
        txtDescription.SetBounds(110, 12, 300, 20)
        txtSxolia.SetBounds(110, 42, 300, 100)
        btnSave.SetBounds(110, 155, 95, 25)
        btnDelete.SetBounds(212, 155, 95, 25)
        btnClose.SetBounds(315, 155, 95, 25)
        btnSave.Text = "OK"
        btnDelete.Text = rm.GetString("DELETE")
        btnClose.Text = rm.GetString("CLOSE")
        Me.Controls.AddRange(New Control() {lblDescription, txtDescription, lblSxolia, txtSxolia, btnSave, btnDelete, btnClose})
        Me.ClientSize = New Size(425, 192)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Text = rm.GetString("NEW_INSURANCE_CARRIER")
        Me.CancelButton = btnClose
    End Sub

    ''' <summary>
    ''' A new record starts with Delete and Save disabled. Save is enabled by the first text change
    ''' through DataSaved, and setting False re-enables only Delete.
    ''' </summary>
    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal value As Boolean)
            mblnNewRecord = value
            btnDelete.Enabled = Not value
            If value Then btnSave.Enabled = False
        End Set
    End Property

    ''' <summary>
    ''' Save is enabled only while changes are unsaved. Marking the data saved also enables Delete,
    ''' which a new record had disabled.
    ''' </summary>
    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal value As Boolean)
            mblnDataSaved = value
            btnSave.Enabled = Not value
            If value Then btnDelete.Enabled = True
        End Set
    End Property

    ''' <summary>
    ''' Setting the two texts raises TextChanged, which sets DataSaved to False, so the caller has
    ''' to set DataSaved back to True afterwards or closing will prompt.
    ''' </summary>
    Public Sub FillFormWithObjectData()
        txtDescription.Text = objAsfalistikoTameio.Description
        txtSxolia.Text = objAsfalistikoTameio.Sxolia
        Me.Text = objAsfalistikoTameio.Description
    End Sub

    Private Sub Field_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged, txtSxolia.TextChanged
        DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' A description of only spaces is rejected, but the text stored below is the untrimmed
            ' input.
            If txtDescription.Text.Trim = "" Then
                MessageBox.Show(rm.GetString("DESCRIPTION_REQUIRED_TO_SAVE"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDescription.Focus()
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            objAsfalistikoTameio.Description = txtDescription.Text
            objAsfalistikoTameio.Sxolia = txtSxolia.Text
            ' After an insert NewRecord is turned off, so the same object is modified rather than
            ' inserted again on a later save.
            If NewRecord Then
                objAsfalistikoTameio.Insert()
                NewRecord = False
            Else
                objAsfalistikoTameio.Modify()
            End If
            ' Marked saved before Close so FormClosing does not ask about unsaved changes.
            DataSaved = True
            If CallerForm IsNot Nothing Then CallerForm.LoadListGrid()
            Me.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Button2 makes No the default, so pressing Enter does not delete.
            If MessageBox.Show(rm.GetString("Q_SURE_DELETE_INS_CAR"), rm.GetString("DELETE"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            objAsfalistikoTameio.Delete(objAsfalistikoTameio.ID)
            ' Set before closing so the close goes through without the unsaved-changes question.
            DataSaved = True
            If CallerForm IsNot Nothing Then CallerForm.LoadListGrid()
            Me.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmAsfalistikoTameio_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' AndAlso skips the question when nothing is unsaved. Answering No cancels the close, and
        ' Yes lets the form close without saving here. A save that threw leaves DataSaved False,
        ' so this question still appears.
        If Not DataSaved AndAlso MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, PubAppName) = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

End Class
