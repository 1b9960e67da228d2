' An editing form for one charge record held in objPromitheftiXrewsi, opened from a
' frmPromitheftis caller. The caller sets the object, CallerForm and NewRecord, and calls
' FillFormWithObjectData for an existing record. Edits to date, amount or notes set DataSaved to
' False, which enables Save. Saving copies the fields into the object, runs Insert or Modify
' depending on NewRecord, tells the caller to reload its charges and closes. A charge whose
' ParalaviID is not "-1" gets a read-only amount, and one with a positive ParalaviID cannot be
' deleted here.
Option Strict On

Imports System.ComponentModel
Imports MainWrk
Imports DataWrk.DataFunctions
Imports System.Drawing

Public Class frmPromitheftiXrewseis


#Region "Member Variables"
    Private mblnNewRecord As Boolean
    ''' <summary>
    ''' Starts as True, so a form that has not been edited closes without a save prompt.
    ''' </summary>
    Private mblnDataSaved As Boolean = True
    Private mfrmPromitheftis As frmPromitheftis
    Private mobjPromitheftiXrewsi As Mainwrk.cPromitheftiXrewsi
#End Region

#Region "Public Properties"
    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mblnNewRecord = Value
            ' A new charge has no receipt yet, so the label is reset to its no-related-receipt
            ' look.
            If Value = True Then
                Me.Text = rm.GetString("NEW_CHARGE")
                NoRelatedParalavi()
            Else
                Me.Text = rm.GetString("CHARGE")
            End If
        End Set
    End Property

    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            ' Besides toggling the buttons, this clears NewRecord, so any later save of the same
            ' object goes through Modify instead of Insert.
            If Value = True Then
                Me.btnSave.Enabled = False
                Me.btnDelete.Enabled = True
                Me.NewRecord = False
            Else
                Me.btnSave.Enabled = True
            End If
        End Set
    End Property

    Public Property CallerForm() As frmPromitheftis
        Get
            Return mfrmPromitheftis
        End Get
        Set(ByVal Value As frmPromitheftis)
            mfrmPromitheftis = Value
        End Set
    End Property


    Public Property objPromitheftiXrewsi() As Mainwrk.cPromitheftiXrewsi
        Get
            Return mobjPromitheftiXrewsi
        End Get
        Set(ByVal Value As Mainwrk.cPromitheftiXrewsi)
            mobjPromitheftiXrewsi = Value
        End Set
    End Property

#End Region

#Region "Form's Events"

#Region "_Click Events"


    ''' <summary>
    ''' Any change to date, amount or notes marks the form unsaved and enables Save.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtImerominiaKataxwrisis.TextChanged, txtPoso.EditValueChanged, txtNotes.TextChanged
        Me.DataSaved = False
    End Sub

#Region "Save button"

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' An empty amount stops the save silently and puts focus back on the amount box.
            If txtPoso.EditValue Is Nothing Then
                txtPoso.Focus()
                Exit Sub
            End If

            FillObjectWithData()

            If Me.NewRecord Then
                Me.objPromitheftiXrewsi.Insert()
            Else
                Me.objPromitheftiXrewsi.Modify()
            End If


            ' DataSaved is set before Close so the Closing handler does not ask about unsaved
            ' data. CallerForm must already be set, or the next line throws and the error is
            ' reported by the catch.
            Me.DataSaved = True
            Me.CallerForm.LoadCharges()
            Me.Close()
        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        End Try
    End Sub


    Private Sub FillObjectWithData()
        With Me.objPromitheftiXrewsi
            ' The date is stored in the string form that getMySQLDate returns, and the amount as
            ' the text of EditValue.
            .ImerominiaKataxwrisis = getMySQLDate(dtImerominiaKataxwrisis.Value)
            .Poso = txtPoso.EditValue.ToString
            .Notes = txtNotes.Text
        End With
    End Sub
#End Region

#Region "Fill Form"

    Public Sub FillFormWithObjectData()
        With Me.objPromitheftiXrewsi
            ' The stored date string is read back with CDate, so it must parse under the current
            ' culture.
            Me.dtImerominiaKataxwrisis.Value = CDate(.ImerominiaKataxwrisis)
            Me.txtPoso.Text = .Poso
            Me.txtNotes.Text = .Notes

            ' "-1" means no linked receipt. Any other value shows the description from
            ' LipsiDescriptionYlikou, looked up through pubObjDB, and locks the amount.
            Select Case .ParalaviID
                Case "-1"
                    NoRelatedParalavi()
                Case Else
                    Me.lblParalaviID.Text = Me.objPromitheftiXrewsi.LipsiDescriptionYlikou(.ParalaviID, pubObjDB)
                    Me.txtPoso.Properties.ReadOnly = True
            End Select
        End With
    End Sub
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub frmPromitheftiXrewseis_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim msgStyles As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
        Dim msgRes As MsgBoxResult

        ' The prompt appears only while there are unsaved edits. No cancels the close. Yes lets
        ' the form close without saving.
        If Not Me.DataSaved Then
            msgRes = msgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), msgStyles, PubAppName)
            Select Case msgRes
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If
    End Sub

#Region "Text Controls"

#Region "MouseDown Events"

    Private Sub txtPoso_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPoso.MouseDown
        ' Clicking the locked amount explains why it cannot change and suggests changing the
        ' related amount instead.
        If Me.txtPoso.Properties.ReadOnly Then
            Dim msgStyles As MsgBoxStyle
            Dim strMessage As String
            Dim msgTitle As String
            Dim msgRes As MsgBoxResult = Nothing

            msgTitle = rm.GetString("CANNOT_CHANGE")
            strMessage = rm.GetString("CANNOT_CHANGE_PRICE") & vbCrLf & vbCrLf & rm.GetString("PROPOSED_SOLUTION") & vbCrLf & rm.GetString("CHANGE_RELATED_AMOUNT")
            msgRes = msgBox(strMessage, MsgBoxStyle.Information, msgTitle)
        End If
    End Sub
#End Region

#End Region

#End Region

#End Region

#Region "Functions"
    ''' <summary>
    ''' Gray italic text sets the label apart from a real receipt description.
    ''' </summary>
    Private Sub NoRelatedParalavi()
        Me.lblParalaviID.ForeColor = Color.Gray
        Me.lblParalaviID.Font = New Font(Me.lblParalaviID.Font, FontStyle.Italic)
        Me.lblParalaviID.Text = rm.GetString("NO_RELATED_RECEIPT")
    End Sub

