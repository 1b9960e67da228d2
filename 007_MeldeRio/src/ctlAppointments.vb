Imports DevExpress.XtraBars
Imports DevExpress.XtraScheduler
Imports MainWrk
Imports MainWrk.modEnums

''' <summary>
''' The appointment book: the appointments of ASTHENWNRANDEVOU in a scheduler, one column per
''' doctor (PROVIDERS), coloured by APPOINTMENT_LABELS. Moving, editing and deleting an
''' appointment writes it back at once; a new appointment is booked for the selected patient.
''' The bar carries the Google Calendar sync button that modPublicMethods drives.
''' </summary>
Public Class ctlAppointments
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' What LoadSchedulerData reloads for each value: All reads resources, labels and appointments.
    ''' Appointments reads appointments only. Resources reads resources only. Labels and
    ''' AppointmentsAndLabels both read labels and then appointments.
    ''' </summary>
    Public Enum enumSchedulerData
        All = 0
        Appointments = 1
        Resources = 2
        Labels = 3
        AppointmentsAndLabels = 4
    End Enum

    ''' <summary>
    ''' Owns the bar manager and the scheduler storage, which are created with it.
    ''' </summary>
    Private components As New System.ComponentModel.Container
    Friend WithEvents BarManager1 As New BarManager(components)
    Friend BarTools As New Bar(BarManager1)
    Friend WithEvents BarButtonNew As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarButtonPatient As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarButtonToday As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarButtonDay As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarButtonWorkWeek As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarButtonWeek As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarButtonOptions As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarButtonCalendarSync As New BarButtonItem(BarManager1, "Google Calendar")
    Private barDockControlTop As New BarDockControl(BarManager1, BarDockStyle.Top)
    Friend WithEvents SchedulerControl1 As New SchedulerControl
    Friend WithEvents SchedulerStorage1 As New SchedulerStorage(components)
    Friend DateNavigator1 As New DateNavigator

    ''' <summary>
    ''' The table bound to the storage, replaced by a new one on each load. It is Nothing until the
    ''' first load, and FetchAppointments tests for that.
    ''' </summary>
    Private dtAppointments As DataTable
    Private dtResources As DataTable
    ''' <summary>APPOINTMENT_LABELS.ID of each entry of the storage's label list, in order.</summary>
    Private lstLabelIDs As New List(Of Integer)
    Private mobjAsthenis As cAsthenis
    ''' <summary>
    ''' Starts True, so by default only the days on screen (plus a week either side) are read.
    ''' </summary>
    Private mblnAllowFetchDataEvent As Boolean = True

    Public Sub New()
        MyBase.New()
        BarButtonNew.Caption = rm.GetString("NEW_APT")
        BarButtonPatient.Caption = rm.GetString("PATIENTS")
        BarButtonToday.Caption = rm.GetString("TODAY")
        BarButtonDay.Caption = rm.GetString("DAY")
        BarButtonWorkWeek.Caption = "5 " & rm.GetString("DAYS")
        BarButtonWeek.Caption = "7 " & rm.GetString("DAYS")
        BarButtonOptions.Caption = "..."
        BarTools.DockStyle = BarDockStyle.Top
        BarTools.AddItems(New BarItem() {BarButtonNew, BarButtonPatient, BarButtonToday, BarButtonDay, BarButtonWorkWeek, BarButtonWeek, BarButtonOptions, BarButtonCalendarSync})
        ' Hidden here; InitControl hands the control to SetGoogleCalendarSyncUI once the data is
        ' loaded.
        BarButtonCalendarSync.Visibility = BarItemVisibility.Never

        DateNavigator1.Dock = DockStyle.Left
        DateNavigator1.SchedulerControl = SchedulerControl1
        SchedulerControl1.Dock = DockStyle.Fill
        SchedulerControl1.Storage = SchedulerStorage1
        ' Resource grouping splits the columns by the ResourceId mapping (PROVIDERID) set below.
        SchedulerControl1.GroupType = SchedulerGroupType.Resource

        ' These names are columns of the table LoadAppointmentsData builds. SUBJECT and
        ' LABEL_INDEX do not come from the database; that method adds and fills them.
        With SchedulerStorage1.Appointments.Mappings
            .AppointmentId = "ID"
            .Start = "ENARKSI"
            .End = "LIKSI"
            .Subject = "SUBJECT"
            .Description = "SIMIOSEIS"
            .AllDay = "ALLDAY"
            .Status = "KATASTASI"
            .Label = "LABEL_INDEX"
            .ResourceId = "PROVIDERID"
        End With
        ' Custom fields carry the patient columns and the two flags with each appointment, so they
        ' stay in the bound row that SaveAppointment reads back. Each name must match a column of
        ' the appointment query.
        For Each field As String In New String() {"IDASTHENI", "ONOMA", "EPONIMO", "PERTIL1", "PERTIL2", "PERTIL3", "PERTIL4", "TIL1", "TIL2", "TIL3", "TIL4", "AUTODELETE", "AUTOKATASTASI"}
            SchedulerStorage1.Appointments.CustomFieldMappings.Add(New AppointmentCustomFieldMapping(field, field))
        Next
        SchedulerStorage1.Resources.Mappings.Id = "ID"
        SchedulerStorage1.Resources.Mappings.Caption = "NAME"
        SchedulerStorage1.Resources.Mappings.Color = "APPOINTMENTCOLOR"

        ' The Fill control is added first so it docks last and takes the space the navigator
        ' (left) and the bar (top) leave.
        Me.Controls.Add(SchedulerControl1)
        Me.Controls.Add(DateNavigator1)
        Me.Controls.Add(barDockControlTop)
        BarManager1.Form = Me
        Me.Size = New Size(900, 600)
        Me.Dock = DockStyle.Fill
    End Sub

