''' <summary>
''' Formats dates as month/day/year text, clamps a date to the first or last whole second of its
''' day, and splits a millisecond count into parts whose array positions match TimeIndex.
''' </summary>
Public Class cDateFuncs
    Private Slash As String = "/"

    Public Function GetAmericanDateAndTime(ByVal _Date As DateTime) As String
        ' The time parts are not zero-padded, so 9:05:03 comes out as "9:5:3" after the date.
        Return GetAmericanDate(_Date) & " " & _Date.Hour & ":" & _Date.Minute & ":" & _Date.Second
    End Function

    Public Function GetAmericanDate(ByVal _Date As DateTime) As String
        ' A literal "/" keeps the separator fixed, whereas inside a format string "/" would be
        ' replaced by the culture's date separator.
        Return _Date.ToString("MM") & "/" & _Date.ToString("dd") & "/" & _Date.ToString("yyyy")
    End Function

    Public Function MaxDate(ByVal inputDate As DateTime) As DateTime
        ' Milliseconds stay 0, so times after 23:59:59.000 on the same day are later than this
        ' value.
        Dim dateReturn As New DateTime(inputDate.Year, inputDate.Month, inputDate.Day, 23, 59, 59)
        Return dateReturn
    End Function

    Public Function MinDate(ByVal inputDate As DateTime) As DateTime
        Dim dateReturn As New DateTime(inputDate.Year, inputDate.Month, inputDate.Day, 0, 0, 0)
        Return dateReturn
    End Function

    Public Enum TimeIndex
        Milliseconds = 0
        Seconds = 1
        Minutes = 2
        Hours = 3
        Days = 4
    End Enum

    ''' <summary>
    ''' Example: 90061001 ms gives {1, 1, 1, 1, 1}, which is one of each unit from milliseconds up
    ''' to days.
    ''' </summary>
    Public Function GetDaysHrMinSecMill(ByVal Milliseconds As Long) As Integer()
        Dim iDays As Integer
        Dim iHours As Integer

        Dim iMilliseconds As Integer = CInt(Milliseconds Mod 1000)
        Milliseconds \= 1000
        iDays = CInt(Milliseconds \ 86400)
        If iDays > 0 Then
            Milliseconds -= 86400L * iDays
        End If
        iHours = CInt(Milliseconds \ 3600)
        If iHours > 0 Then
            Milliseconds -= 3600L * iHours
        End If
        Dim iMinutes As Integer = CInt(Milliseconds \ 60)
        Dim iSeconds As Integer = CInt(Milliseconds Mod 60)

        Dim ret As Integer() = {iMilliseconds, iSeconds, iMinutes, iHours, iDays}
        Return ret
    End Function
End Class
