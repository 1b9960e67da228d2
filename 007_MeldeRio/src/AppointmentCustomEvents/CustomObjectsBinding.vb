Namespace CustomObjectsBinding

    ''' <summary>
    ''' The appointments that AppointmentsSynchronization binds to its scheduler storage for the
    ''' Outlook export; the storage maps their properties by name (CreateMappings).
    ''' </summary>
    Public Class CustomEventList
        Inherits System.ComponentModel.BindingList(Of CustomEvent)
    End Class

    ''' <summary>
    ''' One appointment of a CustomEventList, with the program's appointment it was made from and
    ''' the Outlook entry it is linked to.
    ''' </summary>
    Public Class CustomEvent

        Private m_Events As CustomEventList

        Public Sub New(ByVal events As CustomEventList)
            m_Events = events
        End Sub

        Public Property StartTime As Date
        Public Property EndTime As Date
        Public Property AllDay As Boolean
        Public Property Subject As String
        Public Property Description As String
        Public Property Label As Integer
        Public Property Location As String
        Public Property RecurrenceInfo As String
        Public Property ReminderInfo As String
        Public Property OwnerId As Object
        Public Property Status As Integer
        Public Property EventType As Integer
        Public Property OutlookEntryId As String
        Public Property OriginalAppointment As MainWrk.cAstheniRandevou
        ''' <summary>
        ''' What the export synchronizer is doing with the appointment (set while it synchronizes).
        ''' </summary>
        Public Property SyncOperation As DevExpress.XtraScheduler.SynchronizeOperation

    End Class

End Namespace
