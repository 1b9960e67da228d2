' Holds the patient record side of the patient form. Input is checked by ValidateStoixeia and
' copied into objAsthenis by FillObjAstheni. The record is then saved through Prosthiki for a new
' record or Metavoli for an edit, and removed by DiagrafiAstheniKaiSxetikwnEgrafwn after an
' invoice check. LoadPatient and FillFormWithObjectData copy the data the other way, into the
' controls. The NewRecord and DataSaved flags drive the Save and Delete buttons, and every edit
' handled by _DataChanged_ clears DataSaved. LoadCboAsfalistikaTameia must fill its combo before a
' record is loaded or NewRecord is set, because both rely on its items. After a save or delete,
' the open patient list, recalls and appointments forms are refreshed.
Imports MainWrk

Partial Public Class frmAsthenis
    Inherits System.Windows.Forms.Form
    Implements IRecalls, IChargesAndPatientTreatment, IPayments, ITreatmentWork, IRandevou

#Region "PROPERTIES"
    ''' <summary>
    ''' Setting True prepares a blank record. The combo resets fire _DataChanged_, which enables
    ''' Save, so the flags and Save are set again after them. mvarDataSaved is written directly
    ''' because the DataSaved setter would set NewRecord back to False. Setting False only updates
    ''' the age box colour.
    ''' </summary>
    Public Property NewRecord() As Boolean
        Get
            Return mvarNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mvarNewRecord = Value
            If Value = True Then
                btnDelete.Enabled = False
                cboAsfalistikoTameio.SelectedIndex = 0
                cboFylo.SelectedIndex = 0
                mvarDataSaved = True
                btnSave.Enabled = False

                UpdateFormTitle()
            End If

            ' Runs in both branches, so the age box always takes the birth-date box background.
            txtHlikiaAstheni.BackColor = txtGenisi.BackColor

        End Set
    End Property
