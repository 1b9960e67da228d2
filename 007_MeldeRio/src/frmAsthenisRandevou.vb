' Shows stored appointments in an Infragistics schedule, starting a configured number of days back
' with no upper limit. A shared UltraCalendarInfo1 feeds the day, week, single-month and
' multi-month views, and the toolbar chooses which of them is visible. LoadRandevou reads the
' records as cAstheniRandevou objects, and InsertAppointmentInCalendar turns each one into a
' coloured Appointment whose Tag keeps the record for every later handler. Moving or resizing an
' appointment reaches the database through CalendarInfoChanged, deleting goes through the
' confirmation in BeforeAppointmentRemoved, and adding goes through ProsthikiRandevou, either
' directly or through frmAstheniRandevouDialog. While mouse, menu and dialog handlers run,
' PubFrmMain.CheckRandevouTimer is switched off, and the day view gets one all-day button per day
' through the creation filter.
Imports MainWrk
Imports DataWrk
Imports GenLib.modShared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinSchedule
Imports DevExpress.XtraEditors.ViewInfo

Public Class frmAsthenisRandevou
    Implements IEpilogiAstheni, IRandevou, Infragistics.Win.IUIElementCreationFilter


    ''' <summary>
    ''' Backs EpilegmenosAsthenis. Nothing means nothing is chosen, and then ProsthikiRandevou
    ''' always opens the dialog instead of inserting directly.
    ''' </summary>
    Private m_EpilegmenosAsthenis As cAsthenis
    ''' <summary>
    ''' Holds the Appointment under the cursor at the last press in the day, week or single-month
    ''' view, or Nothing over empty space. DoubleClickOnAppointment and the ProvoliAstheni menu item
    ''' act on it.
    ''' </summary>
    Private oAppointmentMouseIsDown As Appointment
    ''' <summary>
    ''' Holds the date of the visible day last left-clicked in the day view. ProsthikiRandevou falls
    ''' back to it when no time slot is selected.
    ''' </summary>
    Private oSelectedDate As Date
    ''' <summary>
    ''' True while Control is held. It makes ProsthikiRandevou open the dialog preset to state 3
    ''' instead of inserting directly. It is cleared by hand after each modal dialog, because the
    ''' key release can go to that dialog rather than to this form.
    ''' </summary>
    Private ControlKeyDown As Boolean

    ''' <summary>
    ''' Backs LoadRandevouOnMouseUpFlag. When True, the next mouse release in the day view reloads
    ''' all appointments once.
    ''' </summary>
    Private mblnLoadRandevouOnMouseUpFlag As Boolean

    ''' <summary>
    ''' These values are the integers stored under RandevouViewStyle in the Randevou config section,
    ''' so renumbering them changes which view a saved setting opens.
    ''' </summary>
    Public Enum ViewStyleEnum
        Day = 0
        WorkWeek = 1
        Week = 2
        Month = 3
    End Enum

    ''' <summary>
    ''' Appointments are loaded right after InitializeComponent, before Load wires the views to the
    ''' calendar, so the views show them as soon as they are attached.
    ''' </summary>
    Public Sub New()


        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        LoadRandevou(True)

    End Sub


    ''' <summary>
    ''' e.Control reports whether the Control modifier is down at this key event. Both KeyDown and
    ''' KeyUp copy it, so releasing Control clears the flag.
    ''' </summary>
    Private Sub frmAsthenisRandevou_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ControlKeyDown = e.Control

    End Sub

    Private Sub frmAsthenisRandevou_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        ControlKeyDown = e.Control

    End Sub

    Private Sub frmAsthenisRandevou_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus

        ' Losing focus clears the flag, so a Control release seen by another window does not leave
        ' it set.
        ControlKeyDown = False

    End Sub

    Private Sub frmAsthenisRandevou_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load form position
        PubObjFrm.LoadFormPosition(Me)


        ' Makes this form the creation filter of the day view. AfterCreateChildElements then runs
        ' each time the view builds its UI elements.
        UltraDayView1.CreationFilter = Me

        ' Sets the context-menu states for the empty selection before the user can open the menu.
        EnableButtonStates()

        ' All four views share UltraCalendarInfo1 and UltraCalendarLook1, so appointments,
        ' selection and the active day are common to all of them. ChangeView only swaps which
        ' views are visible.
        With UltraMonthViewMulti1
            .CalendarInfo = UltraCalendarInfo1
            .CalendarLook = UltraCalendarLook1
        End With
        With UltraMonthViewSingle1
            .CalendarInfo = UltraCalendarInfo1
            .CalendarLook = UltraCalendarLook1
        End With
        With UltraWeekView1
            .CalendarInfo = UltraCalendarInfo1
            .CalendarLook = UltraCalendarLook1
            ' Dropping onto the week view is switched off.
            .AllowDrop = False
        End With
        With UltraDayView1
            .CalendarInfo = UltraCalendarInfo1
            .CalendarLook = UltraCalendarLook1
        End With

        ' The day, week and single-month views fill the same area; ChangeView leaves only one of
        ' them visible.
        UltraMonthViewSingle1.Dock = DockStyle.Fill
        UltraWeekView1.Dock = DockStyle.Fill
        UltraDayView1.Dock = DockStyle.Fill


        ' Assigning ViewStyle runs ChangeView through the property setter, and WorkWeek is used
        ' when no setting is stored. Example: a stored 3 opens the single-month view.
        ViewStyle = CType(PubObjNINI.Configs("Randevou").GetInt("RandevouViewStyle", ViewStyleEnum.WorkWeek), ViewStyleEnum)
        ' The matching toolbar button is pushed here by hand, because setting ViewStyle does not
        ' touch the toolbar.
        Select Case ViewStyle
            Case ViewStyleEnum.Day
                DayToolBarButton.Pushed = True
            Case ViewStyleEnum.WorkWeek
                WorkWeekToolBarButton.Pushed = True
            Case ViewStyleEnum.Week
                WeekToolBarButton.Pushed = True
            Case ViewStyleEnum.Month
                MonthToolBarButton.Pushed = True
        End Select

        ' Button i takes image i of ImageList1, so the toolbar must hold at least four buttons.
        ToolBar1.ImageList = ImageList1
        ToolBar1.Buttons(0).ImageIndex = 0
        ToolBar1.Buttons(1).ImageIndex = 1
        ToolBar1.Buttons(2).ImageIndex = 2
        ToolBar1.Buttons(3).ImageIndex = 3

        Me.txtProepilegmenosAsthenis.Properties.Buttons(0).ToolTip = rm.GetString("REMOVE_DEFAULT")
        Me.txtProepilegmenosAsthenis.Properties.Buttons(1).ToolTip = rm.GetString("SHOW_PARIENT")

        Me.txtProepilegmenosAsthenis.ToolTip = rm.GetString("CLICK_HERE_SELECT_PATIENT_2")

        ' The provider combo stays hidden unless LoadProviders finds more than one provider.
        LoadProviders()

    End Sub

    ''' <summary>
    ''' Enables the context-menu tools by the number of selected appointments. With none, only
    ''' ProsthikiRandevou and ProsthikiSimeiwsis are enabled. With one, ProvoliRandevou,
    ''' DiagrafiRandevou and ProvoliAstheni are enabled. With more than one, only DiagrafiRandevou
    ''' is enabled. It runs on load and whenever the selection or the appointment list changes.
    ''' </summary>
    Private Sub EnableButtonStates()

        Try

            With UltraCalendarInfo1

                Select Case .SelectedAppointments.Count

                    Case 0

                        UltraContextMenu.Tools("ProsthikiRandevou").SharedProps.Enabled = True
                        UltraContextMenu.Tools("ProvoliRandevou").SharedProps.Enabled = False
                        UltraContextMenu.Tools("DiagrafiRandevou").SharedProps.Enabled = False
                        UltraContextMenu.Tools("ProvoliAstheni").SharedProps.Enabled = False

                        UltraContextMenu.Tools("ProsthikiSimeiwsis").SharedProps.Enabled = True

                    Case 1

                        UltraContextMenu.Tools("ProsthikiRandevou").SharedProps.Enabled = False
                        UltraContextMenu.Tools("ProvoliRandevou").SharedProps.Enabled = True
                        UltraContextMenu.Tools("DiagrafiRandevou").SharedProps.Enabled = True
                        UltraContextMenu.Tools("ProvoliAstheni").SharedProps.Enabled = True

                        UltraContextMenu.Tools("ProsthikiSimeiwsis").SharedProps.Enabled = False

                    Case Is > 1

                        UltraContextMenu.Tools("ProsthikiRandevou").SharedProps.Enabled = False
                        UltraContextMenu.Tools("ProvoliRandevou").SharedProps.Enabled = False
                        UltraContextMenu.Tools("DiagrafiRandevou").SharedProps.Enabled = True
                        UltraContextMenu.Tools("ProvoliAstheni").SharedProps.Enabled = False

                        UltraContextMenu.Tools("ProsthikiSimeiwsis").SharedProps.Enabled = False

                End Select

            End With

        Catch ex As Exception

            ' An error while setting the tools is reported through PubObjErr.ShowBadError instead
            ' of reaching the event that called this method.
            PubObjErr.ShowBadError(ex, "")

        End Try
    End Sub

    Private Sub UltraCalendarInfo1_AfterActiveDayChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterActiveDayChangedEventArgs) Handles UltraCalendarInfo1.AfterActiveDayChanged

        ' Passes the new active day, with the provider combo, to ChangeProviderDescription. The
        ' day-view slot handler does the same with the start of the selected slot.
        ChangeProviderDescription(cboProvider, e.Day.Date)

    End Sub

    Private Sub UltraCalendarInfo1_AfterSelectedAppointmentsChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalendarInfo1.AfterSelectedAppointmentsChange

        EnableButtonStates()

    End Sub

    Private Sub UltraCalendarInfo1_AfterAppointmentRemoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            UltraCalendarInfo1.AfterAppointmentRemoved

        ' A removal changes the selection count, so the menu states are worked out again.
        EnableButtonStates()

    End Sub

    ''' <summary>
    ''' The pressed appointment is recorded for every mouse button, so a later double-click or menu
    ''' choice knows its target. A right click first moves the active day, the day selection and the
    ''' appointment selection to what is under the cursor, so the context menu acts on what was
    ''' clicked. An item that is already selected keeps any multi-selection.
    ''' </summary>
    Private Sub UltraMonthViewSingle1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraMonthViewSingle1.MouseDown

        ' most likely in this case, you want to obtain the appointment
        ' instance from the point where the mouse is pressed.
        oAppointmentMouseIsDown = UltraMonthViewSingle1.GetAppointmentFromPoint(e.X, e.Y)

        ' only if the RightMouseButton was clicked
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim oDay As Day = UltraMonthViewSingle1.GetDayFromPoint(e.X, e.Y)

            If Not oDay Is Nothing Then

                Me.UltraCalendarInfo1.ActiveDay = oDay

                If Not oDay.Selected Then

                    ' if the day is unselected, select it and deselect everything else
                    Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                    oDay.Selected = True

                End If
            End If

            Dim appt As Appointment = UltraMonthViewSingle1.GetAppointmentFromPoint(e.X, e.Y)

            If Not appt Is Nothing Then

                If Not appt.Selected Then

                    ' if the appointment is unselected, select it and deselect everything else
                    Me.UltraCalendarInfo1.SelectedAppointments.Clear()
                    appt.Selected = True

                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Follows the same steps as the single-month handler, using the week view's hit tests.
    ''' </summary>
    Private Sub UltraWeekView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraWeekView1.MouseDown

        ' most likely in this case, you want to obtain the appointment
        ' instance from the point where the mouse is pressed.
        oAppointmentMouseIsDown = UltraWeekView1.GetAppointmentFromPoint(e.X, e.Y)

        ' only if the RightMouseButton was clicked
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim oDay As Day = UltraWeekView1.GetDayFromPoint(e.X, e.Y)

            If Not oDay Is Nothing Then

                Me.UltraCalendarInfo1.ActiveDay = oDay

                If Not oDay.Selected Then

                    ' if the day is unselected, select it and deselect everything else
                    Me.UltraCalendarInfo1.SelectedDateRanges.Clear()
                    oDay.Selected = True

                End If
            End If

            Dim appt As Appointment = UltraWeekView1.GetAppointmentFromPoint(e.X, e.Y)

            If Not appt Is Nothing Then

                If Not appt.Selected Then

                    ' if the appointment is unselected, select it and deselect everything else
                    Me.UltraCalendarInfo1.SelectedAppointments.Clear()
                    appt.Selected = True

                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Makes the toolbar behave like option buttons. Every other button is released, and if the
    ''' click released the only pushed button it is pushed again, so one view always stays chosen.
    ''' Example: clicking the already pushed Week button leaves no button pushed after the loop, so
    ''' Week is pushed again. The button's Tag then picks the view; a Tag outside the four names
    ''' leaves the view unchanged.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        Dim btn As ToolBarButton, pushed As Boolean = False

        For Each btn In ToolBar1.Buttons
            If Not btn.Equals(e.Button) Then
                btn.Pushed = False
            End If
            pushed = pushed Or btn.Pushed
        Next

        If pushed = False Then
            e.Button.Pushed = True
        End If

        Select Case CStr(e.Button.Tag)
            Case "Day"
                ViewStyle = ViewStyleEnum.Day
            Case "Work Week"
                ViewStyle = ViewStyleEnum.WorkWeek
            Case "Week"
                ViewStyle = ViewStyleEnum.Week
            Case "Month"
                ViewStyle = ViewStyleEnum.Month
        End Select

    End Sub

    ''' <summary>
    ''' Setting the property always calls ChangeView, even when the value is unchanged.
    ''' </summary>
    Private Property ViewStyle() As ViewStyleEnum
        Get
            ViewStyle = mvarViewStyle
        End Get
        Set(ByVal Value As ViewStyleEnum)
            mvarViewStyle = Value
            ChangeView(mvarViewStyle)
        End Set
    End Property

    Private mvarViewStyle As ViewStyleEnum

    ''' <summary>
    ''' The day view shows whatever days are selected in UltraCalendarInfo1, so each case sets that
    ''' selection as well as visibility. Day keeps only the active day. WorkWeek selects the days in
    ''' the active day's week whose DayOfWeek is a work day and clears the rest. Week selects all
    ''' seven days. Month leaves the selection as it is and hides the multi-month navigator.
    ''' </summary>
    Private Sub ChangeView(ByVal NewView As ViewStyleEnum)

        Dim dte As Date, oDay As Day, dteFirstDate As Date, intDay As Integer

        Select Case NewView
            Case ViewStyleEnum.Day

                UltraDayView1.Visible = True
                UltraWeekView1.Visible = False
                UltraMonthViewSingle1.Visible = False
                UltraMonthViewMulti1.Visible = True

                UltraCalendarInfo1.SelectedDateRanges.Clear()

                UltraCalendarInfo1.ActiveDay.Selected = True

            Case ViewStyleEnum.WorkWeek

                UltraDayView1.Visible = True
                UltraWeekView1.Visible = False
                UltraMonthViewSingle1.Visible = False
                UltraMonthViewMulti1.Visible = True

                UltraCalendarInfo1.SelectedDateRanges.Clear()

                ' Example: with Monday to Friday marked as work days, the loop selects five of the
                ' seven dates that start at Week.FirstDate.
                dteFirstDate = UltraCalendarInfo1.ActiveDay.Week.FirstDate

                For intDay = 0 To 6
                    dte = dteFirstDate.AddDays(intDay)
                    ' Passing True makes GetDay create the Day object if the calendar does not yet
                    ' have one for that date.
                    oDay = UltraCalendarInfo1.GetDay(dte, True)

                    If oDay.DayOfWeek.IsWorkDay Then
                        oDay.Selected = True
                    Else
                        oDay.Selected = False
                    End If
                Next

            Case ViewStyleEnum.Week

                UltraDayView1.Visible = False
                UltraWeekView1.Visible = True
                UltraMonthViewSingle1.Visible = False
                UltraMonthViewMulti1.Visible = True

                UltraCalendarInfo1.SelectedDateRanges.Clear()

                dteFirstDate = UltraCalendarInfo1.ActiveDay.Week.FirstDate

                For intDay = 0 To 6
                    dte = dteFirstDate.AddDays(intDay)
                    oDay = UltraCalendarInfo1.GetDay(dte, True)

                    oDay.Selected = True
                Next


            Case ViewStyleEnum.Month

                UltraDayView1.Visible = False
                UltraWeekView1.Visible = False
                UltraMonthViewSingle1.Visible = True
                UltraMonthViewMulti1.Visible = False

        End Select

    End Sub

    Private Sub frmAsthenisRandevou_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        PubObjFrm.SaveFormPosition(Me)
        ' Clearing the global reference tells code that tests PubFrmAsthenisRandevou for Nothing
        ' that no instance is open.
        PubFrmAsthenisRandevou = Nothing

    End Sub

    ''' <summary>
    ''' The setter also writes PubEpilegmenosAsthenis, so the choice is visible outside this form.
    ''' The editor shows Onoma and Eponimo joined by a space, or the CLICK_HERE_SELECT_PATIENT
    ''' prompt when the value is Nothing.
    ''' </summary>
    Public Property EpilegmenosAsthenis(ByVal intCaller As MainWrk.modEnums.Source) As cAsthenis Implements MainWrk.IEpilogiAstheni.EpilegmenosAsthenis
        Get
            EpilegmenosAsthenis = m_EpilegmenosAsthenis
        End Get
        Set(ByVal Value As cAsthenis)
            m_EpilegmenosAsthenis = Value
            PubEpilegmenosAsthenis = Value

            If Not Value Is Nothing Then
                txtProepilegmenosAsthenis.Text = m_EpilegmenosAsthenis.Onoma & " " & m_EpilegmenosAsthenis.Eponimo
            Else
                txtProepilegmenosAsthenis.Text = rm.GetString("CLICK_HERE_SELECT_PATIENT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds every appointment. It clears the calendar and its selection, loads the records from
    ''' intDays - 1 days before today onwards, inserts each one through InsertAppointmentInCalendar,
    ''' and then sets the working hours. Example: with the default of 90, the window starts 89 days
    ''' back, so today is the 90th day.
    ''' </summary>
    Public Sub LoadRandevou(ByVal ReloadAllRecalls As Boolean) Implements IRandevou.LoadRandevou


        Dim oColAR As cAsthenwnRandevouCollection, oAR As cAstheniRandevou, dteMinHour As Date, dteMaxHour As Date

        Try

            'I have to enable drawing manually in order for the AfterCreateChildElements to work :
            UltraDayView1.BeginUpdate()

            oColAR = New cAsthenwnRandevouCollection()

            UltraCalendarInfo1.Appointments.Clear()
            UltraCalendarInfo1.SelectedAppointments.Clear()

            With oColAR
                .oDB = PubObjDB
            End With

            Dim oDates As New GenLib.cDateFuncs

            Dim intDays As Integer = PubObjNINI.Configs("Randevou").GetInt("RandevouHmeresEmfanisis", 90)

            Dim dteFirstDate As Date = DateAdd(DateInterval.Day, -(intDays - 1), Now.Date)

            ' The dates are passed as the strings that cDateFuncs produces, and Date.MaxValue
            ' leaves the range open towards the future.
            oColAR.LoadAsthenwnRandevouInCollection(oDates.GetAmericanDate(dteFirstDate), oDates.GetAmericanDateAndTime(Date.MaxValue), -1, "", "")

            ' AppointmentPropertyChanged stays off while appointments are added. This also makes
            ' CalendarInfoChanged return early, so loading does not write each appointment back
            ' with Modify.
            UltraCalendarInfo1.EventManager.SetEnabled(CalendarInfoEventIds.AppointmentPropertyChanged, False)

            For Each oAR In oColAR
                Call InsertAppointmentInCalendar(oAR)
            Next

            UltraCalendarInfo1.EventManager.SetEnabled(CalendarInfoEventIds.AppointmentPropertyChanged, True)

            ' Only the hour of these values matters. The defaults of 8 and 21 give work days from
            ' 08:00 to 21:00. The times are set for Monday to Friday only, so weekend days keep
            ' their existing times.
            dteMinHour = New Date(1, 1, 1, PubObjNINI.Configs("Randevou").GetInt("RandevouOrarioEnarksi", 8), 0, 0)
            dteMaxHour = New Date(1, 1, 1, PubObjNINI.Configs("Randevou").GetInt("RandevouOrarioLiksi", 21), 0, 0)

            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayStartTime = dteMinHour
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayStartTime = dteMinHour
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayStartTime = dteMinHour
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayStartTime = dteMinHour
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayStartTime = dteMinHour

            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Monday).WorkDayEndTime = dteMaxHour
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Tuesday).WorkDayEndTime = dteMaxHour
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Wednesday).WorkDayEndTime = dteMaxHour
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Thursday).WorkDayEndTime = dteMaxHour
            UltraCalendarInfo1.DaysOfWeek(DayOfWeek.Friday).WorkDayEndTime = dteMaxHour


        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        Finally

            ' EndUpdate and the re-enabling run even after an error, so the day view is not left
            ' in update mode and the write-back is not left muted.
            UltraDayView1.EndUpdate()

            UltraCalendarInfo1.EventManager.SetEnabled(CalendarInfoEventIds.AppointmentPropertyChanged, True)

        End Try

    End Sub

    ''' <summary>
    ''' Builds a calendar Appointment from a record or, when UpdateOnly is set, restyles an existing
    ''' one in place. Each KatastasiRandevou value from 0 to 4 sets a state label and colours; any
    ''' other value keeps the default look with an empty state label. The record is stored in Tag,
    ''' and only new appointments are added to UltraCalendarInfo1.
    ''' </summary>
    Public Sub InsertAppointmentInCalendar(ByVal oAR As cAstheniRandevou, Optional ByVal UpdateOnly As Boolean = False, Optional ByVal Appointment As Appointment = Nothing)

        Dim strState As String = ""

        Dim strPending As String = rm.GetString("PENDING")
        Dim strCompleted As String = rm.GetString("COMPLETED")
        Dim strNoArrive As String = rm.GetString("NO_ARRIVE")
        Dim strNote As String = rm.GetString("NOTE")
        Dim strAppointmentFromOutlook As String = rm.GetString("APO_OUTLOOK")


        If Not UpdateOnly Then
            Appointment = New Appointment(CDate(oAR.Enarksi), CDate(oAR.Liksi))
        Else
            ' When updating without a given Appointment, it is looked up by record ID. If no
            ' appointment matches, nothing is changed.
            If Appointment Is Nothing Then
                Appointment = GetAppointmentFromID(oAR)
                If Appointment Is Nothing Then Exit Sub
            End If
        End If

        If oAR.KatastasiRandevou = 0 Then
            strState = strPending
            Appointment.Appearance.BorderColor = Color.Red
            Appointment.BarColor = Color.Red
            Appointment.Appearance.ForegroundAlpha = Alpha.Transparent
            Appointment.Appearance.AlphaLevel = 210
        End If

        If oAR.KatastasiRandevou = 1 Then
            strState = strCompleted
            Appointment.Appearance.BorderColor = Color.Green
            Appointment.BarColor = Color.Green
            Appointment.Appearance.ForegroundAlpha = Alpha.Transparent
            Appointment.Appearance.AlphaLevel = 210
        End If

        If oAR.KatastasiRandevou = 2 Then
            strState = strNoArrive
            Appointment.Appearance.BorderColor = Color.Orange
            Appointment.BarColor = Color.Orange
            Appointment.Appearance.ForegroundAlpha = Alpha.Transparent
            Appointment.Appearance.AlphaLevel = 210
        End If

        ' State 3 uses a lower alpha level than the other states (165 against 210) and a light
        ' grey bar.
        If oAR.KatastasiRandevou = 3 Then
            strState = strNote
            Appointment.Appearance.BorderColor = Color.White
            Appointment.Appearance.AlphaLevel = 165
            Appointment.Appearance.ForegroundAlpha = Alpha.Transparent
            Appointment.BarColor = Color.LightGray

        End If

        If oAR.KatastasiRandevou = 4 Then
            strState = strAppointmentFromOutlook
            Appointment.Appearance.BorderColor = Color.CornflowerBlue
            Appointment.BarColor = Color.CornflowerBlue
            Appointment.Appearance.ForegroundAlpha = Alpha.Transparent
            Appointment.Appearance.AlphaLevel = 210
        End If

        Dim strProviderDesc As String = ""

        ' A provider with a positive ID and an abbreviation adds a prefix to the subject and
        ' colours the background from its AppointmentColor ARGB integer; otherwise the background
        ' is white. Example: the abbreviation " AB " gives the prefix "[AB] ".
        If oAR.oProvider.ID > 0 And Not oAR.oProvider.Abbreviation Is Nothing Then
            strProviderDesc = String.Format("[{0}] ", oAR.oProvider.Abbreviation.Trim)
            Appointment.Appearance.BackColor = System.Drawing.Color.FromArgb(oAR.oProvider.AppointmentColor)
        Else
            Appointment.Appearance.BackColor = System.Drawing.Color.White
        End If


        ' States 3 and 4 show only the prefix and Simioseis. Every other state gets a five-line
        ' subject: the prefix with AstheniOnoma and AstheniEponimo, then start, end, the state
        ' label and Simioseis.
        If Not (oAR.KatastasiRandevou = 3 Or oAR.KatastasiRandevou = 4) Then
            Appointment.Subject = strProviderDesc & oAR.AstheniOnoma & " " & oAR.AstheniEponimo & vbNewLine & _
                                  String.Format("{0} : ", rm.GetString("APT_START_TIME")) & oAR.Enarksi & vbNewLine & _
                                  String.Format("{0} : ", rm.GetString("APT_END_TIME")) & oAR.Liksi & vbNewLine & _
                                  String.Format("{0} : ", rm.GetString("APT_STATE")) & strState & vbNewLine & _
                                  String.Format("{0} : ", rm.GetString("APT_NOTES")) & oAR.Simioseis
        Else
            Appointment.Subject = strProviderDesc & oAR.Simioseis
        End If

        ' GetAppointmentFromID, DoubleClickOnAppointment, BeforeAppointmentRemoved and
        ' CalendarInfoChanged all read the record back from Tag.
        Appointment.Tag = oAR

        If Not UpdateOnly Then UltraCalendarInfo1.Appointments.Add(Appointment)

    End Sub

    ''' <summary>
    ''' Scans the appointments in order and returns the first one whose tagged record has the same
    ''' ID, or Nothing if none does. The cast throws for an appointment whose Tag is not a
    ''' cAstheniRandevou.
    ''' </summary>
    Public Function GetAppointmentFromID(ByVal oAppointment As cAstheniRandevou) As Appointment

        Dim ScanApp As Appointment

        For Each ScanApp In UltraCalendarInfo1.Appointments
            If CType(ScanApp.Tag, cAstheniRandevou).ID = oAppointment.ID Then
                Return ScanApp
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Tells other open forms to refresh after a change. Every open frmAsthenis that is not a new
    ''' record reloads through IRandevou, and the recalls grid is refreshed when PubFrmRecalls
    ''' exists.
    ''' </summary>
    Private Sub UpdateRandevouAndRecalls()

        Dim frm As Form, strFormName As String = "frmAsthenis"

        For Each frm In PubFormsCollection
            If frm.Name = strFormName Then
                If Not CType(frm, frmAsthenis).NewRecord Then
                    CType(frm, IRandevou).LoadRandevou(True)
                End If
            End If
        Next

        If Not PubFrmRecalls Is Nothing Then
            PubFrmRecalls.UpdateGridData(False)

        End If

    End Sub

    Private Sub UltraDayView1_AfterTimeSlotSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraDayView1.AfterTimeSlotSelectionChanged

        ChangeProviderDescription(cboProvider, UltraDayView1.SelectedTimeSlotRange.StartDateTime)

    End Sub

    Private Sub UltraDayView1_BeforeAppointmentEdited(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.CancelableAppointmentEventArgs) Handles UltraDayView1.BeforeAppointmentEdited

        ' In-place editing of the subject is cancelled in all three views. The subject is
        ' generated text that InsertAppointmentInCalendar rebuilds.
        e.Cancel = True

    End Sub

    Private Sub UltraDayView1_BeforeAppointmentsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeAppointmentsDeletedEventArgs) Handles UltraDayView1.BeforeAppointmentsDeleted

        ' the deletion is confirmed in BeforeAppointmentRemoved instead
        e.DisplayPromptMsg = False

    End Sub

    Private Sub UltraMonthViewSingle1_BeforeAppointmentEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeAppointmentEditEventArgs) Handles UltraMonthViewSingle1.BeforeAppointmentEdit

        e.Cancel = True

    End Sub

    Private Sub UltraWeekView1_BeforeAppointmentEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeAppointmentEditEventArgs) Handles UltraWeekView1.BeforeAppointmentEdit

        e.Cancel = True

    End Sub

    ''' <summary>
    ''' Confirms each removal with the appointment's subject shown. On Yes, the record is deleted
    ''' through Delete and the appointment is removed while this event is muted, so that Remove does
    ''' not prompt again; other forms are then refreshed. On No, the removal is cancelled. The timer
    ''' is off during the prompt and switched back on in Finally.
    ''' </summary>
    Private Sub UltraCalendarInfo1_BeforeAppointmentRemoved(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.CancelableAppointmentEventArgs) Handles UltraCalendarInfo1.BeforeAppointmentRemoved

        Try

            Cursor.Current = Cursors.WaitCursor

            PubFrmMain.CheckRandevouTimer.Enabled = False

            Dim oAR As cAstheniRandevou = e.Appointment.Tag

            If MessageBox.Show(rm.GetString("Q_DEL_APPOINT_SURE") & vbNewLine & vbNewLine & e.Appointment.Subject, rm.GetString("DEL_APPOINT"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then

                oAR.Delete(oAR.ID, True)

                ' BeforeAppointmentRemoved is muted around this Remove and switched back on straight
                ' after it.
                UltraCalendarInfo1.EventManager.SetEnabled(CalendarInfoEventIds.BeforeAppointmentRemoved, False)
                UltraCalendarInfo1.Appointments.Remove(e.Appointment)
                oAR = Nothing
                UltraCalendarInfo1.EventManager.SetEnabled(CalendarInfoEventIds.BeforeAppointmentRemoved, True)

                UpdateRandevouAndRecalls()

            Else

                e.Cancel = True

            End If
        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        Finally

            Cursor.Current = Cursors.Default

            PubFrmMain.CheckRandevouTimer.Enabled = True

        End Try

    End Sub

    ''' <summary>
    ''' A press in the day view sets RandevouLocked and stops the timer until MouseUp. A left press
    ''' also records the clicked day for ProsthikiRandevou.
    ''' </summary>
    Private Sub UltraDayView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraDayView1.MouseDown

        PubFrmMain.CheckRandevouTimer.Enabled = False

        RandevouLocked = True

        ' most likely in this case, you want to obtain the appointment
        ' instance from the point where the mouse is pressed.
        oAppointmentMouseIsDown = UltraDayView1.GetAppointmentFromPoint(e.X, e.Y)

        If e.Button = Windows.Forms.MouseButtons.Left Then

            If Not UltraDayView1.GetVisibleDayFromPoint(e.X, e.Y) Is Nothing Then

                oSelectedDate = UltraDayView1.GetVisibleDayFromPoint(e.X, e.Y).Date

            End If

        End If
    End Sub

    Private Sub UltraDayView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraDayView1.DoubleClick

        DoubleClickOnAppointment()

    End Sub

    ''' <summary>
    ''' If an appointment was under the last press, opens frmAstheniRandevouDialog on its record and
    ''' passes the Appointment as well. Otherwise, a double-click over a day-view time slot adds a
    ''' new entry the same way the context menu does.
    ''' </summary>
    Private Sub DoubleClickOnAppointment()

        Try

            Cursor.Current = Cursors.WaitCursor

            PubFrmMain.CheckRandevouTimer.Enabled = False
            If Not oAppointmentMouseIsDown Is Nothing Then


                Dim frm As New frmAstheniRandevouDialog


                frm.Randevou = oAppointmentMouseIsDown.Tag
                frm.FillFormWithObjectData()
                frm.DataSaved = True
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.CallerForm = Me
                frm.Appointment = oAppointmentMouseIsDown
                frm.ShowDialog()

                PubFrmMain.CheckRandevouTimer.Enabled = True

                ControlKeyDown = False

            Else

                ' The screen position of the cursor is converted to day-view client coordinates
                ' before the time-slot hit test.
                If Not UltraDayView1.GetTimeSlotFromPoint(Me.UltraDayView1.PointToClient(Cursor.Position)) Is Nothing Then

                    ProsthikiRandevou("ProsthikiRandevou")

                End If

            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Sub

    Private Sub UltraWeekView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraWeekView1.DoubleClick

        DoubleClickOnAppointment()

    End Sub

    Private Sub UltraMonthViewSingle1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraMonthViewSingle1.DoubleClick

        DoubleClickOnAppointment()

    End Sub

    Private Sub frmAsthenisRandevou_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        Cursor.Current = Cursors.Default

    End Sub


    Private Property LoadRandevouOnMouseUpFlag() As Boolean
        Get
            LoadRandevouOnMouseUpFlag = mblnLoadRandevouOnMouseUpFlag
        End Get
        Set(ByVal Value As Boolean)
            mblnLoadRandevouOnMouseUpFlag = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs a pending full reload once, then clears the lock. The timer restarts only after a
    ''' left-button release.
    ''' </summary>
    Private Sub UltraDayView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraDayView1.MouseUp

        If LoadRandevouOnMouseUpFlag Then
            LoadRandevouOnMouseUpFlag = False
            LoadRandevou(True)
        End If

        RandevouLocked = False

        If e.Button = MouseButtons.Left Then

            PubFrmMain.CheckRandevouTimer.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' A Delete button clears the choice. A Glyph button opens the chosen record through
    ''' LoadPatient or, if nothing is chosen, the selection list.
    ''' </summary>
    Private Sub txtProepilegmenosAsthenis_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtProepilegmenosAsthenis.ButtonPressed

        Try
            Cursor.Current = Cursors.WaitCursor

            If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then

                EpilegmenosAsthenis(0) = Nothing

            ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then

                If Not EpilegmenosAsthenis(0) Is Nothing Then

                    LoadPatient(EpilegmenosAsthenis(0).ID, True)

                Else

                    SelectDefaultPatient()

                End If

            End If

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        Finally

            Cursor.Current = Cursors.Default

        End Try
    End Sub

    Private Sub UltraDayView1_BeforeAppointmentToolTipDisplayed(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeAppointmentToolTipDisplayedEventArgs) Handles UltraDayView1.BeforeAppointmentToolTipDisplayed

        ' Appointment tooltips are suppressed in the day view.
        e.Cancel = True

    End Sub

    ''' <summary>
    ''' Adds an entry at the selected time slot. When no slot is selected, its start date equals
    ''' Date.MinValue, and the entry then spans cDateFuncs.MinDate to MaxDate of oSelectedDate.
    ''' Adding is refused while any appointment is selected.
    ''' </summary>
    Private Sub ProsthikiRandevou(ByVal strAction As String)

        If UltraCalendarInfo1.SelectedAppointments.Count > 0 Then

            MessageBox.Show(rm.GetString("APT_SELECT_EMPTY_POSITION"), rm.GetString("APT_CANNOT_ADD_APT"), MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            Dim dteEnarksi As Date = UltraDayView1.SelectedTimeSlotRange.StartDateTime
            Dim strEnarksi As String, strLiksi As String

            If dteEnarksi.Date = Date.MinValue Then
                Dim objDates As New GenLib.cDateFuncs
                strEnarksi = objDates.MinDate(oSelectedDate).ToString
                strLiksi = objDates.MaxDate(oSelectedDate).ToString

            Else

                strEnarksi = UltraDayView1.SelectedTimeSlotRange.StartDateTime.ToString
                strLiksi = UltraDayView1.SelectedTimeSlotRange.EndDateTime.ToString

            End If

            ' The entry is inserted directly only when something is chosen in EpilegmenosAsthenis,
            ' the action is ProsthikiRandevou and Control is not held; in every other case the
            ' dialog opens.
            If Not EpilegmenosAsthenis(0) Is Nothing And strAction = "ProsthikiRandevou" And Not ControlKeyDown Then

                Dim oAR As New cAstheniRandevou

                With oAR

                    .oObjDB = PubObjDB
                    .IDAstheni = EpilegmenosAsthenis(0).ID
                    ' Enarksi and Liksi carry the MySQL format for Insert and are then replaced by
                    ' the plain string form that the subject shows. Insert must come between the
                    ' two assignments.
                    .Enarksi = DataFunctions.getMySQLDateAndTime(CDate(strEnarksi))
                    .Liksi = DataFunctions.getMySQLDateAndTime(CDate(strLiksi))
                    .AutoDelete = PubObjNINI.Configs("Randevou").GetBoolean("RandevouAutoDelete", False)
                    .AutoKatastasi = PubObjNINI.Configs("Randevou").GetBoolean("RandevouAutoKatastasi", True)
                    ' State 0 is labelled PENDING and drawn in red.
                    .KatastasiRandevou = 0
                    .oProvider = cboProvider.SelectedItem.Obj
                    .Insert()
                    .AstheniEponimo = EpilegmenosAsthenis(0).Eponimo
                    .AstheniOnoma = EpilegmenosAsthenis(0).Onoma
                    .Enarksi = CDate(strEnarksi).ToString
                    .Liksi = CDate(strLiksi).ToString

                    Call InsertAppointmentInCalendar(oAR)

                    Call UpdateRandevouAndRecalls()

                End With

            Else

                Dim frm As New frmAstheniRandevouDialog

                frm.StartPosition = FormStartPosition.CenterScreen
                frm.txtEnarksi.Text = strEnarksi
                frm.txtLiksi.Text = strLiksi

                ' The dialog starts with nothing chosen. The note action, or a held Control,
                ' presets state 3.
                frm.EpilegmenosAsthenis(0) = Nothing

                If strAction = "ProsthikiSimeiwsis" Or ControlKeyDown Then
                    frm.SelectComboKatastasi(3)
                End If

                ' The provider and its description are copied into the dialog only when a provider
                ' is selected here.
                If Not cboProvider.SelectedItem Is Nothing Then
                    SelectItemInCombo(cboProvider.SelectedItem.Id, frm.cboProvider)
                    ChangeProviderDescription(frm.cboProvider, CDate(strEnarksi))
                End If

                frm.NewRecord = True
                frm.CallerForm = Me
                frm.ShowDialog()

                ControlKeyDown = False

            End If

            ControlKeyDown = False

        End If

    End Sub

    Private Sub UltraContextMenu_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraContextMenu.ToolClick

        ' Dispatches the context-menu items by tool key.
        Select Case e.Tool.Key

            Case "ProsthikiRandevou"

                Try

                    Call ProsthikiRandevou("ProsthikiRandevou")

                Catch ex As Exception

                    PubObjErr.ShowBadError(ex, "")

                End Try


            Case "ProvoliRandevou"


                DoubleClickOnAppointment()

            ' Deleting removes the appointments from UltraCalendarInfo1, and each Remove raises
            ' BeforeAppointmentRemoved, which asks for confirmation and deletes the record. With
            ' two or more selected, the appointments are first copied into an array, because
            ' removing them changes the selection being enumerated. Example: three selected
            ' appointments give intCount 2 and an array of three slots.
            Case "DiagrafiRandevou"

                Try

                    Cursor.Current = Cursors.WaitCursor

                    PubFrmMain.CheckRandevouTimer.Enabled = False

                    Dim oAR As Appointment

                    Dim intCount As Integer = UltraCalendarInfo1.SelectedAppointments.Count - 1
                    Dim intIndex As Integer

                    Dim AppointmentToRemove(intCount) As Appointment
                    Dim AppointmentAppointment As Appointment

                    If intCount > 0 Then

                        intIndex = 0
                        For Each oAR In UltraCalendarInfo1.SelectedAppointments
                            For Each AppointmentAppointment In UltraCalendarInfo1.Appointments
                                If AppointmentAppointment Is oAR Then
                                    AppointmentToRemove(intIndex) = AppointmentAppointment
                                    intIndex += 1
                                End If
                            Next

                        Next

                        For Each oAR In AppointmentToRemove
                            UltraCalendarInfo1.Appointments.Remove(oAR)
                        Next

                    Else
                        For Each oAR In UltraCalendarInfo1.SelectedAppointments
                            UltraCalendarInfo1.Appointments.Remove(oAR)
                        Next
                    End If

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex, "")
                Finally

                    Cursor.Current = Cursors.Default

                    PubFrmMain.CheckRandevouTimer.Enabled = True

                End Try

            Case "ProsthikiSimeiwsis"

                Try

                    ProsthikiRandevou("ProsthikiSimeiwsis")

                Catch ex As Exception

                    PubObjErr.ShowBadError(ex, "")

                End Try

            Case "ProvoliAstheni"

                Try

                    PubFrmMain.CheckRandevouTimer.Enabled = False

                    If Not oAppointmentMouseIsDown Is Nothing Then
                        Cursor.Current = Cursors.WaitCursor
                        Dim strIDAstheni As String = CType(oAppointmentMouseIsDown.Tag, cAstheniRandevou).IDAstheni

                        ' IDAstheni "-1" marks an entry with no linked record. Exit Sub still runs
                        ' Finally, so the cursor and timer are restored.
                        If strIDAstheni = "-1" Then
                            MessageBox.Show(rm.GetString("NO_RELATED_PATIENT"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        LoadPatient(strIDAstheni, True)


                    End If


                Catch ex As Exception

                    PubObjErr.ShowBadError(ex, "")

                Finally

                    Cursor.Current = Cursors.Default

                    PubFrmMain.CheckRandevouTimer.Enabled = True

                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Deletion started inside the month and week views is cancelled, so appointments are removed
    ''' only through the context menu.
    ''' </summary>
    Private Sub UltraMonthViewSingle1_BeforeActivitiesDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeActivitiesDeletedEventArgs) Handles _
                    UltraMonthViewSingle1.BeforeActivitiesDeleted

        e.Cancel = True

    End Sub

    Private Sub UltraWeekView1_BeforeActivitiesDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeActivitiesDeletedEventArgs) Handles _
            UltraWeekView1.BeforeActivitiesDeleted

        e.Cancel = True

    End Sub

    Private m_RandevouLocked As Boolean = False

    Public Property RandevouLocked() As Boolean Implements IRandevou.RandevouLocked
        Get
            RandevouLocked = m_RandevouLocked
        End Get
        Set(ByVal Value As Boolean)
            m_RandevouLocked = Value
        End Set
    End Property

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click

        Dim o = New frmAstheniRandevouOptions
        o.FillFormWithObjectData()
        o.StartPosition = FormStartPosition.CenterParent
        o.DataSaved = True
        o.ShowDialog()

        ' Cleared after the modal dialog, as after each dialog in this form.
        ControlKeyDown = False

    End Sub

    Private Sub UltraMonthViewSingle1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles UltraMonthViewSingle1.DragOver

        UltraMonthViewSingle1.DoDragDrop(Nothing, DragDropEffects.None)

    End Sub


    ''' <summary>
    ''' A right click on the multi-month navigator jumps back to today. Today's Day is created if
    ''' needed, made the only selected day and made the active day.
    ''' </summary>
    Private Sub UltraMonthViewMulti1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraMonthViewMulti1.MouseUp

        Try

            If e.Button = MouseButtons.Right Then

                Dim oDay As Day = UltraCalendarInfo1.GetDay(Now, True)
                UltraCalendarInfo1.SelectedDateRanges.Clear()
                oDay.Selected = True
                UltraCalendarInfo1.ActiveDay = oDay

            End If


        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        End Try

    End Sub

    ''' <summary>
    ''' Writes moves and resizes back to the database. The state of the AppointmentPropertyChanged
    ''' event ID acts as a guard: while it is off, changes made by this form's own code are ignored.
    ''' The new start and end go to Modify in MySQL format, then the subject and colours are rebuilt
    ''' with the event muted so that the restyle does not re-enter this handler.
    ''' </summary>
    Private Sub UltraCalendarInfo1_CalendarInfoChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.CalendarInfoChangedEventArgs) Handles UltraCalendarInfo1.CalendarInfoChanged

        If Not UltraCalendarInfo1.EventManager.IsEnabled(CalendarInfoEventIds.AppointmentPropertyChanged) Then Exit Sub

        ' the PropChangeInfo object contains information about the change 
        ' to the appointment object.

        ' find the source of the change if it was an Appointment.
        Dim oAppointment As Appointment = _
           CType(e.PropChangeInfo.FindSource _
                (GetType(Appointment)), Appointment)

        If Not oAppointment Is Nothing Then

            Try

                Dim oAR As cAstheniRandevou = New cAstheniRandevou

                ' The new object is replaced at once by the appointment's tagged record, so Modify
                ' updates that record.
                oAR = oAppointment.Tag

                With oAR

                    .Enarksi = DataFunctions.getMySQLDateAndTime(oAppointment.StartDateTime)
                    .Liksi = DataFunctions.getMySQLDateAndTime(oAppointment.EndDateTime)
                    .Modify()
                    .Enarksi = oAppointment.StartDateTime.ToString
                    .Liksi = oAppointment.EndDateTime.ToString

                    UltraCalendarInfo1.EventManager.SetEnabled(CalendarInfoEventIds.AppointmentPropertyChanged, False)

                    InsertAppointmentInCalendar(oAR, True, oAppointment)

                End With
            Catch ex As Exception

                PubObjErr.ShowBadError(ex, "")

            Finally

                UltraCalendarInfo1.EventManager.SetEnabled(CalendarInfoEventIds.AppointmentPropertyChanged, True)

            End Try
        End If

    End Sub


    Private Sub UltraContextMenu_AfterToolCloseup(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolDropdownEventArgs) Handles UltraContextMenu.AfterToolCloseup

        ' The timer is off from the moment the menu drops down until it closes.
        PubFrmMain.CheckRandevouTimer.Enabled = True

    End Sub


    Private Sub UltraContextMenu_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles UltraContextMenu.BeforeToolDropdown

        PubFrmMain.CheckRandevouTimer.Enabled = False

    End Sub


    ''' <summary>
    ''' Runs for every UI element the day view builds but acts only on a day's all-day area. It
    ''' finds that element among the children at a fixed path in the day view's element tree and
    ''' uses its position there as an index into VisibleDays. That path must therefore list one
    ''' element per visible day, in the same order. The new button lists that date's entries from
    ''' PubObjEortes and carries the date in Appearance.Tag for OnCustomButtonClick.
    ''' </summary>
    Public Sub AfterCreateChildElements(ByVal parent As Infragistics.Win.UIElement) _
            Implements Infragistics.Win.IUIElementCreationFilter.AfterCreateChildElements

        ' Any exception is dropped, so the view's element creation goes on.
        Try

            If Not TypeOf parent Is Infragistics.Win.UltraWinSchedule.DayView.AllDayEventAreaDayUIElement Then Exit Sub

            ' add a button to the all-day area of the matching visible day

            Dim oAreaDayUIElement As Infragistics.Win.UltraWinSchedule.DayView.AllDayEventAreaDayUIElement

            Dim parentButton As Infragistics.Win.ButtonUIElement = Nothing
            Dim intIndex As Integer

            For Each oAreaDayUIElement In UltraDayView1.UIElement.ChildElements(0).ChildElements(1).ChildElements(1).ChildElements
                If oAreaDayUIElement Is parent Then


                    Dim newButton As New Infragistics.Win.ButtonUIElement(parent)
                    Dim dteDate As Date


                    dteDate = UltraDayView1.VisibleDays(intIndex).Date

                    ' Each category is queried for dteDate before its Name is read into the button
                    ' text.
                    PubObjEortes.Onomastiki.LipsiStoixeiwn(dteDate)
                    PubObjEortes.Thriskeftiki.LipsiStoixeiwn(dteDate)
                    PubObjEortes.Ethniki.LipsiStoixeiwn(dteDate)
                    PubObjEortes.Pagosmia.LipsiStoixeiwn(dteDate)
                    PubObjEortes.Simeiwsi.LipsiStoixeiwn(dteDate)

                    Dim oEorti As Eortologio.cEortiKiniti()
                    oEorti = PubObjEortes.Kiniti.LipsiStoixeiwn(dteDate)

                    Dim strFields As String() = {PubObjEortes.Onomastiki.Name, PubObjEortes.Thriskeftiki.Name, PubObjEortes.Ethniki.Name, PubObjEortes.Pagosmia.Name, PubObjEortes.Simeiwsi.Name}
                    Dim strTitles As String() = {rm.GetString("NAME_DAY"), rm.GetString("RELIGIOUS_HOLIDAY"), rm.GetString("NATIONAL_HOLIDAY"), rm.GetString("WORLD_DAY"), rm.GetString("NOTE")}

                    ' Each movable entry appends one field and the title MOVABLE_EVENT, which
                    ' keeps the two arrays aligned. Example: two entries grow both arrays from
                    ' five items to seven.
                    If Not oEorti Is Nothing Then
                        For Each t As Eortologio.cEortiKiniti In oEorti
                            ReDim Preserve strFields(strFields.GetUpperBound(0) + 1)
                            strFields(strFields.GetUpperBound(0)) = t.Name
                            ReDim Preserve strTitles(strTitles.GetUpperBound(0) + 1)
                            strTitles(strTitles.GetUpperBound(0)) = rm.GetString("MOVABLE_EVENT")
                        Next
                    End If

                    ' MakeSearatedString receives the aligned arrays, with ": " and ",   " as
                    ' separators.
                    newButton.Text = MakeSearatedString(strFields, strTitles, ": ", ",   ")

                    Dim oAppearance As New Appearance()

                    oAppearance.ForeColor = Color.DarkSlateBlue
                    oAppearance.Tag = dteDate

                    newButton.Appearance = oAppearance

                    parentButton = newButton

                End If
                intIndex += 1
            Next

            ' add the click handler of the button
            AddHandler parentButton.ElementClick, AddressOf OnCustomButtonClick

            ' set the button's dimensions
            Dim rParentButton As Rectangle = parent.RectInsideBorders


            ' The button takes the parent's inner rectangle but the parent's full width.
            rParentButton.Width = parent.Rect.Width


            parentButton.Rect = rParentButton

            ' fake a size-to-fit container here so that all existing child elements are 
            ' resized/repositioned

            Dim e As Infragistics.Win.UIElement

            ' Each child that starts left of the button's right edge is moved to that edge and
            ' narrowed by the same amount. Example: with the button's right edge at 100, a child
            ' at X 40 with width 200 becomes X 100 with width 140.
            For Each e In parent.ChildElements

                Dim rChild As Rectangle = e.Rect

                If rChild.Left < rParentButton.Right Then

                    rChild.Width = rChild.Width - (rParentButton.Right - rChild.Left)
                    rChild.X = rChild.X + (rParentButton.Right - rChild.Left)

                    e.Rect = rChild

                End If

            Next e


            ' add the button to the childElements
            parent.ChildElements.Add(parentButton)


        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Returns the default False, so the day view creates its child elements normally before
    ''' AfterCreateChildElements adds the button.
    ''' </summary>
    Public Function BeforeCreateChildElements(ByVal parent As Infragistics.Win.UIElement) _
        As Boolean Implements Infragistics.Win.IUIElementCreationFilter.BeforeCreateChildElements
    End Function

    Private Sub UltraCalendarInfo1_BeforeSelectedDateRangeChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfo1.BeforeSelectedDateRangeChange
        ' Stops the control's own message when a selection goes over the maximum number of
        ' selected days.
        e.DisplayMaxSelectedDaysErrorMsg = False
    End Sub

    ''' <summary>
    ''' Hit-tests the click on the ButtonEdit and opens the selection list only when a button was
    ''' hit.
    ''' </summary>
    Private Sub txtProepilegmenosAsthenis_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtProepilegmenosAsthenis.MouseClick

        Try

            Me.Cursor = Cursors.WaitCursor

            Dim be As DevExpress.XtraEditors.ButtonEdit = TryCast(sender, DevExpress.XtraEditors.ButtonEdit)

            Dim viewInfo As ButtonEditViewInfo = TryCast(be.GetViewInfo(), ButtonEditViewInfo)

            Dim hi As EditHitInfo = viewInfo.CalcHitInfo(New Point(e.X, e.Y))

            If hi.HitTest = EditHitTest.Button Then

                SelectDefaultPatient()

            End If

        Catch ex As Exception

            PubObjErr.ShowBadError(ex, "")

        Finally

            Me.Cursor = Cursors.Default

        End Try


    End Sub

    ''' <summary>
    ''' Passes this form as ICaller, so the list form reports back through the IEpilogiAstheni
    ''' interface that this form implements.
    ''' </summary>
    Private Sub SelectDefaultPatient()

        Dim o = New frmListAstheneisEpilogi
        o.ICaller = Me
        o.StartPosition = FormStartPosition.CenterScreen
        o.ShowDialog()

        ControlKeyDown = False

    End Sub

    Private Sub LoadProviders()

        ' The provider label and combo become visible only when LoadProvidersInCombo reports more
        ' than one entry.
        If LoadProvidersInCombo(cboProvider) > 1 Then
            lblProvider.Visible = True
            cboProvider.Visible = True
            cboProvider.BringToFront()
        End If

    End Sub

End Class
