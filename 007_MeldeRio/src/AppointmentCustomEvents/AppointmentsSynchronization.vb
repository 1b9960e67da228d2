' Runs a two-way synchronization between the program's appointments and one Outlook calendar
' folder, and is driven from a BackgroundWorker. LoadAppointmentInStorage copies the database
' appointments into an in-memory scheduler storage and loads the sync records of appointments
' deleted locally. SynchronizeWithOutlook then runs the DevExpress Outlook export synchronizer
' over that storage. The AppointmentSynchronizing handler settles each item itself by writing to
' the database, to Outlook or to both, and cancels the library's own action for every delete and
' replace. AppointmentSynchronized then records links for newly exported items.
' SelectedCalendarPath, SyncFromDate, ObjDB, MySyncWorker and MySyncE must all be set before
' loading and synchronizing.
Imports DevExpress.XtraScheduler.Exchange
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Outlook.Interop
Imports MainWrk
Imports DataWrk

Namespace AppointmentCustomEvents
    Public Class AppointmentsSynchronization


        ''' <summary>
        ''' Created anew on each SynchronizeWithOutlook call; its two events carry all per-item work
        ''' below.
        ''' </summary>
        Private WithEvents ExportSynchronizer As AppointmentExportSynchronizer
        ''' <summary>
        ''' In-memory storage bound to a CustomEventList; it is the scheduler side that the
        ''' synchronizer compares with the Outlook folder.
        ''' </summary>
        Private WithEvents SchedulerStorage1 As New SchedulerStorage
        ''' <summary>
        ''' Keyed by Outlook entry id; holds sync records of appointments removed locally, so their
        ''' Outlook copies are deleted instead of being imported again.
        ''' </summary>
        Dim AptDictDeleted As New AppointmentSyncHelperDictionary
        Dim fSyncFromDate As Date
        Private fSelectedCalendarPath As String
        ''' <summary>
        ''' Both are dereferenced in AppointmentSynchronizing, so they must be set before
        ''' SynchronizeWithOutlook; setting MySyncE.Cancel tells the worker that the run was
        ''' cancelled.
        ''' </summary>
        Public MySyncWorker As System.ComponentModel.BackgroundWorker
        Public MySyncE As System.ComponentModel.DoWorkEventArgs
        ''' <summary>
        ''' Divisor for the progress percentage; SynchronizeWithOutlook never leaves it at zero.
        ''' </summary>
        Public objectCount As Integer
        Public ObjDB As DataWrk.cData
        ''' <summary>
        ''' Count of items handled in the current run, reset by SynchronizeWithOutlook.
        ''' </summary>
        Public iProgress As Integer = 0

        Public Property SelectedCalendarPath() As String
            Get
                Return fSelectedCalendarPath
            End Get

            Set(ByVal value As String)
                fSelectedCalendarPath = value
            End Set
        End Property


        Public Property SyncFromDate() As Date
            Get
                Return fSyncFromDate
            End Get

            Set(ByVal value As Date)
                fSyncFromDate = value
            End Set
        End Property

        Public Sub LoadAppointmentInStorage(ByVal ApColl As cAsthenwnRandevouCollection)
            ' Mappings are set first so the storage knows which CustomEvent properties to read
            ' when the list is bound.
            CreateMappings()
            Dim EventList As New CustomObjectsBinding.CustomEventList

            Dim apCustom As CustomObjectsBinding.CustomEvent
            For Each objAst As cAstheniRandevou In ApColl
                apCustom = New CustomObjectsBinding.CustomEvent(EventList)
                apCustom.StartTime = CDate(objAst.Enarksi)
                apCustom.EndTime = CDate(objAst.Liksi)
                apCustom.AllDay = objAst.AllDay
                ' An IDAstheni of "-1" marks entries such as those imported from Outlook; their
                ' Simioseis holds the subject on the first line and the description after it, and
                ' the two are split back apart here.
                If objAst.IDAstheni <> "-1" Then
                    apCustom.Subject = LTrim((objAst.AstheniEponimo & " " & objAst.AstheniOnoma))
                    apCustom.Description = objAst.Simioseis
                Else
                    Dim strTmp() As String
                    ' E.g. "Call\r\nLine1\r\nLine2" gives Subject "Call" and Description
                    ' "Line1\r\nLine2".
                    strTmp = GetSimeiwsi(objAst.Simioseis, StringSplitOptions.RemoveEmptyEntries)
                    apCustom.Subject = strTmp(0)
                    apCustom.Description = strTmp(1)
                End If
                ' Exposed as the OutlookId custom field, which the synchronizer uses as its
                ' foreign id to pair scheduler rows with existing Outlook items.
                apCustom.OutlookEntryId = objAst.OutlookEntryId
                ' Kept so the event handlers can reach the database object behind each scheduler
                ' row.
                apCustom.OriginalAppointment = objAst
                EventList.Add(apCustom)
            Next

            SchedulerStorage1.Appointments.DataSource = EventList
            AptDictDeleted.oDB = ObjDB
            ' Deleted-sync records are limited to the current user and to this calendar path.
            AptDictDeleted.LoadDeletedAppointmentsInCollection(AppointmentSyncHelper.CurrentUserID, SelectedCalendarPath)
        End Sub
        ''' <summary>
        ''' Splits on CR and LF separately, so with RemoveEmptyEntries blank lines vanish. Always
        ''' returns two elements: the first line and the remaining lines rejoined with CRLF. Empty
        ''' input gives two empty strings. E.g. "A\r\n\r\nB\r\nC" yields {"A", "B\r\nC"}.
        ''' </summary>
        Public Shared Function GetSimeiwsi(ByVal strIn As String, ByVal splitOptions As StringSplitOptions) As String()
            Dim aStr(1) As String

            Dim strTmp() As String = strIn.Split(vbCrLf.ToCharArray, splitOptions)

            If strTmp.Length > 1 Then
                aStr(0) = strTmp(0)
                aStr(1) = String.Join(vbCrLf, strTmp, 1, strTmp.Length - 1)
            ElseIf strTmp.Length = 1 Then
                aStr(0) = strTmp(0)
                aStr(1) = ""
            Else
                aStr(0) = ""
                aStr(1) = ""
            End If

            GetSimeiwsi = aStr
        End Function
        Private Sub CreateMappings()
            With SchedulerStorage1.Appointments.Mappings
                .Start = "StartTime"
                .[End] = "EndTime"
                .Subject = "Subject"
                .AllDay = "AllDay"
                .Description = "Description"
                .Label = "Label"
                .Location = "Location"
                .RecurrenceInfo = "RecurrenceInfo"
                .ReminderInfo = "ReminderInfo"
                .ResourceId = "OwnerId"
                .Status = "Status"
                .Type = "EventType"
            End With
            ' "OutlookId" must match the ForeignIdFieldName assigned in SynchronizeWithOutlook.
            SchedulerStorage1.Appointments.CustomFieldMappings.Add(New AppointmentCustomFieldMapping("OutlookId", "OutlookEntryId"))
        End Sub
        Public Sub SynchronizeWithOutlook()
            ExportSynchronizer = SchedulerStorage1.CreateOutlookExportSynchronizer()
            TryCast(ExportSynchronizer, DevExpress.XtraScheduler.Outlook.ISupportCalendarFolders).CalendarFolderName = SelectedCalendarPath
            ExportSynchronizer.ForeignIdFieldName = "OutlookId"
            ' The importer is used only to count Outlook items; the larger of the two counts sizes
            ' the progress.
            Dim Importer As AppointmentImporter = SchedulerStorage1.CreateOutlookImporter()
            TryCast(Importer, DevExpress.XtraScheduler.Outlook.ISupportCalendarFolders).CalendarFolderName = SelectedCalendarPath

            If Importer.SourceObjectCount > ExportSynchronizer.SourceObjectCount Then
                objectCount = CType(Importer.SourceObjectCount, Integer)
            Else
                objectCount = CType(ExportSynchronizer.SourceObjectCount, Integer)
            End If

            ' Prevents division by zero in the progress percentage when both sides are empty.
            If objectCount = 0 Then objectCount = 1
            iProgress = 0

            ' Raises AppointmentSynchronizing and AppointmentSynchronized for the items being
            ' compared.
            ExportSynchronizer.Synchronize()
        End Sub
        Private Sub ExportSynchronizer_AppointmentSynchronized(ByVal sender As Object, ByVal e As AppointmentSynchronizedEventArgs) Handles ExportSynchronizer.AppointmentSynchronized

            ' SyncOperation is set to Create only in AppointmentSynchronizing, for exports that it
            ' lets through, so a sync record is inserted only for scheduler appointments newly
            ' written to Outlook.
            Dim EventCus As CustomObjectsBinding.CustomEvent = CType(e.Appointment.GetRow(Me.SchedulerStorage1), CustomObjectsBinding.CustomEvent)

            If EventCus.SyncOperation = DevExpress.XtraScheduler.SynchronizeOperation.Create Then

                Dim SyncInfo As New AppointmentSyncHelper
                SyncInfo.ObjDB = ObjDB
                SyncInfo.AppointmentID = CInt(EventCus.OriginalAppointment.ID)
                ' Links the database appointment ID to the entry id held in the row's OutlookId
                ' field.
                SyncInfo.OutlookEntryId = EventCus.OutlookEntryId
                SyncInfo.UserID = MainWrk.AppointmentSyncHelper.CurrentUserID
                SyncInfo.SyncOperation = MainWrk.AppointmentSyncHelper.Operation.Insert
                SyncInfo.CalendarPath = SelectedCalendarPath
                SyncInfo.Insert()

            End If

        End Sub
        Private Sub ExportSynchronizer_AppointmentSynchronizing(ByVal sender As Object, ByVal e As AppointmentSynchronizingEventArgs) Handles ExportSynchronizer.AppointmentSynchronizing

            ' Once cancellation is requested, each remaining item is cancelled as it arrives and
            ' the worker result is marked as cancelled.
            If MySyncWorker.CancellationPending Then
                MySyncE.Cancel = True
                e.Cancel = True
            Else
                iProgress = iProgress + 1
                ' E.g. item 3 of 4 gives 75; the cap at 100 covers runs where more items arrive
                ' than objectCount.
                Dim iPercCompleted As Integer = Math.Min(100, CInt((iProgress / objectCount) * 100))
                MySyncWorker.ReportProgress(iPercCompleted)

                Dim ev As Outlook.OutlookAppointmentSynchronizingEventArgs = CType(e, Outlook.OutlookAppointmentSynchronizingEventArgs)

                ' Recurring appointments and those starting before SyncFromDate are left untouched
                ' on both sides.
                If Not e.Appointment Is Nothing AndAlso (e.Appointment.IsRecurring Or e.Appointment.Start < SyncFromDate) Then
                    e.Cancel = True
                    Return
                ElseIf Not ev.OutlookAppointment Is Nothing AndAlso (ev.OutlookAppointment.IsRecurring Or ev.OutlookAppointment.Start < SyncFromDate) Then
                    e.Cancel = True
                    Return
                End If

                Dim objAst As cAstheniRandevou = Nothing
                If Not e.Appointment Is Nothing Then objAst = CType(e.Appointment.GetRow(Me.SchedulerStorage1), CustomObjectsBinding.CustomEvent).OriginalAppointment

                ' Create works on the scheduler appointment, Delete only on the Outlook item
                ' (e.Appointment is not used), and Replace on both.
                Select Case e.Operation
                    Case DevExpress.XtraScheduler.SynchronizeOperation.Create

                        If e.Appointment.CustomFields("OutlookId").ToString <> "" Then
                            'IF THE OPERATION INSERT FOR APPOINTMENT hAVE OUTLOOKID VALUE, SO THIS APPOINTMENT EXISTS AND CANCEL INSERTION.

                            'DELETE APPOINTMENT FROM DB/SysCalendar
                            objAst = CType(e.Appointment.GetRow(Me.SchedulerStorage1), CustomObjectsBinding.CustomEvent).OriginalAppointment
                            objAst.Delete(objAst.ID, False)

                            Dim SyncInfo As New AppointmentSyncHelper
                            SyncInfo.ObjDB = ObjDB
                            SyncInfo.ID = objAst.SyncID
                            SyncInfo.Delete()

                            ' Cancelled so the appointment is not created again in Outlook.
                            e.Cancel = True
                            Exit Sub
                        End If

                        ' Marks the row so that AppointmentSynchronized records the new link after
                        ' the export.
                        CType(e.Appointment.GetRow(Me.SchedulerStorage1), CustomObjectsBinding.CustomEvent).SyncOperation = e.Operation

                        ev.OutlookAppointment.BusyStatus = OlBusyStatus.olBusy
                        ' Location carries the provider and operatory abbreviations; IsEqual later
                        ' compares it during Replace.
                        ev.OutlookAppointment.Location = GetProvAndOperAbbrString(objAst.ProviderAbbreviation, objAst.OperatoryAbbreviation)

                    Case DevExpress.XtraScheduler.SynchronizeOperation.Delete

                        Dim sEntryId As String = ev.OutlookAppointment.EntryID

                        ' An entry id in the deleted list means the appointment was removed
                        ' locally after an earlier sync, so the deletion is carried over to
                        ' Outlook. Otherwise the item is new in Outlook and is imported.
                        If AptDictDeleted.Contains(sEntryId) Then
                            'Delete source appointment in Exchange/Outlook
                            ev.OutlookAppointment.Delete()
                            'Remove the sync record
                            AptDictDeleted.Item(sEntryId).Delete()
                        Else
                            'INSERT IN DB/SysCalendar
                            Dim newAst As New cAstheniRandevou
                            newAst.oObjDB = ObjDB
                            newAst.Enarksi = getMySQLDateAndTime(ev.OutlookAppointment.Start)
                            newAst.Liksi = getMySQLDateAndTime(ev.OutlookAppointment.End)
                            newAst.IDAstheni = "-1"
                            newAst.KatastasiRandevou = KatastasiRandevou.Outlook
                            ' Stored as subject, CRLF, body so that LoadAppointmentInStorage can
                            ' split it back with GetSimeiwsi.
                            newAst.Simioseis = ev.OutlookAppointment.Subject & vbCrLf & ev.OutlookAppointment.Body
                            newAst.AllDay = ev.OutlookAppointment.AllDayEvent
                            newAst.Insert()

                            'INSERT APPOINTMENT SYNC INFO

                            Dim SyncInfo As New AppointmentSyncHelper
                            SyncInfo.AppointmentID = CInt(newAst.ID)
                            SyncInfo.OutlookEntryId = ev.OutlookAppointment.EntryID
                            SyncInfo.UserID = MainWrk.AppointmentSyncHelper.CurrentUserID
                            SyncInfo.SyncOperation = MainWrk.AppointmentSyncHelper.Operation.Insert
                            SyncInfo.CalendarPath = SelectedCalendarPath
                            SyncInfo.ObjDB = ObjDB
                            SyncInfo.Insert()

                        End If

                        ' Cancelled in both branches, so the synchronizer takes no action of its
                        ' own on the Outlook item.
                        e.Cancel = True

                    Case DevExpress.XtraScheduler.SynchronizeOperation.Replace

                        Dim strProviderAndOperatory As String
                        strProviderAndOperatory = GetProvAndOperAbbrString(objAst.ProviderAbbreviation, objAst.OperatoryAbbreviation)
                        ' Identical pairs are skipped without touching either side.
                        If IsEqual(ev.OutlookAppointment, e.Appointment, strProviderAndOperatory) Then
                            e.Cancel = True
                        Else
                            ' A newer Outlook edit wins and updates the database; otherwise, equal
                            ' times included, the database values overwrite the Outlook item.
                            If ev.OutlookAppointment.LastModificationTime > objAst.LastModificationTime Then 'OUTLOOK
                                objAst.Enarksi = getMySQLDateAndTime(ev.OutlookAppointment.Start)
                                objAst.Liksi = getMySQLDateAndTime(ev.OutlookAppointment.End)
                                objAst.AllDay = ev.OutlookAppointment.AllDayEvent
                                If objAst.IDAstheni = "-1" Then
                                    ' Passing the text through GetSimeiwsi drops empty lines:
                                    ' subject "Call" with body "L1\r\n\r\nL2" is stored as
                                    ' "Call\r\nL1\r\nL2".
                                    objAst.Simioseis = String.Join(vbCrLf, GetSimeiwsi(ev.OutlookAppointment.Subject & vbCrLf & ev.OutlookAppointment.Body, StringSplitOptions.RemoveEmptyEntries))
                                Else
                                    objAst.Simioseis = ev.OutlookAppointment.Body
                                End If
                                objAst.Modify()
                                e.Cancel = True
                            ElseIf ev.OutlookAppointment.LastModificationTime <= objAst.LastModificationTime Then
                                ev.OutlookAppointment.Start = e.Appointment.Start
                                ev.OutlookAppointment.End = e.Appointment.End
                                ev.OutlookAppointment.Subject = e.Appointment.Subject
                                ev.OutlookAppointment.Body = e.Appointment.Description
                                ev.OutlookAppointment.AllDayEvent = e.Appointment.AllDay
                                ev.OutlookAppointment.Location = strProviderAndOperatory
                                ev.OutlookAppointment.Save()
                                ' Cancelled because the Outlook item has already been saved by
                                ' hand above.
                                e.Cancel = True
                            End If
                        End If

                End Select
            End If
        End Sub
        ''' <summary>
        ''' True only when all six fields match, with Location checked against the
        ''' provider/operatory string; And evaluates every comparison.
        ''' </summary>
        Private Function IsEqual(ByVal apOutlook As _AppointmentItem, ByVal AppDent As DevExpress.XtraScheduler.Appointment, ByVal strProviderAndOperatory As String) As Boolean
            If apOutlook.Start = AppDent.Start And apOutlook.End = AppDent.End And apOutlook.Subject = AppDent.Subject And apOutlook.Body = AppDent.Description And apOutlook.AllDayEvent = AppDent.AllDay And apOutlook.Location = strProviderAndOperatory Then
                Return True
            End If
            Return False
        End Function
        ''' <summary>
        ''' Lists the Outlook calendar folder paths, any of which can be assigned to
        ''' SelectedCalendarPath.
        ''' </summary>
        Public Shared ReadOnly Property OutlookCalendarPaths() As String()
            Get
                Try
                    Return DevExpress.XtraScheduler.Outlook.OutlookExchangeHelper.GetOutlookCalendarPaths()
                Catch ex As Exception
                    Throw ex
                End Try
            End Get
        End Property

    End Class
End Namespace
