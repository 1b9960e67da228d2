' Shows and edits the practice's stored details. On load, a cPracticeInfo built over PubObjDB
' reads the data, and its values are copied into the controls. Any edit enables Save, and that
' enabled state also serves as the unsaved-changes flag checked when the form closes. Saving
' validates the branch, copies the controls back into the object, stores it and reloads the shared
' PubPracticeInfo. Closing records the window position and clears PubFrmPractice.
Imports MainWrk
Public Class frmPracticeInfo
    ''' <summary>
    ''' Created on load and used by both the fill and the save paths.
    ''' </summary>
    Dim cPracticeInfo As cPracticeInfo

    Private Sub frmPracticeInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cPracticeInfo = New cPracticeInfo(PubObjDB)
        Try
            PubObjFrm.LoadFormPosition(Me)
            cPracticeInfo.LoadPracticeInfoData()
            FillfrmPractice()
            ' Filling the text boxes raises their TextChanged events, which enable Save, so Save
            ' is disabled again afterwards so that the form opens with no pending changes.
            btnSave.Enabled = False

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the four phone captions from resource strings; FillfrmPractice sets the same labels to
    ''' the stored PerTil captions.
    ''' </summary>
    Sub InitControlValues()
        lblPerTil1.Text = rm.GetString("OIKIAS")
        lblPerTil2.Text = rm.GetString("ERGASIAS")
        lblPerTil3.Text = rm.GetString("KINITO")
        lblPerTil4.Text = rm.GetString("FAX")
    End Sub

    Private Sub FillfrmPractice()
        With cPracticeInfo
            txtOnoma.Text = .Onoma
            txtEponimo.Text = .Eponimo
            txtEidikotita.Text = .Eidikotita
            txtDieftinsi.Text = .Dieftinsi
            txtNomosPerioxi.Text = .NomosPerioxi
            txtPoli.Text = .Poli
            txtTK.Text = .TK
            txtLogariasmosTrapezas.Text = .LogariasmosTrapezas
            txtTrapeza.Text = .Trapeza
            ' The phone captions are stored per practice, so both the label text and its menu
            ' click count as edits.
            lblPerTil1.Text = .PerTil1
            lblPerTil2.Text = .PerTil2
            lblPerTil3.Text = .PerTil3
            lblPerTil4.Text = .PerTil4
            txtTil1.Text = .Til1
            txtTil2.Text = .Til2
            txtTil3.Text = .Til3
            txtTil4.Text = .Til4
            txtEMail.Text = .EMail
            txtIstoselida.Text = .Istoselida
            txtAlla.Text = .Alla
            txtNotes.Text = .Simioseis
            txtAFM.Text = .AFM
            ' Shown as text; on save it must parse back as a whole number.
            txtBranch.Text = .Branch.ToString
        End With
    End Sub


    ''' <summary>
    ''' One handler marks the form as changed for every editable field, including the caption
    ''' labels.
    ''' </summary>
    Private Sub HandleAllChanges_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtOnoma.TextChanged, _
        txtOnoma.TextChanged, _
        txtEponimo.TextChanged, _
        txtEidikotita.TextChanged, _
        txtDieftinsi.TextChanged, _
        txtNomosPerioxi.TextChanged, _
        txtPoli.TextChanged, _
        txtTK.TextChanged, _
        txtLogariasmosTrapezas.TextChanged, _
        txtLogariasmosTrapezas.TextChanged, _
        txtTrapeza.TextChanged, _
        lblPerTil1.MenuClick1, _
        lblPerTil2.MenuClick1, _
        lblPerTil3.MenuClick1, _
        lblPerTil4.MenuClick1, _
        lblPerTil1.TextChanged, _
        lblPerTil2.TextChanged, _
        lblPerTil3.TextChanged, _
        lblPerTil4.TextChanged, _
        txtTil1.TextChanged, _
        txtTil2.TextChanged, _
        txtTil3.TextChanged, _
        txtTil4.TextChanged, _
        txtEMail.TextChanged, _
        txtIstoselida.TextChanged, _
        txtAlla.TextChanged, _
        txtNotes.TextChanged, _
        txtAFM.TextChanged, _
        txtBranch.TextChanged

        btnSave.Enabled = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Copying, storing and reloading run only when validation returns OK, and in that
            ' order, so the stored values come from the current controls.
            If ValidateFields() = 0 Then
                FillObjectPracticeInfo()
                cPracticeInfo.ApothikefsiStoixeiwn()
                ' PubPracticeInfo is a separate instance, so it is reloaded to pick up what was
                ' just stored.
                PubPracticeInfo.LoadPracticeInfoData()
                ' Reached only when every step succeeds; after an exception Save stays enabled, so
                ' closing still prompts.
                btnSave.Enabled = False
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only the branch is checked; every other field is stored as typed, empty included. On error a
    ''' warning is shown and focus moves to the branch box.
    ''' </summary>
    Private Function ValidateFields() As GenLib.modEnums.Validation
        ' An empty branch fails IsNumeric, and a fraction such as "2.5" fails the whole-number
        ' test. IsNumeric still passes values such as "3000000000".
        If Not IsNumeric(txtBranch.Text) OrElse CDbl(txtBranch.Text) <> Math.Truncate(CDbl(txtBranch.Text)) Then
            MessageBox.Show(rm.GetString("PLEASE_ENTER_PRACTICE_BRANCH"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtBranch.Focus()
            Return GenLib.modEnums.Validation.ValidationError
        End If

        Return GenLib.modEnums.Validation.ValidationOK
    End Function

    Private Sub FillObjectPracticeInfo()
        With cPracticeInfo
            .Onoma = txtOnoma.Text
            .Eponimo = txtEponimo.Text
            .Eidikotita = txtEidikotita.Text
            .Dieftinsi = txtDieftinsi.Text
            .NomosPerioxi = txtNomosPerioxi.Text
            .Poli = txtPoli.Text
            .TK = txtTK.Text
            .LogariasmosTrapezas = txtLogariasmosTrapezas.Text
            .Trapeza = txtTrapeza.Text
            .PerTil1 = lblPerTil1.Text
            .PerTil2 = lblPerTil2.Text
            .PerTil3 = lblPerTil3.Text
            .PerTil4 = lblPerTil4.Text
            .Til1 = txtTil1.Text
            .Til2 = txtTil2.Text
            .Til3 = txtTil3.Text
            .Til4 = txtTil4.Text
            .EMail = txtEMail.Text
            .Istoselida = txtIstoselida.Text
            .Alla = txtAlla.Text
            .Simioseis = txtNotes.Text
            .AFM = txtAFM.Text
            ' A value outside the Integer range throws OverflowException, which the Save handler
            ' reports, and nothing is stored.
            .Branch = CInt(txtBranch.Text)
        End With
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub frmPracticeInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
        Me.Closing

        ' &H100 makes the second button, No, the default.
        Const vbDefButton2 As MsgBoxStyle = &H100

        Dim MsgBoxStyle As MsgBoxStyle
        MsgBoxStyle = vbYesNo Or vbQuestion Or vbDefButton2

        ' Prompts only while Save is enabled, meaning there are edits since load or since the last
        ' successful save.
        If btnSave.Enabled Then
            ' No keeps the form open and Yes lets it close; neither answer saves anything here.
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), MsgBoxStyle, PubAppName)
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If
    End Sub
    Private Sub frmPracticeInfo_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        ' Stores the window position for the next load, then clears the shared reference to this
        ' form.
        PubObjFrm.SaveFormPosition(Me)
        PubFrmPractice = Nothing
    End Sub
End Class
