''' <summary>
''' Wraps a late-bound Outlook.Application object to add appointments to a calendar and to delete
''' them again by a tag string kept in each item's Mileage property. The creation methods set dates,
''' busy status, body, subject and tag, then save the item. The deletion methods walk a calendar's
''' Items collection from the last index down, read each Mileage value and remove the items whose
''' tag matches. They report progress either to a ProgressBar and Label or to a BackgroundWorker.
''' GetCalendars returns the default calendar and its subfolders, whose folder objects can be passed
''' to the overloads that take a calendar.
''' </summary>
Public Class cOutlook

    ''' <summary>
    ''' Late-bound Outlook.Application instance created in the constructor and used by every method;
    ''' its members are resolved at run time, so a misspelled member fails only when called.
    ''' </summary>
    Private objApp As Object


    ' Δήλωση συμβάντος
    Public Shared Event Progress(ByVal current As Integer, ByVal total As Integer)

    Public Sub New()
        ' The second argument names the server on which the COM object is created, here the local
        ' machine.
        objApp = CreateObject("Outlook.Application", "localhost")
    End Sub

    ' Δημιουργία ολοήμερου συμβάντος
    Public Sub CreateAllDayAppointment(ByVal sBody As String, ByVal sSubject As String, ByVal DateFrom As Date, ByVal DateUntil As Date, ByVal key As String)

        ' Item type 1 in Outlook's CreateItem is an appointment, which goes to the default
        ' calendar when saved.
        Dim OutlookNewAppt As Object = objApp.CreateItem(1)
        OutlookNewAppt.ReminderSet = False

        ' Ορισμός ημερομηνίας έναρξης
        OutlookNewAppt.Start = DateFrom
        OutlookNewAppt.End = DateUntil
        OutlookNewAppt.BusyStatus = OlBusyStatus.olFree
        OutlookNewAppt.Body = sBody

        ' Ορισμός τίτλου συμβάντος
        OutlookNewAppt.Subject = sSubject
        ' Mileage is used as a free-text tag; the DeleteOutlookAppointments methods choose items
        ' by comparing this value, so the key given here must match the one given to deletion.
        OutlookNewAppt.Mileage = key

        Dim oRrule As Object
        ' Getting the recurrence pattern turns the item into a recurring one; RecurrenceType 5 is
        ' the Outlook yearly recurrence, so the event repeats each year from its start date.
        oRrule = OutlookNewAppt.GetRecurrencePattern
        oRrule.RecurrenceType = 5

        'Ρυθμίσεις για ολοήμερο συμβάν
        OutlookNewAppt.AllDayEvent = True

        ' Nothing reaches the calendar until Save is called.
        OutlookNewAppt.Save()

    End Sub

    ' Δημιουργία συμβάντος
    Public Sub CreateAppointment(ByVal sBody As String, ByVal sSubject As String, ByVal DateFrom As Date, ByVal DateUntil As Date, ByVal key As String)

        ' Same field settings as above but with no recurrence pattern, so a single occurrence is
        ' saved.
        Dim OutlookNewAppt As Object = objApp.CreateItem(1)

        'Ρυθμίσεις για ολοήμερο συμβάν
        OutlookNewAppt.AllDayEvent = True
        OutlookNewAppt.ReminderSet = False

        ' Ορισμός ημερομηνίας έναρξης
        OutlookNewAppt.Start = DateFrom
        OutlookNewAppt.End = DateUntil
        OutlookNewAppt.BusyStatus = OlBusyStatus.olFree
        OutlookNewAppt.Body = sBody

        ' Ορισμός τίτλου συμβάντος
        OutlookNewAppt.Subject = sSubject
        OutlookNewAppt.Mileage = key

        OutlookNewAppt.Save()


    End Sub

    ' Διαγραφή ημερολογίου
    Public Function DeleteOutlookAppointments(ByVal Onomastikes As Boolean, ByVal Thriskeftikes As Boolean, ByVal Ethnikes As Boolean, ByVal Pagosmies As Boolean, ByVal Simeiwseis As Boolean, ByVal Kinites As Boolean, ByVal ProgressBar As Windows.Forms.ProgressBar, ByVal LabelPercent As Windows.Forms.Label, ByVal iFrom As Integer, ByVal iUntil As Integer) As Integer

        ' Lets the form process pending messages and repaint before the Outlook calls below.
        Application.DoEvents()

        Dim objNameSpace As Object
        Dim OutlookMsg As Object
        Dim strSubject As String
        Dim myItems As Object
        Dim i As Integer, iResult As Integer
        Dim dFirst As Date
        Dim bDelete As Boolean
        Dim iItemCount As Integer

        objNameSpace = objApp.GetNamespace("MAPI")
        objNameSpace.Logon()
        ' Folder constant 9 is the default Calendar folder; its Items collection is indexed from
        ' 1.
        myItems = objNameSpace.GetDefaultFolder(9).Items
        iItemCount = myItems.count

        ProgressBar.Maximum = iItemCount

        bDelete = True

        ' Walking from the last index down means removing item i only shifts items already
        ' visited, so no item is skipped.
        For i = iItemCount To 1 Step -1

            ' Value runs from 0 on the first pass to iItemCount-1 on the last; the full bar is set
            ' after the loop.
            ProgressBar.Value = iItemCount - i
            Application.DoEvents()
            ' Example: with 200 items and i = 150, (200-150)/200*100 gives 25%. With no items the
            ' loop body never runs, so this division is never by zero.
            LabelPercent.Text = CInt((iItemCount - i) / iItemCount * 100).ToString & "%"
            OutlookMsg = myItems.item(i)
            strSubject = OutlookMsg.Mileage

            ' Each of the five category tags is removed only when its own Boolean flag is True;
            ' And binds tighter than Or, so each tag is paired with its flag.
            If strSubject = "onomastikes@eortologio" And Onomastikes Or strSubject = "thriskeftikes@eortologio" And Thriskeftikes Or strSubject = "ethnikes@eortologio" And Ethnikes Or strSubject = "pagosmies@eortologio" And Pagosmies Or strSubject = "simeiwseis@eortologio" And Simeiwseis Then
                bDelete = False
                myItems.remove(i)
            End If

            ' Items with this tag are removed only when the flag is set and their years fall
            ' inside the requested range.
            If strSubject = "kinites@eortologio" And Kinites Then

                ' Both year bounds are inclusive: with iFrom 2020 and iUntil 2022, an item from
                ' 2021 to 2022 is removed, while one ending in 2023 is kept.
                dFirst = CDate(OutlookMsg.Start)

                ' Διαγραφή συμβάντος εάν περιλαμβάνεται στο διάστημα που έχει οριστεί
                If dFirst.Year >= iFrom And CDate(OutlookMsg.End).Year <= iUntil Then
                    bDelete = False
                    myItems.remove(i)
                End If

            End If

        Next i

        ' Returns 0 when the calendar had items and -1 when it was empty, whether or not anything
        ' matched.
        If iItemCount > 0 Then
            ProgressBar.Value = ProgressBar.Maximum
            LabelPercent.Text = "100%"
            iResult = 0
        Else
            iResult = -1
        End If

        DeleteOutlookAppointments = iResult

    End Function

    ''' <summary>
    ''' Index 0 of the result is the default calendar and indexes 1 to N are its direct subfolders,
    ''' each wrapped with its name and folder object.
    ''' </summary>
    Public Function GetCalendars() As cGeneralObject()

        Dim objNameSpace As Object
        Dim objCal As Object
        Dim iCount As Integer
        Dim ar() As cGeneralObject

        objNameSpace = objApp.GetNamespace("mapi")
        objCal = objNameSpace.GetDefaultFolder(9)

        ReDim ar(0)
        ar(0) = New cGeneralObject

        ar(0).Description = objCal.Name
        ar(0).Obj = objCal

        If objCal.Folders.Count > 0 Then

            ' The upper bound equals the subfolder count, which keeps entry 0 and leaves slots
            ' 1..Count for the 1-based Folders collection; 3 subfolders give a 4-element array.
            ReDim Preserve ar(objCal.Folders.Count)
            For iCount = 1 To objCal.Folders.Count
                ar(iCount) = New cGeneralObject
                ar(iCount).Description = objCal.Folders(iCount).Name
                ar(iCount).Obj = objCal.Folders(iCount)
            Next

        End If

        GetCalendars = ar

    End Function

    ''' <summary>
    ''' Adds the item through the given folder's Items collection, so it lands in whichever calendar
    ''' GetCalendars supplied, with all-day and busy status chosen by the caller.
    ''' </summary>
    Public Sub CreateAppointment(ByVal Calendar As Object, ByVal sBody As String, ByVal sSubject As String, ByVal DateFrom As Date, ByVal DateUntil As Date, ByVal AllDayEvent As Boolean, ByVal iBusyStatus As OlBusyStatus, ByVal key As String)

        ' Δημιουργία νέου συμβάντος
        Dim OutlookNewAppt As Object = Calendar.Items.Add

        'Ρυθμίσεις για ολοήμερο συμβάν
        OutlookNewAppt.AllDayEvent = AllDayEvent
        OutlookNewAppt.ReminderSet = False

        ' Ορισμός ημερομηνίας έναρξης
        OutlookNewAppt.Start = DateFrom
        OutlookNewAppt.End = DateUntil
        OutlookNewAppt.BusyStatus = iBusyStatus
        OutlookNewAppt.Body = sBody

        ' Ορισμός τίτλου συμβάντος
        OutlookNewAppt.Subject = sSubject
        OutlookNewAppt.Mileage = key

        OutlookNewAppt.save()


    End Sub

    ' Διαγραφή ημερολογίου
    Public Function DeleteOutlookAppointments(ByVal oCalendar As Object, ByVal key As String, ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs) As Integer

        Dim OutlookMsg As Object
        Dim strSubject As String
        Dim myItems As Object
        Dim i As Integer, iResult As Integer

        ' A blank or whitespace key leaves before touching Outlook, and the function returns the
        ' Integer default of 0.
        If key.Trim = "" Then
            Exit Function
        End If

        Application.DoEvents()

        myItems = oCalendar.Items
        Dim iItemCount As Integer = myItems.count

        ' Same backward walk as the other overload, so removals do not skip items.
        For i = iItemCount To 1 Step -1

            ' On cancellation e.Cancel is set for the worker's completion handler; the loop keeps
            ' running but does nothing for the remaining items.
            If worker.CancellationPending = True Then
                e.Cancel = True
            Else

                OutlookMsg = myItems.item(i)
                strSubject = OutlookMsg.Mileage

                If strSubject = key Then
                    myItems.remove(i)
                End If

                ' Counts the current item as done: with 4 items, i = 4 reports 25 and i = 1
                ' reports 100.
                Dim progress As Integer = CInt(((iItemCount - i) + 1) / iItemCount * 100)
                worker.ReportProgress(progress)

            End If

        Next i

        ' Same result codes as the other overload: 0 when the folder had items, -1 when it was
        ' empty.
        If iItemCount > 0 Then
            iResult = 0
        Else
            iResult = -1
        End If

        DeleteOutlookAppointments = iResult

    End Function

End Class
