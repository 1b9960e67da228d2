''' <summary>
''' Supplies Greek text for a fixed set of scheduler interface strings, but only when the current
''' thread's UI culture name is exactly el-GR. The set covers view names, zoom, paging, the buttons
''' that change how many doctors or chairs are shown, and a range format with placeholder {0}. Ids
''' are matched as plain numbers against the string id enum. Any other culture name, and any id not
''' listed, falls through to the base localizer's text.
''' </summary>
Public Class cSchedulerLocalizer
    Inherits DevExpress.XtraScheduler.Localization.SchedulerResLocalizer

    Public Overrides Function GetLocalizedString(ByVal id As DevExpress.XtraScheduler.Localization.SchedulerStringId) As String
        If System.Threading.Thread.CurrentThread.CurrentUICulture.Name = "el-GR" Then
            Select Case id
                Case 287
                    Return "Αλλαγή σε Προβολή Ημέρας. Η λεπτομερέστερη προβολή για ραντεβού συγκεκριμένης ημέρας."
                Case 121
                    Return "Ημερολόγιο Ημέρας"
                Case 124
                    Return "Ημερολόγιο Μήνα"
                Case 122
                    Return "Ημερολόγιο Εργάσιμης Εβδομάδας"
                Case 123
                    Return "Ημερολόγιο Εβδομάδας"
                Case 125
                    Return "Ημερολόγιο Προθεσμίας"
                Case 288
                    Return "Αλλαγή σε Προβολή Εργάσιμης Εβδομάδας. Λεπτομερής προβολή εργάσιμων ημερών για τη συγκεκριμένη εβδομάδα."
                Case 301
                    Return "Μεγέθυνση"
                Case 302
                    Return "Σμίκρυνση"
                Case 231
                    Return "Προηγούμενη Σελίδα"
                Case 237
                    Return "Μείωση ορατών Ιατρών/Εδρών"
                Case 236
                    Return "Αύξηση ορατών Ιατρών/Εδρών"
                Case 21
                    Return "Έως {0}"
            End Select
        End If

        Return MyBase.GetLocalizedString(id)
    End Function

End Class