#End Region

    ''' <summary>
    ''' Checks run in order and stop at the first failure. Each failure switches to the tab holding
    ''' the faulty control, shows a message and focuses that control. Both recall fields accept 0 to
    ''' 10000 inclusive, so 10000 passes and 10001 fails.
    ''' </summary>
    Private Function ValidateStoixeia() As GenLib.modEnums.Validation
        ' Saving fails only when both names are blank; either one on its own is enough.
        If LookUpOnoma.Text.Trim = "" And LookUpEponimo.Text.Trim = "" Then
            TabControl1.SelectedIndex = 0
            MsgBox(rm.GetString("PLS_ENTER_PAT_NAME"), MsgBoxStyle.Exclamation, rm.GetString("CANNOT_SAVE"))
            LookUpOnoma.Focus()
            Return GenLib.modEnums.Validation.NotValid
        End If

        ' An empty birth date is allowed and skips the date checks.
        If txtGenisi.Text <> "" Then
            If Not IsDate(txtGenisi.Text) Then
                TabControl1.SelectedIndex = 0
                MsgBox(rm.GetString("PLS_ENTER_VALID_BIRTH_DATE"), MsgBoxStyle.Exclamation, _
                rm.GetString("CANNOT_SAVE"))
                txtGenisi.Focus()
                Return GenLib.modEnums.Validation.NotValid
            ElseIf CDate(txtGenisi.Text) > Now Then
                TabControl1.SelectedIndex = 0
                MsgBox(rm.GetString("BIRTH_DATE_LESS_THAT_TODAY"), MsgBoxStyle.Exclamation, _
                rm.GetString("CANNOT_SAVE"))
                txtGenisi.Focus()
                Return GenLib.modEnums.Validation.NotValid
            End If
        End If

        ' IsNumeric reads the text but the range check reads Value; blank or non-numeric text
        ' fails through the Else branch.
        If IsNumeric(NumRecallDays.Text) Then
            If Convert.ToInt32(NumRecallDays.Value) < 0 Or _
                Convert.ToInt32(NumRecallDays.Value) > 10000 Then
                TabControl1.SelectedIndex = 1
                MsgBox(rm.GetString("PLS_ENTER_RECALL_DAYS"), MsgBoxStyle.Exclamation, _
                                                               rm.GetString("CANNOT_SAVE"))
                NumRecallDays.Focus()
                Return GenLib.modEnums.Validation.NotValid
            End If
        Else
            TabControl1.SelectedIndex = 1
            MsgBox(rm.GetString("PLS_ENTER_RECALL_DAYS"), MsgBoxStyle.Exclamation, _
                                                           rm.GetString("CANNOT_SAVE"))
            NumRecallDays.Focus()
            Return GenLib.modEnums.Validation.NotValid
        End If


        ' Applies the same range and message to the payment recall days.
        If IsNumeric(NumPaymentRecallDays.Text) Then
            If Convert.ToInt32(NumPaymentRecallDays.Value) < 0 Or _
                Convert.ToInt32(NumPaymentRecallDays.Value) > 10000 Then
                TabControl1.SelectedIndex = 1
                MsgBox(rm.GetString("PLS_ENTER_RECALL_DAYS"), MsgBoxStyle.Exclamation, _
                                                               rm.GetString("CANNOT_SAVE"))
                NumPaymentRecallDays.Focus()
                Return GenLib.modEnums.Validation.NotValid
            End If
        Else
            TabControl1.SelectedIndex = 1
            MsgBox(rm.GetString("PLS_ENTER_RECALL_DAYS"), MsgBoxStyle.Exclamation, _
                                                           rm.GetString("CANNOT_SAVE"))
            NumPaymentRecallDays.Focus()
            Return GenLib.modEnums.Validation.NotValid
        End If

        Return GenLib.modEnums.Validation.Valid
    End Function

    ''' <summary>
    ''' When a caller is set, a successful save hands the patient back to it and closes the form.
    ''' </summary>
    Public Property CallerReturnPatient As IEpilogiAstheni

    ''' <summary>
    ''' Validate, copy the controls into the object, add or update, then refresh the dependent
    ''' forms. An early Exit Sub inside the Try still runs Finally, so the cursor is always
    ''' restored.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            If ValidateStoixeia() = GenLib.modEnums.Validation.NotValid Then Exit Sub

            ' Must run before Prosthiki or Metavoli, which work on the object's properties, not on
            ' the controls.
            FillObjAstheni(objAsthenis)

            ' NewRecord is read here, before DataSaved = True runs, because that setter clears
            ' NewRecord.
            If NewRecord Then
                'Patient is New
                Call objAsthenis.Prosthiki()
                ' Disables Save, enables Delete and clears NewRecord, so later saves take the
                ' Metavoli branch.
                DataSaved = True
                SendChanges()

                If Not PubFrmLstAstheneis Is Nothing Then
                    ' Selects the list row using the ID objAsthenis holds after Prosthiki returns.
                    Call PubFrmLstAstheneis.CtlListAstheneis1.SelectRowByPatientID(CInt(objAsthenis.ID))
                End If
            Else
                'We are in Edit mode
                Call objAsthenis.Metavoli()

                ' Reloads the scheduler's appointments. If the scheduler shows this same patient,
                ' it swaps in the edited object so the new details appear there.
                If Not PubFrmAsthenisRandevou Is Nothing Then
                    PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.Appointments, True, False)
                    If PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis IsNot Nothing Then
                        If PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis.ID = objAsthenis.ID Then
                            PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis = objAsthenis
                        End If
                    End If
                End If

                DataSaved = True
                SendChanges()
            End If

            ' Medical alerts are redrawn only when the history control reports that it saved.
            If CtlIstorikoAstheni1.Save() = True Then
                Call DisplayMedicalAlerts()
            End If

            ' Runs after NewRecord is cleared, so SetfrmCaption receives False and shows the edit
            ' title rather than the add-new title.
            UpdateFormTitle()

            If PubFrmRecalls IsNot Nothing Then
                PubFrmRecalls.UpdateGridData(False)
            End If

            If Not CallerReturnPatient Is Nothing Then
                CallerReturnPatient.EpilegmenosAsthenis(Source.Asthenis) = objAsthenis
                Me.Close()
            End If
        Catch ex As Exception
            ' Any failure is shown to the user and the form stays open with its current flags.
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' ByRef on a class reference lets the method replace the object, though it only sets
    ''' properties here. For a new record the two view checkboxes and the EpilegmenosFragmos
    ''' selection are first reset from the Settings config. The defaults are True, False and 0, so
    ''' what the user chose beforehand is replaced.
    ''' </summary>
    Private Sub FillObjAstheni(ByRef objAsthenis As cAsthenis)

        If NewRecord Then
            'Patient is New
            'Initialize settings from the treatment base 
            'in subpage of treatment work and perio for new patients
            chShowTreatmentWorks.Checked = PubObjNINI.Configs.Item("Settings").GetBoolean("ShowTreatmentWokrsForNewPatient", True)
            chShowPerio.Checked = PubObjNINI.Configs("Settings").GetBoolean("ShowPerioForNewPatient", False)

            ' in subpage of treatment work and perio for new patients by default the epilegmenos fragmos
            'comes from default preferences "Fragmos Theonos" but can be changed afterwards.
            objTreat.EpilegmenosFragmos = PubObjNINI.Configs("Settings").GetInt("EpilogiFragmou", 0)
        End If

        With objAsthenis
            .Onoma = LookUpOnoma.Text
            .Eponimo = LookUpEponimo.Text
            .Dieftinsi = LookUpDieftinsi.Text
            .EMail = txtEmail.Text
            .Epagelma = LookUpEpagelma.Text
            ' Assumes the gender combo has a selected item; the NewRecord setter selects index 0.
            .Fylo = CType(cboFylo.SelectedItem, cFylo).Fylo
            .Genisi = txtGenisi.Text
            If NewRecord Then
                ' The registration date is set only once, when the record is created, as today's
                ' date without the time in string form.
                .ImerominiaKataxorisis = CStr(Date.Now.Date)
            End If

            .Istoselida = txtIstoselida.Text
            .NomosPerioxi = LookUpNomosPerioxi.Text
            .Patronimo = LookUpPatronimo.Text
            .Mitronimo = LookUpMitronimo.Text
            .PerTil1 = lblPerTil1.Text
            .PerTil2 = lblPerTil2.Text
            .PerTil3 = lblPerTil3.Text
            .PerTil4 = lblPerTil4.Text
            .Poli = LookUpPoli.Text
            .Sistisas = LookUpSistisas.Text
            .Taftotita = txtTaftotita.Text
            .AsfalistikoTameioID = CType(cboAsfalistikoTameio.SelectedItem, cAsfalistikoTameio).ID
            .Til1 = txtTil1.Text
            .Til2 = txtTil2.Text
            .Til3 = txtTil3.Text
            .Til4 = txtTil4.Text
            .TK = LookUpTK.Text
            .Simioseis = txtSimioseis.Text
            .Remind = Me.ChRecall.Checked
            ' The recall day counts are stored from the editor text, which ValidateStoixeia has
            ' already checked.
            .RemindDays = Me.NumRecallDays.Text

            .PaymentRemind = Me.chPaymentRecall.Checked
            .PaymentRemindDays = Me.NumPaymentRecallDays.Text

            .AFM = txtAFM.Text
            .Photo = CtlPicPatient.picDocument.Image
            .ShowTreatmentWorks = chShowTreatmentWorks.Checked
            .ShowPerio = chShowPerio.Checked
            .EpilegmenosFragmos = objTreat.EpilegmenosFragmos
            ' Assumes a provider is selected in cboTheraponIatros.
            .TheraponIatros = CInt(DirectCast(cboTheraponIatros.SelectedItem, GenLib.cGeneralObject).Id)

            .AMKA = txtAMKA.Text

        End With

        flagAsthenisObjectLoaded = True
    End Sub

    ''' <summary>
    ''' Copies objAsthenis into the controls. flagAsthenisObjectLoaded stays False while this runs
    ''' and is restored in Finally, even if an exception occurs. Each control change still fires
    ''' _DataChanged_, so callers set DataSaved afterwards.
    ''' </summary>
    Private Sub FillFormWithObjectData()
        Dim objAsfalaso As Object

        Try
            flagAsthenisObjectLoaded = False
            With objAsthenis
                txtEmail.Text = .EMail
                cboFylo.Text = Me.GetFyloText()
                txtGenisi.Text = .Genisi
                txtIstoselida.Text = .Istoselida
                lblPerTil1.Text = .PerTil1
                lblPerTil2.Text = .PerTil2
                lblPerTil3.Text = .PerTil3
                lblPerTil4.Text = .PerTil4
                txtTaftotita.Text = .Taftotita
                txtTil1.Text = .Til1
                txtTil2.Text = .Til2
                txtTil3.Text = .Til3
                txtTil4.Text = .Til4
                txtSimioseis.Text = .Simioseis
                ChRecall.Checked = .Remind
                NumRecallDays.Text = .RemindDays

                chPaymentRecall.Checked = .PaymentRemind
                NumPaymentRecallDays.Text = .PaymentRemindDays

                txtAFM.Text = .AFM
                txtAMKA.Text = .AMKA
                CtlPicPatient.picDocument.Image = .Photo
                chShowTreatmentWorks.Checked = .ShowTreatmentWorks
                chShowPerio.Checked = .ShowPerio
                objTreat.EpilegmenosFragmos = .EpilegmenosFragmos

                ' Each lookup editor is prepared by InitLookUpEditor with the stored value before
                ' its EditValue is set; keep this pairing when adding lookups.
                LookUpEponimo.Invalidate()
                Call InitLookUpEditor(LookUpEponimo, .Eponimo)
                LookUpEponimo.EditValue = .Eponimo
                LookUpOnoma.Invalidate()
                Call InitLookUpEditor(LookUpOnoma, .Onoma)
                LookUpOnoma.EditValue = .Onoma
                Call InitLookUpEditor(LookUpPatronimo, .Patronimo)
                LookUpPatronimo.EditValue = .Patronimo
                Call InitLookUpEditor(LookUpMitronimo, .Mitronimo)
                LookUpMitronimo.EditValue = .Mitronimo
                Call InitLookUpEditor(LookUpDieftinsi, .Dieftinsi)
                LookUpDieftinsi.EditValue = .Dieftinsi
                Call InitLookUpEditor(LookUpNomosPerioxi, .NomosPerioxi)
                LookUpNomosPerioxi.EditValue = .NomosPerioxi
                Call InitLookUpEditor(LookUpPoli, .Poli)
                LookUpPoli.EditValue = .Poli
                Call InitLookUpEditor(LookUpTK, .TK)
                LookUpTK.EditValue = .TK
                Call InitLookUpEditor(LookUpEpagelma, .Epagelma)
                LookUpEpagelma.EditValue = .Epagelma
                Call InitLookUpEditor(LookUpSistisas, .Sistisas)
                LookUpSistisas.EditValue = .Sistisas

                modPublicMethods.SelectItemInCombo(.TheraponIatros, cboTheraponIatros)

                ' Linear search by ID. If no item matches, the current selection is left
                ' unchanged. Items must already be loaded by LoadCboAsfalistikaTameia.
                For Each objAsfalaso In cboAsfalistikoTameio.Items
                    If CType(objAsfalaso, cAsfalistikoTameio).ID = objAsthenis.AsfalistikoTameioID Then
                        cboAsfalistikoTameio.SelectedItem = objAsfalaso
                        Exit For
                    End If
                Next

            End With
        Catch ex As Exception
            Throw ex
        Finally
            flagAsthenisObjectLoaded = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets the phone labels and the recall defaults. If the config keys are missing, both recalls
    ''' are off and both day counts are 180.
    ''' </summary>
    Public Sub InitControlValues()

        lblPerTil1.Text = rm.GetString("OIKIAS")
        lblPerTil2.Text = rm.GetString("ERGASIAS")
        lblPerTil3.Text = rm.GetString("KINITO")
        lblPerTil4.Text = rm.GetString("FAX")

        Me.ChRecall.Checked = PubObjNINI.Configs("Settings").GetBoolean("AppointmentsRecall", False)
        Me.NumRecallDays.EditValue = PubObjNINI.Configs("Settings").GetInt("AppointmentsRecallDays", 180)

        Me.chPaymentRecall.Checked = PubObjNINI.Configs("Settings").GetBoolean("PaymentsRecall", False)
        Me.NumPaymentRecallDays.EditValue = PubObjNINI.Configs("Settings").GetInt("PaymentsRecallDays", 180)
    End Sub

    ''' <summary>
    ''' Index 0 is always the sentinel item with ID "0", which the NewRecord setter selects. Items
    ''' is not cleared, so each call appends another full set.
    ''' </summary>
    Public Sub LoadCboAsfalistikaTameia()

        Dim objAsfalistikaTameiaCollection As New cAsfalistikaTameiaCollection
        Dim objAsfalistikaTameia As New cAsfalistikoTameio
        Dim objAsf As New cAsfalistikoTameio

        objAsfalistikaTameiaCollection.oDB = PubObjDB

        'Loading the collection
        Call objAsfalistikaTameiaCollection.LoadAsfalistikaTameiaInCollection()

        objAsf.Description = rm.GetString("WITHOUT_SELECTION")
        ' A patient whose AsfalistikoTameioID equals "0" matches this sentinel in
        ' FillFormWithObjectData.
        objAsf.ID = "0"

        ' BeginUpdate and EndUpdate group the additions into one repaint.
        cboAsfalistikoTameio.BeginUpdate()
        'First Adding the without selection
        cboAsfalistikoTameio.Items.Add(objAsf)

        'Now populating the combo from the collection
        For Each objAsfalistikaTameia In objAsfalistikaTameiaCollection
            cboAsfalistikoTameio.Items.Add(objAsfalistikaTameia)
        Next
        cboAsfalistikoTameio.EndUpdate()
    End Sub

    ''' <summary>
    ''' Fetches the record, shows alerts, publishes the patient through PubEpilegmenosAsthenis, then
    ''' fills the form. DataSaved = True comes last because filling the controls fires
    ''' _DataChanged_. Setting it last disables Save, enables Delete and clears NewRecord.
    ''' </summary>
    Public Sub LoadPatient(ByVal strPatientID As String)
        Try
            Call objAsthenis.LipsiStixeiwn(strPatientID)
            Call DisplayMedicalAlerts()
            PubEpilegmenosAsthenis = objAsthenis
            Call FillFormWithObjectData()
            DataSaved = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing unless the active role allows the medical history. Otherwise it passes the
    ''' patient ID and the Visible states of the four history labels to CheckMedicalHistory.
    ''' </summary>
    Private Sub DisplayMedicalAlerts()
        If PubActiveUserRole.DisplayMedicalHistory Then
            objAsthenis.CheckMedicalHistory(
                objAsthenis.ID,
                lblIatrikoIstoriko.Visible,
                lblOdontIstoriko.Visible,
                lblPeriodontIstoriko.Visible,
                lblPeriemfyIstoriko.Visible)
        End If
    End Sub

    ''' <summary>
    ''' True disables Save, enables Delete and ends new-record mode; False only enables Save.
    ''' </summary>
    Private Property DataSaved() As Boolean
        Get
            Return mvarDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mvarDataSaved = Value
            If Value = True Then
                btnSave.Enabled = False
                btnDelete.Enabled = True
                Me.NewRecord = False
            Else
                btnSave.Enabled = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' A patient with a related invoice cannot be deleted, and the invoice date is formatted into
    ''' the message. Otherwise the user confirms a list of the related data that will be removed. On
    ''' Yes the record is deleted and the list, recalls and scheduler are refreshed.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click

        Dim RelatedInvoiceDate As Nullable(Of Date)
        Try
            Cursor.Current = Cursors.WaitCursor
            RelatedInvoiceDate = cAsthenis.HasRelatedInvoice(objAsthenis.ID, objAsthenis.objDB)
            If RelatedInvoiceDate.HasValue Then
                ' The nullable date is the only format argument, so the message shows the date of
                ' the related invoice.
                MessageBox.Show(String.Format(rm.GetString("CANNOT_DELETE_PATIENT_RELATED_INVOICE"), RelatedInvoiceDate), _
                                rm.GetString("CANNOT_DELETE"),
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If MessageBox.Show(rm.GetString("Q_SURE_DELETE_PATIENT") & ControlChars.NewLine & ControlChars.NewLine & _
                               rm.GetString("DELETE_PATIENT_AND_RELATED") & ControlChars.NewLine & _
                               rm.GetString("1_APPOINTMENTS") & ControlChars.NewLine & _
                               rm.GetString("2_RECALLS") & ControlChars.NewLine & _
                               rm.GetString("3_CHARGES") & ControlChars.NewLine & _
                               rm.GetString("4_PAYMENTS") & ControlChars.NewLine & _
                               rm.GetString("5_PATIENT_TREATMENT") & ControlChars.NewLine & _
                               rm.GetString("IMAGES_6"), rm.GetString("DELETE_PATIENT") & objAsthenis.Onoma & " " & objAsthenis.Eponimo, _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

                Call objAsthenis.DiagrafiAstheniKaiSxetikwnEgrafwn(objAsthenis.ID)
                SendChanges()

                If PubFrmRecalls IsNot Nothing Then
                    PubFrmRecalls.UpdateGridData(False)
                End If

                If Not PubFrmAsthenisRandevou Is Nothing Then
                    PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.Appointments, True, False)
                    If PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis IsNot Nothing Then
                        ' Only the scheduler's selection of this same patient is cleared; any
                        ' other selected patient is left alone.
                        If PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis.ID = objAsthenis.ID Then
                            PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis = Nothing 'Τώρα δεν υπάρχει αυτός ο ασθενής
                        End If
                    End If
                End If

                ' Written through the field, which bypasses the DataSaved setter, so the buttons
                ' and NewRecord stay unchanged while the form closes.
                mvarDataSaved = True
                Me.Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Year shortcut: a number strictly between 1900 and 2079 becomes 1 January of that year. For
    ''' example, 1975 becomes the short-date text for 1/1/1975. A value such as 1975.5 passes the
    ''' range check and CInt rounds it to 1976.
    ''' </summary>
    Private Sub txtGenisi_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtGenisi.LostFocus
        If IsNumeric(txtGenisi.Text) Then
            If CDec(txtGenisi.Text) > 1900 And CDec(txtGenisi.Text) < 2079 Then
                txtGenisi.Text = New Date(CInt(txtGenisi.Text), 1, 1).ToShortDateString
            End If
        End If
    End Sub

    Private Sub CtlPicPatient_FilesAdded(ByVal NewFileInfo As List(Of cFileInfo)) Handles CtlPicPatient.FilesAdded
        ' Each batch of added files triggers ProsthikiEikonas.
        Call ProsthikiEikonas()
    End Sub

    Private Sub cboTheraponIatros_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboTheraponIatros.ButtonClick
        ' Only the Plus button opens the new-provider dialog; other buttons do nothing here.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Plus Then
            modPublicMethods.AddNewProvider2(Me, True)
        End If
    End Sub

    ''' <summary>
    ''' Any edit, including changes made in code by the loaders, marks the record unsaved and
    ''' enables Save.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As EventArgs) _
          Handles CtlPicPatient.BitmapChanged, _
          LookUpEponimo.TextChanged, LookUpOnoma.TextChanged, LookUpPatronimo.TextChanged, _
          LookUpDieftinsi.TextChanged, LookUpNomosPerioxi.TextChanged, LookUpPoli.TextChanged, _
          LookUpTK.TextChanged, LookUpEpagelma.TextChanged, LookUpSistisas.TextChanged, LookUpMitronimo.TextChanged, _
          cboTheraponIatros.SelectedIndexChanged, _
          txtAMKA.TextChanged, txtAFM.TextChanged, _
          txtTaftotita.TextChanged, txtIstoselida.TextChanged, txtEmail.TextChanged, _
          txtGenisi.TextChanged, _
          txtTil1.TextChanged, txtTil2.TextChanged, txtTil3.TextChanged, txtTil4.TextChanged, _
          lblPerTil1.TextChanged, lblPerTil2.TextChanged, lblPerTil3.TextChanged, lblPerTil4.TextChanged, _
          cboAsfalistikoTameio.SelectedIndexChanged, cboFylo.SelectedIndexChanged, _
          ChRecall.CheckedChanged, NumRecallDays.TextChanged, NumPaymentRecallDays.TextChanged, _
          chPaymentRecall.CheckedChanged, _
        chShowTreatmentWorks.CheckedChanged, chShowPerio.CheckedChanged, txtSimioseis.TextChanged
        Me.DataSaved = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Caption order follows the StoixeiaAstheni setting. With 1, the default, it is Eponimo then
    ''' Onoma; any other value reverses them. NewRecord chooses between the add-new and edit titles,
    ''' and errors are shown rather than thrown.
    ''' </summary>
    Private Sub UpdateFormTitle()
        Try
            If Not ofrmTitle Is Nothing Then

                Select Case PubObjNINI.Configs("Settings").GetInt("StoixeiaAstheni", 1)
                    Case 1
                        ofrmTitle.SetfrmCaption(Me,
                                             CStr(LookUpEponimo.EditValue) & " " & CStr(LookUpOnoma.EditValue), _
                                             rm.GetString("FRM_PATIENT_ADDNEW_TITLE"), _
                                             rm.GetString("FRM_PATIENT_TITLE"), _
                                             NewRecord)
                    Case Else
                        ofrmTitle.SetfrmCaption(Me,
                                             CStr(LookUpOnoma.EditValue) & " " & CStr(LookUpEponimo.EditValue), _
                                             rm.GetString("FRM_PATIENT_ADDNEW_TITLE"), _
                                             rm.GetString("FRM_PATIENT_TITLE"), _
                                             NewRecord)
                End Select
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Exposes the loaded patient's ID to ITreatmentWork users.
    ''' </summary>
    Public ReadOnly Property frmPatientID() As String Implements ITreatmentWork.frmPatientID
        Get
            Return objAsthenis.ID
        End Get
    End Property
    ''' <summary>
    ''' Refreshes the open patient list, if there is one, after an add, edit or delete.
    ''' </summary>
    Private Sub SendChanges()
        If PubFrmLstAstheneis IsNot Nothing Then
            PubFrmLstAstheneis.UpdateGridData(False)
        End If
    End Sub

End Class
