' Edits the doctor and secretary passwords and a flag that turns roles on, using a cRolesData
' object built on PubObjDB. On load, the object's values are copied into the controls. Each
' password is typed twice, and both copies must match before the values go back into the object
' and are saved with ApothikefsiStoixeiwn. The Enabled state of btnSave acts as the
' unsaved-changes flag: any edit turns it on, and a successful save, or the end of loading, turns
' it off. Closing while it is on asks before the form is discarded.
Imports GenLib.modEnums
Imports MainWrk.cRolesData

Public Class frmRoles
    Private cRolesData As MainWrk.cRolesData

    ''' <summary>
    ''' Labels and password boxes are usable only while roles are on. chRoles.CheckedChanged also
    ''' runs HandleAllChanges_TextChanged, so a toggle marks the form as changed.
    ''' </summary>
    Private Sub chRoles_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chRoles.CheckedChanged
        ' Αλλαγή Enable στα πεδία
        If chRoles.Checked = True Then
            Me.Label1.Enabled = True
            Me.Label2.Enabled = True
            Me.Label3.Enabled = True
            Me.Label4.Enabled = True
            Me.Label5.Enabled = True
            Me.Label6.Enabled = True
            Me.txtGrammS1.Enabled = True
            Me.txtGrammS2.Enabled = True
            Me.txtIatrS1.Enabled = True
            Me.txtIatrS2.Enabled = True
        Else
            Me.Label1.Enabled = False
            Me.Label2.Enabled = False
            Me.Label3.Enabled = False
            Me.Label4.Enabled = False
            Me.Label5.Enabled = False
            Me.Label6.Enabled = False
            Me.txtGrammS1.Enabled = False
            Me.txtGrammS2.Enabled = False
            Me.txtIatrS1.Enabled = False
            Me.txtIatrS2.Enabled = False
        End If
    End Sub

    Private Sub frmRoles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Κάνουμε Create το cRolesData
        cRolesData = New MainWrk.cRolesData(PubObjDB)

        Try
            ' Φόρτωση της θέσης της φόρμας
            PubObjFrm.LoadFormPosition(Me)
            'Φορτώνει το Database στο cRolesData 
            cRolesData.LoadRolesData()
            ' Λέμε της φόρμας να πάρει τα δεδομένα από την cRolesData 
            FillfrmRoles()
            ' Δεν επιτρέπει το να ανοίξει με ενεργό το btnSave
            btnSave.Enabled = False

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")

        End Try

    End Sub

    Private Sub FillfrmRoles()
        With cRolesData
            txtIatrS1.Text = .DoctorPass
            ' Both the entry box and its confirm box get the stored value, so an untouched form
            ' passes ValidateFields.
            txtIatrS2.Text = .DoctorPass
            txtGrammS1.Text = .SecretaryPass
            txtGrammS2.Text = .SecretaryPass
            chRoles.Checked = .EnableRoles
        End With
    End Sub

    ''' <summary>
    ''' Each edit to any password box or the checkbox marks the form as having unsaved changes.
    ''' </summary>
    Private Sub HandleAllChanges_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrammS1.TextChanged, txtGrammS2.TextChanged, txtIatrS1.TextChanged, txtIatrS2.TextChanged, chRoles.CheckedChanged
        btnSave.Enabled = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Έλεγχος πεδίων ότι είναι οι ίδιοι Κωδικοί
            If ValidateFields() = Validation.Ok Then
                If chRoles.Checked = True Then
                    ' A newline fills each of the two format arguments. The default button is No,
                    ' and any answer other than Yes stops before saving, so btnSave stays enabled.
                    If MessageBox.Show(String.Format(rm.GetString("MSG_ENERG_ROLWN"), ControlChars.NewLine, ControlChars.NewLine), rm.GetString("ACTIVATE_ROLES"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                        Exit Sub
                    End If
                End If

                ' Aποθήκευση FillObjectRolesData στο cRolesData.
                FillObjectRolesData()
                ' Aποθήκευση Στοιχείων
                cRolesData.ApothikefsiStoixeiwn()
                ' Να γίνει disable
                btnSave.Enabled = False
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")

        End Try
    End Sub

    Private Sub FillObjectRolesData()
        With cRolesData
            ' Only the first box of each pair is copied; ValidateFields has already required it to
            ' equal its confirm box.
            .DoctorPass = txtIatrS1.Text
            .SecretaryPass = txtGrammS1.Text
            .EnableRoles = chRoles.Checked
        End With
    End Sub

    Private Sub frmRoles_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Εικόνα ερωτήματος
        If btnSave.Enabled = True Then
            ' Yes lets the form close and drops the edits; No, the default, cancels the close.
            ' Without unsaved changes the form closes with no prompt.
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MeldeRio")
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub frmRoles_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Να αποθηκευθεί η θέση της φόρμας
        PubObjFrm.SaveFormPosition(Me)
        ' Clears the shared reference to this form instance once it has closed.
        PubFrmRoles = Nothing
    End Sub

    ''' <summary>
    ''' The doctor pair is checked first, so on a double mismatch only the doctor message appears.
    ''' Focus moves to the confirm box of the pair that failed.
    ''' </summary>
    Private Function ValidateFields() As Validation
        If txtIatrS1.Text <> txtIatrS2.Text Then
            ' Αποτυχία. 
            MessageBox.Show(rm.GetString("PASSWORD_NOT_SAME"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtIatrS2.Focus()
            Return Validation.OutOfRange

        ElseIf txtGrammS1.Text <> txtGrammS2.Text Then
            ' Αποτυχία. 
            MessageBox.Show(rm.GetString("PASSWORD_NOT_SAME_SECRETARIAT"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtGrammS2.Focus()
            Return Validation.OutOfRange

        Else
            ' Επιτυχία. 
            Return Validation.Ok

        End If
    End Function

    ''' <summary>
    ''' Stops a typed space from reaching any of the four boxes and beeps instead.
    ''' </summary>
    Private Sub txtGrammS1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGrammS2.KeyPress, txtGrammS1.KeyPress, txtIatrS2.KeyPress, txtIatrS1.KeyPress
        ' Αν πατηθεί το SPACE να ΜΗΝ γράφει

        If e.KeyChar = " " Then
            e.Handled = True
            Beep()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Κλείσιμο της φόρμας
        Me.Close()
    End Sub
End Class
