' Lets a user create, edit or delete one charge record held in a cOdontotexnitiXrewsi object,
' opened from a frmOdontotexitis whose charge list is reloaded after each save or delete. The
' caller sets objOdontotexnitiXrewsi and CallerForm, then NewRecord, and for an existing record
' calls FillFormWithObjectData to copy the object into the controls. Edits set DataSaved to False,
' which enables Save. Saving copies the controls back into the object, inserts or modifies it,
' reloads the caller and closes. The NewRecord and DataSaved setters also set the window title and
' button states, and closing with unsaved edits asks for confirmation.
Imports MainWrk

Public Class frmOdontotexntisXrewsi
    Dim mblnNewRecord As Boolean
    ''' <summary>
    ''' Starts True so a form closed before any edit is not prompted.
    ''' </summary>
    Dim mblnDataSaved As Boolean = True
    Dim mfrmOdontotexnitis As frmOdontotexitis

    Dim mobjOdontotexnitiXrewsi As cOdontotexnitiXrewsi

    Public Property NewRecord() As Boolean
        Get
            NewRecord = mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mblnNewRecord = Value
            ' A new record has nothing to delete yet and no linked receipt, so Delete is disabled
            ' and the label shows the no-receipt text.
            If Value = True Then
                Me.Text = rm.GetString("NEW_CHARGE") '!"New Charge"
                Me.btnDelete.Enabled = False
                NoRelatedParalavi()
            Else
                Me.Text = rm.GetString("CHARGE") '"Charge"
            End If
        End Set
    End Property

    Public Property DataSaved() As Boolean
        Get
            DataSaved = mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            If Value = True Then
                Me.btnSave.Enabled = False
                Me.btnDelete.Enabled = True

                ' Once saved, the record exists, so the title switches and the next save calls
                ' Modify instead of Insert.
                NewRecord = False
            Else
                Me.btnSave.Enabled = True
            End If
        End Set
    End Property
    Public Property CallerForm() As frmOdontotexitis
        Get
            CallerForm = mfrmOdontotexnitis
        End Get
        Set(ByVal Value As frmOdontotexitis)
            mfrmOdontotexnitis = Value
        End Set
    End Property

    Public Property objOdontotexnitiXrewsi() As cOdontotexnitiXrewsi
        Get
            objOdontotexnitiXrewsi = mobjOdontotexnitiXrewsi
        End Get
        Set(ByVal Value As cOdontotexnitiXrewsi)
            mobjOdontotexnitiXrewsi = Value
        End Set
    End Property

    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtImerominiaKataxwrisis.TextChanged, _
                                                                                            txtPoso.EditValueChanged, _
                                                                                            txtNotes.TextChanged
        ' Any edit in the three handled controls marks the form unsaved and enables Save.
        DataSaved = False
    End Sub


    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            ' The object must hold the current control values before Insert or Modify writes it.
            FillObjectWithData()
            If NewRecord = True Then
                objOdontotexnitiXrewsi.Insert()
            Else
                objOdontotexnitiXrewsi.Modify()
            End If

            ' Set before Close so the Closing handler sees no unsaved data and does not prompt; if
            ' Insert or Modify throws, this and the close are skipped and the form stays open.
            DataSaved = True

            CallerForm.LoadCharges()

            Me.Close() 'close form

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub FillObjectWithData()
        'update form object with user data
        With objOdontotexnitiXrewsi
            ' The date is stored as text in the current culture's short date format.
            .ImerominiaKataxwrisis = dtImerominiaKataxwrisis.Value.ToShortDateString
            .Poso = txtPoso.EditValue
            .Notes = txtNotes.Text
        End With
    End Sub

    'bazei ta stoixeia tou mitrwou store sto form
    Public Sub FillFormWithObjectData()
        With objOdontotexnitiXrewsi

            dtImerominiaKataxwrisis.Value = .ImerominiaKataxwrisis
            txtPoso.Text = .Poso
            txtNotes.Text = .Notes
            ' A ParalaviID of "-1" means no related receipt; any other value is shown by its
            ' looked-up description and locks the amount.
            Select Case .ParalaviID

                Case "-1"
                    NoRelatedParalavi()
                Case Else
                    lblParalaviID.Text = objOdontotexnitiXrewsi.LipsiDescriptionYlikou(.ParalaviID, PubObjDB)
                    ' The amount of a receipt-linked charge is made read-only; clicking it shows
                    ' the explanation in txtPoso_MouseDown.
                    txtPoso.Properties.ReadOnly = True 'den apagoreuei kathe allagi
            End Select

        End With
    End Sub


    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub frmOdontotexnitisXrewsi_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim intStyle As MsgBoxStyle 'kratame to Style tou Msgbox

        intStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2

        If DataSaved = False Then


            ' Yes lets the close go ahead, discarding unsaved edits; No cancels the close and
            ' keeps the form open.
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), intStyle, PubAppName)
                Case MsgBoxResult.Yes

                    e.Cancel = False

                Case MsgBoxResult.No
                    e.Cancel = True
            End Select


        End If
    End Sub

    Private Sub txtPoso_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPoso.MouseDown
        ' Only a locked amount, set when a receipt is linked, triggers the explanation.
        If txtPoso.Properties.ReadOnly = True Then
            Dim MsgResult As MsgBoxResult
            Dim strMessage As String
            Dim strTitle As String

            'print error message
            strTitle = rm.GetString("CANNOT_CHANGE") 'Cannot change...

            strMessage = rm.GetString("CANNOT_CHANGE_PRICE") & ControlChars.NewLine & ControlChars.NewLine & _
            rm.GetString("PROPOSED_SOLUTION") & ControlChars.NewLine & _
            rm.GetString("CHANGE_RELATED_AMOUNT")

            MsgResult = MsgBox(strMessage, MsgBoxStyle.Information, strTitle)

        End If

    End Sub

    Private Sub NoRelatedParalavi()
        lblParalaviID.ForeColor = Drawing.Color.Gray
        lblParalaviID.Font = New Drawing.Font(lblParalaviID.Font, System.Drawing.FontStyle.Italic)
        lblParalaviID.Text = rm.GetString("NO_RELATED_RECEIPT") '"No Related Receipt"
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            Dim intStyle As MsgBoxStyle

            ' A linked charge cannot be deleted here; for example "-1" becomes -1, which is not
            ' above 0, so deletion continues, while "12" stops it. A non-numeric ID makes CLng
            ' throw, which the Catch below reports.
            If CLng(objOdontotexnitiXrewsi.ParalaviID) > 0 Then
                Dim strMessage As String


                strMessage = rm.GetString("CANNOT_DELETE_CHARGE_REL_RECEIPT") & ControlChars.NewLine & ControlChars.NewLine & _
                rm.GetString("PROPOSED_SOLUTIONS") & ControlChars.NewLine & _
                rm.GetString("SET_CHARGE_TO_ZEO") & ControlChars.NewLine & _
                rm.GetString("2_DELETE_REL_ORDER")

                MsgBox(strMessage, MsgBoxStyle.Information, rm.GetString("DEL_CHARGE"))
                Exit Sub
            End If

            intStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2

            ' DefaultButton2 makes No the default answer, so pressing Enter cancels the delete.
            If MsgBox(rm.GetString("Q_DELETE_CHARGE"), intStyle, rm.GetString("DEL_CHARGE")) = MsgBoxResult.No Then
                Exit Sub
            End If

            objOdontotexnitiXrewsi.Delete(objOdontotexnitiXrewsi.ID)

            ' The caller reloads its charges so the deleted row disappears from its list.
            CallerForm.LoadCharges()


            ' Marked saved before Close so the Closing handler does not ask about unsaved changes.
            DataSaved = True
            Me.Close() 'close form

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub
End Class