#Region "Properties"

    ''' <summary>
    ''' True: only the appointments of the days on screen are read, again on every move. False:
    ''' the appointments of the days the options name (RandevouHmeresEmfanisis) before and after
    ''' today are read once.
    ''' </summary>
    Public Property AllowFetchDataEvent() As Boolean
        Get
            Return mblnAllowFetchDataEvent
        End Get
        Set(ByVal value As Boolean)
            mblnAllowFetchDataEvent = value
        End Set
    End Property

    ''' <summary>The patient new appointments are booked for.</summary>
    Public Property EpilegmenosAsthenis(Optional ByVal intCaller As Source = Source.List) As cAsthenis
        Get
            Return mobjAsthenis
        End Get
        Set(ByVal value As cAsthenis)
            mobjAsthenis = value
            ' The caption is surname then first name, trimmed: Eponimo "Papas" with an empty Onoma
            ' shows "Papas". Setting Nothing restores the PATIENTS caption.
            BarButtonPatient.Caption = If(value Is Nothing, rm.GetString("PATIENTS"), Trim(value.Eponimo & " " & value.Onoma))
        End Set
    End Property

#End Region

#Region "Loading"

    Public Sub InitControl(ByVal StartDate As Date)
        Try
            ' The view type is kept as an integer in the Randevou options section, with WorkWeek
            ' as the default.
            Dim view As Integer = PubObjNINI.Configs("Randevou").GetInt("SchedulerViewType", CInt(SchedulerViewType.WorkWeek))
            SchedulerControl1.ActiveViewType = CType(view, SchedulerViewType)
            ' Work hours and work days come first because LoadWorkDays may switch the view type.
            ' Start is then set before loading, because LoadSchedulerData reads the scheduler's
            ' VisibleInterval, which depends on both.
            SetWorkTime(False)
            LoadWorkDays()
            SchedulerControl1.Start = StartDate
            LoadSchedulerData(enumSchedulerData.All, True, False)
            SetGoogleCalendarSyncUI(Me)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reads again what Data names from the database. KeepDate keeps the days on screen; otherwise
    ''' the scheduler goes to today. With ShowWaitCursor the wait cursor shows while reading.
    ''' </summary>
    Public Sub LoadSchedulerData(ByVal Data As enumSchedulerData, ByVal KeepDate As Boolean, Optional ByVal ShowWaitCursor As Boolean = False)
        Try
            If ShowWaitCursor Then Cursor.Current = Cursors.WaitCursor
            ' BeginUpdate and EndUpdate batch the resource, label and appointment changes into one
            ' storage update.
            SchedulerStorage1.BeginUpdate()
            If Data = enumSchedulerData.All OrElse Data = enumSchedulerData.Resources Then LoadResources()
            ' Labels load before appointments because LoadAppointmentsData turns each LABELID into
            ' a position in lstLabelIDs.
            If Data = enumSchedulerData.All OrElse Data = enumSchedulerData.Labels OrElse Data = enumSchedulerData.AppointmentsAndLabels Then LoadLabels()
            ' Every value except Resources reloads the appointments, Labels included.
            If Data <> enumSchedulerData.Resources Then LoadAppointmentsData(SchedulerControl1.VisibleInterval)
            SchedulerStorage1.EndUpdate()
            If Not KeepDate Then SchedulerControl1.Start = Today
            SchedulerControl1.RefreshData()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' The default cursor is set back even when ShowWaitCursor was False or the load
            ' failed.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>Reloads everything, keeping the days on screen (after a calendar sync).</summary>
    Public Sub ReloadShedulerData(ByVal ShowWaitCursor As Boolean)
        LoadSchedulerData(enumSchedulerData.All, True, ShowWaitCursor)
    End Sub

    Private Sub LoadResources()
        ' Only doctors with NOT_IN_APPOINTMENT = 0 and CHHIDE = 0 become columns, in LISTPOSITION
        ' order.
        dtResources = PubObjDB.GetDataSet("SELECT ID, NAME, APPOINTMENTCOLOR FROM PROVIDERS WHERE NOT_IN_APPOINTMENT = 0 AND CHHIDE = 0 ORDER BY LISTPOSITION").Tables(0)
        SchedulerStorage1.Resources.DataSource = dtResources
    End Sub

    Private Sub LoadLabels()
        Dim dt As DataTable = PubObjDB.GetDataSet("SELECT ID, NAME, COLOR FROM APPOINTMENT_LABELS ORDER BY ID").Tables(0)
        SchedulerStorage1.Appointments.Labels.Clear()
        lstLabelIDs.Clear()
        ' Index 0 is a blank white label paired with ID -1. Real labels start at 1, so IDs 3 and 7
        ' give lstLabelIDs = [-1, 3, 7].
        SchedulerStorage1.Appointments.Labels.Add(Color.White, "")
        lstLabelIDs.Add(-1)
        For Each row As DataRow In dt.Rows
            ' COLOR holds an ARGB integer; a NULL colour shows white and a NULL name shows empty.
            SchedulerStorage1.Appointments.Labels.Add(If(IsDBNull(row("COLOR")), Color.White, Color.FromArgb(CInt(row("COLOR")))), CStr(ConvertDBNull(row("NAME"), "")))
            lstLabelIDs.Add(CInt(row("ID")))
        Next
    End Sub

    Private Sub LoadAppointmentsData(ByVal Interval As TimeInterval)
        Dim apo As Date, ews As Date
        If AllowFetchDataEvent Then
            ' With fetching on, the read reaches a week past each side of the interval shown: an
            ' interval from the 10th to the 15th reads the 3rd to the 22nd.
            apo = Interval.Start.AddDays(-7)
            ews = Interval.End.AddDays(7)
        Else
            ' With fetching off the window is fixed around today. With days = 90 it runs from
            ' today-90 to the midnight that starts today+91, so appointments starting any time on
            ' today+90 are included.
            Dim days As Integer = PubObjNINI.Configs("Randevou").GetInt("RandevouHmeresEmfanisis", 90)
            apo = Today.AddDays(-days)
            ews = Today.AddDays(days + 1)
        End If
        Dim cmd As IDbCommand = PubObjDB.Connection.CreateCommand()
        ' The overlap test (starts before the window's end and ends after its start) also takes
        ' appointments that cross either edge of the window.
        cmd.CommandText = "SELECT R.ID, R.IDASTHENI, R.ENARKSI, R.LIKSI, R.SIMIOSEIS, R.KATASTASI, R.AUTODELETE, R.AUTOKATASTASI, R.ALLDAY, R.PROVIDERID, R.LABELID, " & _
                          "A.ONOMA, A.EPONIMO, A.PERTIL1, A.PERTIL2, A.PERTIL3, A.PERTIL4, A.TIL1, A.TIL2, A.TIL3, A.TIL4 " & _
                          "FROM ASTHENWNRANDEVOU R LEFT JOIN ASTHENEIS A ON A.ID = R.IDASTHENI WHERE R.ENARKSI < @EWS AND R.LIKSI > @APO"
        PubObjDB.DBFace.AddParameter(cmd, "@APO", apo)
        PubObjDB.DBFace.AddParameter(cmd, "@EWS", ews)
        Dim dt As New DataTable("ASTHENWNRANDEVOU")
        Using reader As IDataReader = cmd.ExecuteReader()
            dt.Load(reader)
        End Using
        ' A new appointment's row gets its ID only after the scheduler has added it.
        dt.PrimaryKey = Nothing
        ' Load can leave columns read-only or non-nullable. They are opened so the storage can
        ' write any mapped field and leave the patient columns empty on a new appointment.
        dt.Constraints.Clear()
        For Each col As DataColumn In dt.Columns
            col.ReadOnly = False
            col.AllowDBNull = True
        Next
        ' Neither column exists in the database, and SaveAppointment writes neither back;
        ' LABEL_INDEX is turned back into LABELID there.
        dt.Columns.Add("SUBJECT", GetType(String))
        dt.Columns.Add("LABEL_INDEX", GetType(Integer))
        For Each row As DataRow In dt.Rows
            ' The subject is surname then first name: EPONIMO NULL with ONOMA "Maria" gives
            ' "Maria".
            row("SUBJECT") = Trim(ConvertDBNull(row("EPONIMO"), "") & " " & ConvertDBNull(row("ONOMA"), ""))
            ' LABELID becomes its position in lstLabelIDs. With [-1, 3, 7], LABELID 7 gives 2,
            ' while a NULL or an unknown ID such as 5 (IndexOf gives -1) gives 0, the blank label.
            row("LABEL_INDEX") = If(IsDBNull(row("LABELID")), 0, Math.Max(0, lstLabelIDs.IndexOf(CInt(row("LABELID")))))
        Next
        ' Filling SUBJECT and LABEL_INDEX marked every row Modified; accepting here makes the
        ' loaded rows unchanged again.
        dt.AcceptChanges()
        dtAppointments = dt
        SchedulerStorage1.Appointments.DataSource = dtAppointments
    End Sub

    Private Sub SchedulerStorage1_FetchAppointments(ByVal sender As Object, ByVal e As FetchAppointmentsEventArgs) Handles SchedulerStorage1.FetchAppointments
        Try
            ' dtAppointments is Nothing until the first LoadSchedulerData, so fetch events before
            ' that read nothing. With fetching off, the fixed window is already loaded.
            If AllowFetchDataEvent AndAlso dtAppointments IsNot Nothing Then LoadAppointmentsData(e.Interval)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

