' A dialog for creating, editing or deleting one patient appointment (cAstheniRandevou) and
' keeping the schedule form PubFrmAsthenisRandevou and any open frmAsthenis windows in step with
' it. The opener sets CallerForm, which locks the caller's appointments until the dialog closes,
' then Randevou, Appointment and NewRecord, and for an existing record calls
' FillFormWithObjectData to load the controls. Saving validates the fields, copies control values
' into the object with FillObjectWithData, stores it with Insert or Modify, then mirrors the
' change into the calendar and reloads appointment lists. The DataSaved flag is cleared by any
' control change, and it drives both the Save button and the unsaved-changes prompt on closing.
Imports MainWrk
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
imports DevExpress.XtraEditors.ViewInfo

Public Class frmAstheniRandevouDialog
    Implements IEpilogiAstheni

    ''' <summary>
    ''' Set through CallerForm, which sets its RandevouLocked to True; the Closed handler sets it
    ''' back to False.
    ''' </summary>
    Private m_IRandevou As IRandevou
    ''' <summary>
    ''' Nothing means no patient is chosen, which ValidateFields accepts only for the Note and
    ''' Outlook statuses.
    ''' </summary>
    Private m_EpilegmenosAsthenis As cAsthenis

    Private m_blnNewRecord As Boolean
    ''' <summary>
    ''' True when there is nothing left to save; the DataSaved setter keeps btnSave's enabled state
    ''' matched to it.
    ''' </summary>
    Private m_blnDataSaved As Boolean

    Private m_Randevou As New cAstheniRandevou
    ''' <summary>
    ''' The existing calendar entry, passed to InsertAppointmentInCalendar on modify so that entry
    ''' is updated rather than a new one added.
    ''' </summary>
    Private m_Appointment As Infragistics.Win.UltraWinSchedule.Appointment


    Public Sub New()
        InitializeComponent()

        ' The status items are loaded first so that the NewRecord setter can later default to
        ' index 0, which is Pending.
        LoadKatastaseisRandevouStoCombo()

        Me.txtOnomateponimo.Properties.Buttons(0).ToolTip = rm.Getstring("REMOVE_DEFAULT")

        LoadProvidersInCombo(cboProvider)
    End Sub

    Property Randevou() As cAstheniRandevou
        Get
            Randevou = m_Randevou
        End Get
        Set(ByVal Value As cAstheniRandevou)
            Me.m_Randevou = Value
            ' Passes the appointment's start to ChangeProviderDescription for the provider combo;
            ' CDate throws unless Enarksi already holds a date string, so the object needs a start
            ' time before it is assigned.
            ChangeProviderDescription(cboProvider, CDate(Me.Randevou.Enarksi))
        End Set
    End Property

    Property Appointment() As Infragistics.Win.UltraWinSchedule.Appointment
        Get
            Appointment = m_Appointment
        End Get
        Set(ByVal Value As Infragistics.Win.UltraWinSchedule.Appointment)
            Me.m_Appointment = Value
        End Set
    End Property

    ''' <summary>
    ''' intCaller is accepted but neither accessor uses it.
    ''' </summary>
    Property EpilegmenosAsthenis(Optional ByVal intCaller As Integer = 0) As cAsthenis
        Get
            EpilegmenosAsthenis = m_EpilegmenosAsthenis
        End Get
        Set(ByVal Value As cAsthenis)
            m_EpilegmenosAsthenis = Value

            Try
                If Not Value Is Nothing Then
                    ' Changing this text fires _DataChanged_, which sets DataSaved to False and so
                    ' also enables btnSave; clearing the patient therefore leaves Save enabled as
                    ' well.
                    Me.txtOnomateponimo.Text = m_EpilegmenosAsthenis.Onoma + " " + m_EpilegmenosAsthenis.Eponimo
                    Me.btnSave.Enabled = True
                Else
                    Me.txtOnomateponimo.Text = rm.Getstring("CLICK_HERE_SELECT_PATIENT")
                End If

            Catch ex As Exception
                PubObjErr.ShowBadError(ex, "")
            End Try
        End Set

    End Property

    ''' <summary>
    ''' After a Yes answer, deletes the record, removes its calendar entry with AppointmentAdded
    ''' events switched off around the removal, reloads every open frmAsthenis, and closes.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MessageBox.Show(rm.Getstring("Q_DEL_APPOINT_SURE"), rm.Getstring("DEL_APPOINT"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                Me.Randevou.Delete(Me.Randevou.ID, True)

                If Not PubFrmAsthenisRandevou Is Nothing Then
                    PubFrmAsthenisRandevou.UltraCalendarInfo1.EventManager.SetEnabled(Infragistics.Win.UltraWinSchedule.CalendarInfoEventIds.AppointmentAdded, False)
                    PubFrmAsthenisRandevou.UltraCalendarInfo1.Appointments.Remove(PubFrmAsthenisRandevou.GetAppointmentFromID(Me.Randevou))
                    PubFrmAsthenisRandevou.UltraCalendarInfo1.EventManager.SetEnabled(Infragistics.Win.UltraWinSchedule.CalendarInfoEventIds.AppointmentAdded, True)
                End If

                Dim i As Form
                Dim strName As String = "frmAsthenis"
                For Each i In PubFormsCollection
                    If i.Name = strName Then
                        CType(i, frmAsthenis).LoadRandevou(True)
                    End If
                Next

                ' Marking as saved turns NewRecord off and stops the Closing handler from asking
                ' about unsaved changes.
                Me.DataSaved = True

                Me.Close()
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Steps run in a fixed order: validate, copy the controls into Randevou, write to the
    ''' database, then update the calendar and patient windows, save the auto-status default, and
    ''' close.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            If ValidateFields() = GenLib.modEnums.Validation.ValidationFailed Then
                ' Leaving here still runs the Finally block, which re-enables calendar events and
                ' restores the cursor.
                Exit Sub
            End If

            Call Me.FillObjectWithData()

            If Not Me.EpilegmenosAsthenis Is Nothing Then
                ' The patient's names are copied onto the appointment, likely for display; with no
                ' patient they keep whatever the object already held.
                Me.Randevou.AstheniEponimo = Me.EpilegmenosAsthenis.Eponimo
                Me.Randevou.AstheniOnoma = Me.EpilegmenosAsthenis.Onoma
            End If

            If Me.NewRecord = True Then
                Me.Randevou.Insert()

                If Not PubFrmAsthenisRandevou Is Nothing Then
                    ' FillObjectWithData stored MySQL-formatted times, and the database write has
                    ' already happened; these lines replace them with plain date strings for the
                    ' calendar entry.
                    Me.Randevou.Enarksi = CDate(txtEnarksi.Text).ToString
                    Me.Randevou.Liksi = CDate(txtLiksi.Text).ToString

                    PubFrmAsthenisRandevou.InsertAppointmentInCalendar(Me.Randevou, False, Nothing)
                    PubFrmAsthenisRandevou.EpilegmenosAsthenis(Source.Internal) = Me.EpilegmenosAsthenis
                End If

            Else
                Me.Randevou.Modify()

                If Not PubFrmAsthenisRandevou Is Nothing Then
                    Me.Randevou.Enarksi = CDate(txtEnarksi.Text).ToString
                    Me.Randevou.Liksi = CDate(txtLiksi.Text).ToString

                    ' AppointmentChanged events are turned off while the existing calendar item is
                    ' rewritten; the Finally block turns them back on even if an exception occurs.
                    PubFrmAsthenisRandevou.UltraCalendarInfo1.EventManager.SetEnabled(Infragistics.Win.UltraWinSchedule.CalendarInfoEventIds.AppointmentChanged, False)
                    PubFrmAsthenisRandevou.InsertAppointmentInCalendar(Me.Randevou, True, Me.Appointment)
                    PubFrmAsthenisRandevou.EpilegmenosAsthenis(Source.Internal) = Me.EpilegmenosAsthenis
                End If
            End If

            Dim i As Form
            Dim strName As String = "frmAsthenis"
            For Each i In PubFormsCollection
                If i.Name = strName Then
                    CType(i, frmAsthenis).LoadRandevou(True)
                End If
            Next

            ' Only the auto-status choice is stored as the default for new appointments; the
            ' NewRecord setter reads it back.
            PubObjNINI.Configs("Randevou").Set("RandevouAutoKatastasi", Me.ChkAutoKatastasi.Checked)
            PubObjNINI.Save()

            Me.DataSaved = True

            Me.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            If Not PubFrmAsthenisRandevou Is Nothing Then
                PubFrmAsthenisRandevou.UltraCalendarInfo1.EventManager.SetEnabled(Infragistics.Win.UltraWinSchedule.CalendarInfoEventIds.AppointmentChanged, True)
            End If

            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and, except for the
    ''' range check, focuses the offending box. Equal times pass: start 10:00 and end 10:00 is
    ''' accepted, while end 09:30 fails.
    ''' </summary>
    Private Function ValidateFields() As GenLib.modEnums.Validation
        ' A patient is required unless the selected status is Note or Outlook.
        If m_EpilegmenosAsthenis Is Nothing And Me.cboKatastasi.SelectedItem.DataValue.Timi <> modEnums.KatastasiRandevou.Note And Me.cboKatastasi.SelectedItem.DataValue.Timi <> modEnums.KatastasiRandevou.Outlook Then
            System.Windows.Forms.MessageBox.Show(rm.Getstring("PLEASE_SELECT_PATIENT"), rm.Getstring("CANNOT_SAVE"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            Me.txtOnomateponimo.Focus()

            Return GenLib.modEnums.Validation.ValidationFailed
        ElseIf Not IsDate(Me.txtEnarksi.Text) Then
            System.Windows.Forms.MessageBox.Show(rm.Getstring("START_DATE_NOT_VALID"), rm.Getstring("CANNOT_SAVE"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            Me.txtEnarksi.Focus()

            Return GenLib.modEnums.Validation.ValidationFailed
        ElseIf Not IsDate(Me.txtLiksi.Text) Then
            System.Windows.Forms.MessageBox.Show(rm.Getstring("END_DATE_NOT_VALID"), rm.Getstring("CANNOT_SAVE"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            Me.txtLiksi.Focus()

            Return GenLib.modEnums.Validation.ValidationFailed
        ElseIf CDate(txtLiksi.Text) < CDate(txtEnarksi.Text) Then
            System.Windows.Forms.MessageBox.Show(rm.Getstring("END_BIG_EQUAL_THAN_START_DATE"), rm.Getstring("CANNOT_SAVE"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            Return GenLib.modEnums.Validation.ValidationFailed
        End If

        Return GenLib.modEnums.Validation.ValidationSucceeded
    End Function

    ''' <summary>
    ''' Copies the control values into Randevou and gives it the shared database object; no
    ''' validation is done here, so ValidateFields must succeed first or CDate throws.
    ''' </summary>
    Public Sub FillObjectWithData()
        Me.Randevou.oObjDB = PubObjDB

        If Me.EpilegmenosAsthenis Is Nothing Then
            ' "-1" marks an appointment with no patient.
            Me.Randevou.IDAstheni = "-1"
        Else
            Me.Randevou.IDAstheni = Me.EpilegmenosAsthenis.ID
        End If

        ' Times are stored in the format returned by getMySQLDateAndTime, not the text box format.
        Me.Randevou.Enarksi = DataWrk.DataFunctions.getMySQLDateAndTime(CDate(Me.txtEnarksi.Text))
        Me.Randevou.Liksi = DataWrk.DataFunctions.getMySQLDateAndTime(CDate(Me.txtLiksi.Text))
        Me.Randevou.Simioseis = Me.txtSimioseis.Text
        Me.Randevou.KatastasiRandevou = CType(cboKatastasi.SelectedItem.DataValue.Timi, modEnums.KatastasiRandevou)
        Me.Randevou.AutoDelete = Me.ChkAutoDelete.Checked
        Me.Randevou.AutoKatastasi = Me.ChkAutoKatastasi.Checked
        Me.Randevou.oProvider = CType(cboProvider.SelectedItem.Obj, cProvider)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting True prepares the form for a new appointment: title, Pending status, Delete
    ''' disabled, checkbox defaults from the configuration (AutoDelete False and AutoKatastasi True
    ''' when missing), and Save disabled until a patient is chosen.
    ''' </summary>
    Property NewRecord() As Boolean
        Get
            NewRecord = m_blnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            m_blnNewRecord = Value

            If Value Then
                Me.Text = rm.Getstring("NEW_APT")

                If Me.cboKatastasi.SelectedIndex < 0 Then
                    Me.cboKatastasi.SelectedIndex = 0
                End If

                Me.btnDelete.Enabled = False

                ' These assignments can fire CheckedChanged, which enables btnSave, so the patient
                ' check below has to come after them.
                Me.ChkAutoDelete.Checked = PubObjNINI.Configs("Randevou").GetBoolean("RandevouAutoDelete", False)
                Me.ChkAutoKatastasi.Checked = PubObjNINI.Configs("Randevou").GetBoolean("RandevouAutoKatastasi", True)

                If Me.EpilegmenosAsthenis Is Nothing Then
                    Me.btnSave.Enabled = False
                End If

                ' Written to the field directly, bypassing the DataSaved setter, so btnSave keeps
                ' the state just set and closing an untouched new dialog brings no prompt.
                m_blnDataSaved = True
            Else
                Me.Text = rm.Getstring("APT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' True disables Save and sets NewRecord to False; False enables Save.
    ''' </summary>
    Property DataSaved() As Boolean
        Get
            DataSaved = m_blnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            m_blnDataSaved = Value

            If Value = True Then
                Me.btnSave.Enabled = False
                Me.NewRecord = False
            Else
                Me.btnSave.Enabled = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' The editor's Delete button clears the chosen patient.
    ''' </summary>
    Private Sub txtOnomateponimo_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOnomateponimo.ButtonPressed
        If e.Button.Kind() = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            Me.EpilegmenosAsthenis = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Hit-tests the click so that only clicks on an editor button open the patient picker; clicks
    ''' in the text area do nothing.
    ''' </summary>
    Private Sub txtOnomateponimo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtOnomateponimo.MouseClick

        Try

            Dim oTxt As DevExpress.XtraEditors.ButtonEdit = TryCast(sender, DevExpress.XtraEditors.ButtonEdit)
            Dim oEditor As DevExpress.XtraEditors.ViewInfo.ButtonEditViewInfo = TryCast(oTxt.GetViewInfo(), DevExpress.XtraEditors.ViewInfo.ButtonEditViewInfo)
            Dim objInfo As DevExpress.XtraEditors.ViewInfo.EditHitInfo = oEditor.CalcHitInfo(New System.Drawing.Point(e.X, e.Y))

            If (objInfo.HitTest = DevExpress.XtraEditors.ViewInfo.EditHitTest.Button) Then
                Cursor.Current = Cursors.WaitCursor
                Dim frmAs As frmListAstheneisEpilogi = New frmListAstheneisEpilogi
                ' The picker gets this form through the IEpilogiAstheni interface this class
                ' implements.
                frmAs.ICaller = Me
                frmAs.StartPosition = FormStartPosition.CenterScreen
                frmAs.ShowDialog()
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Every edit to a field, the combos or the checkboxes marks the dialog as unsaved and enables
    ''' Save.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnarksi.TextChanged, txtLiksi.TextChanged, txtSimioseis.TextChanged, txtSimioseis.TextChanged, txtOnomateponimo.TextChanged, cboProvider.SelectedIndexChanged, cboKatastasi.SelectionChanged, ChkAutoDelete.CheckedChanged, ChkAutoKatastasi.CheckedChanged
        Me.DataSaved = False
    End Sub

    ''' <summary>
    ''' Loads the patient by IDAstheni; if the lookup fails, for example for "-1", no patient is
    ''' set. Because the text and checkbox assignments raise change events, DataSaved can be False
    ''' afterwards.
    ''' </summary>
    Public Sub FillFormWithObjectData()
        Dim oAst As New cAsthenis(PubObjDB)
        If oAst.LipsiStixeiwn(Me.Randevou.IDAstheni) Then
            Me.EpilegmenosAsthenis = oAst
        Else
            Me.EpilegmenosAsthenis = Nothing
        End If

        ' The stored times are shown using CDate's current-culture text form.
        Me.txtEnarksi.Text = (CDate(Me.Randevou.Enarksi)).ToString
        Me.txtLiksi.Text = CDate(Me.Randevou.Liksi).ToString
        Me.txtSimioseis.Text = Me.Randevou.Simioseis
        Me.ChkAutoDelete.Checked = Me.Randevou.AutoDelete
        Me.ChkAutoKatastasi.Checked = Me.Randevou.AutoKatastasi
        SelectComboKatastasi(Me.Randevou.KatastasiRandevou)

        ' The provider combo is matched by the provider's ID as a string.
        SelectItemInCombo(CStr(Me.Randevou.oProvider.ID), cboProvider)
    End Sub

    ''' <summary>
    ''' Linear search by status value; if no item matches, the current selection stays as it is.
    ''' </summary>
    Public Sub SelectComboKatastasi(ByVal Katastasi As modEnums.KatastasiRandevou)
        Dim intIndex As Integer

        For intIndex = 0 To cboKatastasi.Items.Count - 1
            If CType(cboKatastasi.Items(intIndex).DataValue, cKatastasiRandevou).Timi = Katastasi Then
                cboKatastasi.SelectedIndex = intIndex
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The item order fixes the indexes: Pending is 0, which NewRecord selects by default. The
    ''' colours set here are matched by cboKatastasi_SelectedIndexChanged.
    ''' </summary>
    Private Sub LoadKatastaseisRandevouStoCombo()
        Dim Pending As New cKatastasiRandevou
        Dim Completed As New cKatastasiRandevou
        Dim NoArrive As New cKatastasiRandevou
        Dim Note As New cKatastasiRandevou
        Dim Outlook As New cKatastasiRandevou

        Me.cboKatastasi.BeginUpdate()

        '-- PENDING
        Dim Item As New Infragistics.Win.ValueListItem
        Pending.Perigrafi = rm.Getstring("PENDING")
        Pending.Timi = modEnums.KatastasiRandevou.Pending
        Item.DataValue = Pending
        Item.Appearance.ForeColor = Color.Red
        Me.cboKatastasi.Items.Add(Item)

        '-- COMPLETED
        Item = New Infragistics.Win.ValueListItem
        Completed.Perigrafi = rm.Getstring("COMPLETED")
        Completed.Timi = modEnums.KatastasiRandevou.Completed
        Item.DataValue = Completed
        Item.Appearance.ForeColor = Color.Green
        Me.cboKatastasi.Items.Add(Item)

        '-- NOARRIVE
        Item = New Infragistics.Win.ValueListItem
        NoArrive.Perigrafi = rm.Getstring("NO_ARRIVE")
        NoArrive.Timi = modEnums.KatastasiRandevou.NoArrive
        Item.DataValue = NoArrive
        Item.Appearance.ForeColor = Color.Orange
        Me.cboKatastasi.Items.Add(Item)

        '-- NOTE
        Item = New Infragistics.Win.ValueListItem
        Note.Perigrafi = rm.Getstring("NOTE")
        Note.Timi = modEnums.KatastasiRandevou.Note
        Item.DataValue = Note
        Item.Appearance.ForeColor = Color.Gray
        Me.cboKatastasi.Items.Add(Item)

        '-- OUTLOOK
        Item = New Infragistics.Win.ValueListItem
        Outlook.Perigrafi = rm.Getstring("APO_OUTLOOK")
        Outlook.Timi = modEnums.KatastasiRandevou.Outlook
        Item.DataValue = Outlook
        Item.Appearance.ForeColor = Color.CornflowerBlue
        Me.cboKatastasi.Items.Add(Item)

        Me.cboKatastasi.EndUpdate()
    End Sub

    ''' <summary>
    ''' Colours the combo's own text to match the selected status, using the colours given to each
    ''' item in LoadKatastaseisRandevouStoCombo.
    ''' </summary>
    Private Sub cboKatastasi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKatastasi.SelectionChanged
        If CType(Me.cboKatastasi.SelectedItem.DataValue, cKatastasiRandevou).Timi = modEnums.KatastasiRandevou.Pending Then
            Me.cboKatastasi.ForeColor = Color.Red
        End If

        If CType(Me.cboKatastasi.SelectedItem.DataValue, cKatastasiRandevou).Timi = modEnums.KatastasiRandevou.Completed Then
            Me.cboKatastasi.ForeColor = Color.Green
        End If

        If CType(Me.cboKatastasi.SelectedItem.DataValue, cKatastasiRandevou).Timi = modEnums.KatastasiRandevou.NoArrive Then
            Me.cboKatastasi.ForeColor = Color.Orange
        End If

        If CType(Me.cboKatastasi.SelectedItem.DataValue, cKatastasiRandevou).Timi = modEnums.KatastasiRandevou.Note Then
            Me.cboKatastasi.ForeColor = Color.Gray
        End If

        If CType(Me.cboKatastasi.SelectedItem.DataValue, cKatastasiRandevou).Timi = modEnums.KatastasiRandevou.Outlook Then
            Me.cboKatastasi.ForeColor = Color.CornflowerBlue
        End If
    End Sub

    ''' <summary>
    ''' With unsaved changes, No cancels the close; Yes lets the form close without saving anything.
    ''' </summary>
    Private Sub frmAstheniRandevouDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim intResponse As Microsoft.VisualBasic.MsgBoxResult
        Const intMesgBoxStyle As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2

        If Me.DataSaved = False Then
            intResponse = MsgBox(rm.Getstring("Q_SAVE_CLOSE_WINDOW"), intMesgBoxStyle, "MeldeRio")
            If intResponse = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            ElseIf intResponse = MsgBoxResult.Yes Then
                e.Cancel = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Assigning it locks the caller's appointments; the Closed handler unlocks them, so this must
    ''' be set before the form closes.
    ''' </summary>
    Property CallerForm() As IRandevou
        Get
            CallerForm = m_IRandevou

        End Get
        Set(ByVal Value As IRandevou)
            m_IRandevou = Value
            m_IRandevou.RandevouLocked = True

        End Set
    End Property

    Private Sub frmAstheniRandevouDialog_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        CallerForm.RandevouLocked = False
    End Sub

    ''' <summary>
    ''' Sets the delete button's tooltip again, as the constructor does, and gives the editor itself
    ''' a hint about clicking to pick a patient.
    ''' </summary>
    Private Sub frmAstheniRandevouDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtOnomateponimo.Properties.Buttons(0).ToolTip = rm.Getstring("REMOVE_DEFAULT")
        Me.txtOnomateponimo.ToolTip = rm.Getstring("CLICK_HERE_SELECT_PATIENT_2")
    End Sub

End Class