#End Region

#Region "Delete"

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim msgStyles As MsgBoxStyle
        Dim strMessage As String
        Dim msgTitle As String
        Dim msgRes As MsgBoxResult

        Try
            ' CLng turns "-1" into a value that falls through to the delete branch. A non-numeric
            ' ParalaviID throws, and the catch reports it.
            If CLng(Me.objPromitheftiXrewsi.ParalaviID) > 0 Then
                'cannot delete charge with related receipt
                strMessage = rm.GetString("CANNOT_DELETE_CHARGE_REL_RECEIPT") & vbCrLf & vbCrLf & rm.GetString("PROPOSED_SOLUTIONS") & vbCrLf & rm.GetString("SET_CHARGE_TO_ZEO") & vbCrLf & rm.GetString("2_DELETE_REL_ORDER")
                msgTitle = rm.GetString("DEL_CHARGE")

                msgStyles = MsgBoxStyle.Information
                msgBox(strMessage, msgStyles, msgTitle)
            Else
                ' DefaultButton2 makes No the default, so pressing Enter does not delete.
                msgStyles = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2

                msgRes = msgBox(rm.GetString("Q_DELETE_CHARGE"), msgStyles, rm.GetString("DEL_CHARGE"))

                If msgRes = MsgBoxResult.No Then Exit Sub

                Me.objPromitheftiXrewsi.Delete(Me.objPromitheftiXrewsi.ID)

                Me.CallerForm.LoadCharges()

                ' Marking the form saved before Close stops the closing prompt for a record that
                ' no longer exists.
                DataSaved = True

                Me.Close()
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub
#End Region

End Class