#End Region

#Region "Work time and layout"

    ''' <summary>The working hours of the options (RandevouOrarioEnarksi, RandevouOrarioLiksi).</summary>
    Public Sub SetWorkTime(ByVal ScrollToStart As Boolean)
        Dim apo As Integer = PubObjNINI.Configs("Randevou").GetInt("RandevouOrarioEnarksi", 8)
        Dim ews As Integer = PubObjNINI.Configs("Randevou").GetInt("RandevouOrarioLiksi", 21)
        For Each view As DayView In New DayView() {SchedulerControl1.DayView, SchedulerControl1.WorkWeekView, SchedulerControl1.WeekView}
            view.WorkTime.Start = TimeSpan.FromHours(apo)
            ' The end is never before the start: RandevouOrarioEnarksi 8 with RandevouOrarioLiksi
            ' 6 gives 08:00 to 08:00.
            view.WorkTime.End = TimeSpan.FromHours(Math.Max(apo, ews))
        Next
        ' The scheduler is redrawn only when the caller asks.
        If ScrollToStart Then SchedulerControl1.Refresh()
    End Sub

    ''' <summary>
    ''' The working days of the options (WorkDaySunday … WorkDaySaturday): the week view shows all
    ''' seven days when Saturday or Sunday is a working day, else the five-day week.
    ''' </summary>
    Public Sub LoadWorkDays()
        ' Any nonzero value marks a working day; only Sunday and Saturday are read here.
        Dim weekend As Boolean = PubObjNINI.Configs("Randevou").GetInt("WorkDaySunday", 0) <> 0 OrElse PubObjNINI.Configs("Randevou").GetInt("WorkDaySaturday", 0) <> 0
        SchedulerControl1.WorkWeekView.Enabled = Not weekend
        ' With the work-week view disabled, an active work-week view is switched to the full week.
        If weekend AndAlso SchedulerControl1.ActiveViewType = SchedulerViewType.WorkWeek Then SchedulerControl1.ActiveViewType = SchedulerViewType.Week
    End Sub

    Public Sub SaveSchedulerLayout()
        Try
            ' Stored as the integer InitControl reads back for SchedulerViewType.
            PubObjNINI.Configs("Randevou").Set("SchedulerViewType", CInt(SchedulerControl1.ActiveViewType))
            PubObjNINI.Save()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

#End Region

#Region "Editing"

    ''' <summary>Goes to the day of the appointment and opens it.</summary>
    Public Sub LoadAppointmentInEditForm(ByVal AppointmentID As Integer, ByVal Enarksi As Date)
        Try
            SchedulerControl1.Start = Enarksi.Date
            ' Reloading after moving Start puts the appointment's day in the loaded set. If no
            ' loaded appointment has that ID, no form opens.
            LoadSchedulerData(enumSchedulerData.Appointments, True, False)
            For Each apt As Appointment In SchedulerStorage1.Appointments.Items
                If CInt(apt.Id) = AppointmentID Then
                    SchedulerControl1.ShowEditAppointmentForm(apt)
                    Exit For
                End If
            Next
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub SchedulerControl1_InitNewAppointment(ByVal sender As Object, ByVal e As AppointmentEventArgs) Handles SchedulerControl1.InitNewAppointment
        ' The patient picked in this control comes first, then the program-wide
        ' PubEpilegmenosAsthenis. With neither, the appointment gets no patient or subject.
        Dim oAsthenis As cAsthenis = If(EpilegmenosAsthenis, PubEpilegmenosAsthenis)
        e.Appointment.StatusId = KatastasiRandevou.Pending
        ' Defaults from the Randevou options: auto-delete off and auto-status on unless set
        ' otherwise.
        e.Appointment.CustomFields("AUTODELETE") = PubObjNINI.Configs("Randevou").GetBoolean("RandevouAutoDelete", False)
        e.Appointment.CustomFields("AUTOKATASTASI") = PubObjNINI.Configs("Randevou").GetBoolean("RandevouAutoKatastasi", True)
        If oAsthenis IsNot Nothing Then
            e.Appointment.CustomFields("IDASTHENI") = CInt(oAsthenis.ID)
            e.Appointment.Subject = Trim(oAsthenis.Eponimo & " " & oAsthenis.Onoma)
        End If
    End Sub

    Private Sub BarButtonNew_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarButtonNew.ItemClick
        Try
            Dim apt As Appointment = SchedulerStorage1.Appointments.CreateAppointment(AppointmentType.Normal, SchedulerControl1.SelectedInterval.Start, SchedulerControl1.SelectedInterval.End)
            If SchedulerControl1.SelectedResource IsNot Nothing Then apt.ResourceId = SchedulerControl1.SelectedResource.Id
            ' An appointment made in code gets the same defaults as one started in the scheduler
            ' by calling the handler directly.
            SchedulerControl1_InitNewAppointment(SchedulerControl1, New AppointmentEventArgs(apt))
            SchedulerControl1.ShowEditAppointmentForm(apt)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub SchedulerStorage1_AppointmentsInserted(ByVal sender As Object, ByVal e As PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsInserted
        Try
            For Each apt As Appointment In e.Objects
                ' The storage hands back the DataRowView it bound to the appointment; the row
                ' under it is what gets saved.
                Dim row As DataRow = CType(apt.GetRow(SchedulerStorage1), DataRowView).Row
                ' The generator's ID is written into the row before SaveAppointment, because the
                ' INSERT takes @ID from row("ID").
                row("ID") = PubObjDB.GetNewIdentity("ASTHENWNRANDEVOU_ID_GEN")
                SaveAppointment(row, True)
            Next
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub SchedulerStorage1_AppointmentsChanged(ByVal sender As Object, ByVal e As PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsChanged
        Try
            For Each apt As Appointment In e.Objects
                ' Saves by ID with an UPDATE; every mapped column is written again, not only the
                ' changed ones.
                SaveAppointment(CType(apt.GetRow(SchedulerStorage1), DataRowView).Row, False)
            Next
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>The row is deleted from the database first; if that fails the appointment stays.</summary>
    Private Sub SchedulerStorage1_AppointmentDeleting(ByVal sender As Object, ByVal e As PersistentObjectCancelEventArgs) Handles SchedulerStorage1.AppointmentDeleting
        Try
            Dim rv As DataRowView = TryCast(CType(e.Object, Appointment).GetRow(SchedulerStorage1), DataRowView)
            ' A row with no ID was never written to the database, so the storage removes it with
            ' no database call.
            If rv Is Nothing OrElse IsDBNull(rv("ID")) Then Exit Sub
            Dim oRandevou As New cAstheniRandevou
            oRandevou.oObjDB = PubObjDB
            oRandevou.Delete(CStr(rv("ID")), True)
        Catch ex As Exception
            ' Cancelling keeps the appointment in the scheduler when the database delete fails, so
            ' screen and database still agree.
            e.Cancel = True
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub SaveAppointment(ByVal row As DataRow, ByVal NewRecord As Boolean)
        Dim cmd As IDbCommand = PubObjDB.Connection.CreateCommand()
        If NewRecord Then
            cmd.CommandText = "INSERT INTO ASTHENWNRANDEVOU (ID, IDASTHENI, ENARKSI, LIKSI, SIMIOSEIS, KATASTASI, AUTODELETE, AUTOKATASTASI, ALLDAY, PROVIDERID, LABELID, CREATIONTIME) " & _
                              "VALUES (@ID, @IDASTHENI, @ENARKSI, @LIKSI, @SIMIOSEIS, @KATASTASI, @AUTODELETE, @AUTOKATASTASI, @ALLDAY, @PROVIDERID, @LABELID, @NOW)"
        Else
            cmd.CommandText = "UPDATE ASTHENWNRANDEVOU SET IDASTHENI = @IDASTHENI, ENARKSI = @ENARKSI, LIKSI = @LIKSI, SIMIOSEIS = @SIMIOSEIS, KATASTASI = @KATASTASI, AUTODELETE = @AUTODELETE, " & _
                              "AUTOKATASTASI = @AUTOKATASTASI, ALLDAY = @ALLDAY, PROVIDERID = @PROVIDERID, LABELID = @LABELID, LASTMODIFICATIONTIME = @NOW WHERE ID = @ID"
        End If
        Dim labelIndex As Integer = If(IsDBNull(row("LABEL_INDEX")), 0, CInt(row("LABEL_INDEX")))
        PubObjDB.DBFace.AddParameter(cmd, "@ID", row("ID"))
        ' A missing patient is written as -1 and a missing status as 0, not NULL.
        PubObjDB.DBFace.AddParameter(cmd, "@IDASTHENI", If(IsDBNull(row("IDASTHENI")), CObj(-1), row("IDASTHENI")))
        PubObjDB.DBFace.AddParameter(cmd, "@ENARKSI", row("ENARKSI"))
        PubObjDB.DBFace.AddParameter(cmd, "@LIKSI", row("LIKSI"))
        PubObjDB.DBFace.AddParameter(cmd, "@SIMIOSEIS", row("SIMIOSEIS"))
        PubObjDB.DBFace.AddParameter(cmd, "@KATASTASI", If(IsDBNull(row("KATASTASI")), CObj(0), row("KATASTASI")))
        ' The flags are written as 1 or 0, and NULL counts as False.
        PubObjDB.DBFace.AddParameter(cmd, "@AUTODELETE", If(ConvertDBNull(row("AUTODELETE"), False), 1, 0))
        PubObjDB.DBFace.AddParameter(cmd, "@AUTOKATASTASI", If(ConvertDBNull(row("AUTOKATASTASI"), False), 1, 0))
        PubObjDB.DBFace.AddParameter(cmd, "@ALLDAY", If(ConvertDBNull(row("ALLDAY"), False), 1, 0))
        PubObjDB.DBFace.AddParameter(cmd, "@PROVIDERID", row("PROVIDERID"))
        ' The label index goes back to its ID: with [-1, 3, 7], index 2 gives 7. Index 0 or any
        ' index outside the list gives NULL.
        PubObjDB.DBFace.AddParameter(cmd, "@LABELID", If(labelIndex > 0 AndAlso labelIndex < lstLabelIDs.Count, CObj(lstLabelIDs(labelIndex)), DBNull.Value))
        ' The same @NOW fills CREATIONTIME on insert and LASTMODIFICATIONTIME on update.
        PubObjDB.DBFace.AddParameter(cmd, "@NOW", Now)
        cmd.ExecuteNonQuery()
        ' Marks the row unchanged once the database has it, so it matches what was written.
        row.AcceptChanges()
    End Sub

#End Region

#Region "Bar"

    Private Sub BarButtonPatient_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarButtonPatient.ItemClick
        Dim frmAs As New frmListAstheneisEpilogi
        ' The receiver writes the picked patient through this control's EpilegmenosAsthenis, so
        ' the button caption follows.
        frmAs.ICaller = New PatientReceiver(Me)
        frmAs.StartPosition = FormStartPosition.CenterScreen
        frmAs.ShowDialog()
    End Sub

    Private Sub BarButtonToday_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarButtonToday.ItemClick
        ' Only the start date changes; the active view type stays.
        SchedulerControl1.Start = Today
    End Sub

    Private Sub BarButtonView_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarButtonDay.ItemClick, BarButtonWorkWeek.ItemClick, BarButtonWeek.ItemClick
        ' One handler serves the three view buttons and tells them apart by e.Item.
        If e.Item Is BarButtonDay Then
            SchedulerControl1.ActiveViewType = SchedulerViewType.Day
        ElseIf e.Item Is BarButtonWorkWeek Then
            SchedulerControl1.ActiveViewType = SchedulerViewType.WorkWeek
        Else
            SchedulerControl1.ActiveViewType = SchedulerViewType.Week
        End If
    End Sub

    Private Sub BarButtonOptions_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarButtonOptions.ItemClick
        Dim frm As New frmAstheniRandevouOptions
        frm.ofrmAstheneisRandevou = Me
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
    End Sub

    ''' <summary>Asks the Google Calendar worker to sync now instead of at its next interval.</summary>
    Private Sub BarButtonCalendarSync_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarButtonCalendarSync.ItemClick
        Try
            ' With no service provider, or no enabled worker, the click does nothing.
            If AsyncServiceProvider Is Nothing Then Exit Sub
            Dim worker = AsyncServiceProvider.GetFirstWorker(Of GoogleCalendarSyncWorker)()
            If worker IsNot Nothing AndAlso Not worker.Disabled Then
                ' The flag asks the worker to skip its wait once. The caption then shows the
                ' pending state, and ForeColor.Empty returns the text to its default colour.
                worker.OverrideIntervalOnce = True
                BarButtonCalendarSync.Caption = rm.GetString("SYNC_PENDING_GOOGLE_CALENDAR")
                BarButtonCalendarSync.Appearance.ForeColor = Color.Empty
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>Takes the patient picked in frmListAstheneisEpilogi.</summary>
    Private Class PatientReceiver
        Implements IEpilogiAstheni
        ''' <summary>
        ''' Reads and writes go through the control's property, so the picked patient also updates
        ''' its caption.
        ''' </summary>
        Private ReadOnly mctl As ctlAppointments
        Public Sub New(ByVal ctl As ctlAppointments)
            mctl = ctl
        End Sub
        Default Public Property EpilegmenosAsthenis(ByVal intCaller As Source) As cAsthenis Implements IEpilogiAstheni.EpilegmenosAsthenis
            Get
                Return mctl.EpilegmenosAsthenis
            End Get
            Set(ByVal value As cAsthenis)
                mctl.EpilegmenosAsthenis = value
            End Set
        End Property
    End Class

#End Region

End Class
