' Edits the appointment settings kept in the "Randevou" section of the shared PubObjNINI
' configuration: working hours, how many days of appointments to show, a show-all flag and the
' working weekdays. FillFormWithObjectData loads stored values into the controls, and any edit
' marks the form unsaved, which enables the save button. Saving validates the numbers, writes and
' saves the settings, then makes ofrmAstheneisRandevou reload work time, work days and scheduler
' data. Closing with pending edits asks the user first.
Imports GenLib

Public Class frmAstheniRandevouOptions
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Tracks whether the controls match what was last saved; change it through DataSaved so the
    ''' save button follows it.
    ''' </summary>
    Private mblnDataSaved As Boolean = True

    ''' <summary>
    ''' Appointments control updated by btnSave_Click; it must be assigned before saving, as that
    ''' handler calls into it directly.
    ''' </summary>
    Public ofrmAstheneisRandevou As ctlAppointments

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' True disables the save button and False enables it, so saving is only possible while edits
    ''' are pending.
    ''' </summary>
    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            If Value = True Then
                btnSave.Enabled = False
            Else
                btnSave.Enabled = True
            End If
        End Set
    End Property

    Private Sub CheckShowAllAppointments_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckShowAllAppointments.CheckedChanged
        ' Checking show-all disables the day-count label and inputs; unchecking enables them
        ' again.
        lblEmfanisiRandevou.Enabled = Not CheckShowAllAppointments.Checked
        ldlDays.Enabled = Not CheckShowAllAppointments.Checked
        ultraNumDays.Enabled = Not CheckShowAllAppointments.Checked
    End Sub

    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chWednesday.CheckedChanged, chTuesday.CheckedChanged, chThursday.CheckedChanged, chSunday.CheckedChanged, _
        chSaturday.CheckedChanged, chMonday.CheckedChanged, chFriday.CheckedChanged, _
       CheckShowAllAppointments.EditValueChanged, ultraNumApo.TextChanged, ultraNumEws.TextChanged, ultraNumDays.TextChanged
        ' Any edit to a weekday box or numeric field marks the form unsaved; values set in code,
        ' such as by FillFormWithObjectData, raise these events too.
        Me.DataSaved = False
    End Sub


    Public Sub FillFormWithObjectData()
        Try
            'fill form with object data                
            With Me

                ' Missing keys fall back to start hour 8, end hour 21 and 90 days.
                .ultraNumApo.Text = PubObjNINI.Configs("Randevou").GetString("RandevouOrarioEnarksi", "8")
                .ultraNumEws.Text = PubObjNINI.Configs("Randevou").GetString("RandevouOrarioLiksi", "21")
                .ultraNumDays.Text = PubObjNINI.Configs("Randevou").GetString("RandevouHmeresEmfanisis", "90")
                .CheckShowAllAppointments.Checked = PubObjNINI.Configs("Randevou").GetBoolean("ShowAllAppointments", True)
                ' Each weekday is stored as its own bit value (Sunday 1, Monday 2 ... Saturday 64)
                ' or 0, and the box is checked only when the stored number equals that bit, e.g.
                ' WorkDayTuesday = 4 checks Tuesday and 0 clears it.
                .chSunday.Checked = PubObjNINI.Configs("Randevou").GetInt("WorkDaySunday", 0) = 1
                .chMonday.Checked = PubObjNINI.Configs("Randevou").GetInt("WorkDayMonday", 2) = 2
                .chTuesday.Checked = PubObjNINI.Configs("Randevou").GetInt("WorkDayTuesday", 4) = 4
                .chWednesday.Checked = PubObjNINI.Configs("Randevou").GetInt("WorkDayWednesday", 8) = 8
                .chThursday.Checked = PubObjNINI.Configs("Randevou").GetInt("WorkDayThursday", 16) = 16
                .chFriday.Checked = PubObjNINI.Configs("Randevou").GetInt("WorkDayFriday", 32) = 32
                .chSaturday.Checked = PubObjNINI.Configs("Randevou").GetInt("WorkDaySaturday", 0) = 64
            End With
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing is written unless all three numbers pass Validation.
        If Me.Validation() = Validation.Success Then
            PubObjNINI.Configs("Randevou").Set("RandevouOrarioEnarksi", CInt(ultraNumApo.Text))
            PubObjNINI.Configs("Randevou").Set("RandevouOrarioLiksi", CInt(ultraNumEws.Text))
            PubObjNINI.Configs("Randevou").Set("RandevouHmeresEmfanisis", CInt(ultraNumDays.Text))
            PubObjNINI.Configs("Randevou").Set("ShowAllAppointments", CheckShowAllAppointments.Checked)
            ' Hours, day count and show-all flag are saved before SetWorkTime is called.
            PubObjNINI.Save()


            DataSaved = True

            ofrmAstheneisRandevou.SetWorkTime(False)

            ' A checked day stores its bit value and an unchecked one 0; these are saved before
            ' LoadWorkDays runs.
            PubObjNINI.Configs("Randevou").Set("WorkDaySunday", IIf(chSunday.Checked = True, 1, 0))
            PubObjNINI.Configs("Randevou").Set("WorkDayMonday", IIf(chMonday.Checked = True, 2, 0))
            PubObjNINI.Configs("Randevou").Set("WorkDayTuesday", IIf(chTuesday.Checked = True, 4, 0))
            PubObjNINI.Configs("Randevou").Set("WorkDayWednesday", IIf(chWednesday.Checked = True, 8, 0))
            PubObjNINI.Configs("Randevou").Set("WorkDayThursday", IIf(chThursday.Checked = True, 16, 0))
            PubObjNINI.Configs("Randevou").Set("WorkDayFriday", IIf(chFriday.Checked = True, 32, 0))
            PubObjNINI.Configs("Randevou").Set("WorkDaySaturday", IIf(chSaturday.Checked = True, 64, 0))
            PubObjNINI.Save()

            ofrmAstheneisRandevou.LoadWorkDays() 'from frmAstheneisRandevou

            ofrmAstheneisRandevou.Refresh()

            ' The fetch event is allowed only when all appointments are shown, and appointment
            ' data is then reloaded.
            ofrmAstheneisRandevou.AllowFetchDataEvent = CheckShowAllAppointments.Checked
            ofrmAstheneisRandevou.LoadSchedulerData(ctlAppointments.enumSchedulerData.Appointments, True, False)


        End If
    End Sub
    ''' <summary>
    ''' Checks day count in 1..10000, then start and end hour each in 0..23, stopping at the first
    ''' failure with a message and focus on that field. Text CInt cannot convert throws, is reported
    ''' through PubObjErr and ends as Failed_ErrorsDetected.
    ''' </summary>
    Private Function Validation() As Validation
        Try
            'check nums
            If CInt(ultraNumDays.Text) < 1 Or
                CInt(ultraNumDays.Text) > 10000 Then
                MessageBox.Show(rm.GetString("PLS_NUMBER_1_1000"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK)
                ultraNumDays.Focus()
                Return Validation.Failed_ErrorsDetected
            End If
            If CInt(ultraNumApo.Text) < 0 Or
                CInt(ultraNumApo.Text) > 23 Then
                MessageBox.Show(rm.GetString("PLS_NUMBER_0_23"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK)
                ultraNumApo.Focus()
                Return Validation.Failed_ErrorsDetected
            End If
            If CInt(ultraNumEws.Text) < 0 Or
                CInt(ultraNumEws.Text) > 23 Then
                MessageBox.Show(rm.GetString("PLS_NUMBER_0_23"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK)
                ultraNumEws.Focus()
                Return Validation.Failed_ErrorsDetected
            End If

            Return Validation.Success
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
        Return Validation.Failed_ErrorsDetected
    End Function


    Private Sub frmAstheniRandevouOptions_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim MsgStyle As MsgBoxStyle
        MsgStyle = MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2


        ' Prompts only when edits are pending, with No as default. Yes lets the close proceed
        ' without writing anything; No sets Cancel and keeps the form open.
        If Me.DataSaved = False Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), MsgStyle, PubAppName)
                Case MsgBoxResult.Yes
                    e.Cancel = False

                Case MsgBoxResult.No
                    e.Cancel = True

                Case MsgBoxResult.Cancel
                    Return

            End Select
        End If

    End Sub

End Class
