''' <summary>
''' Computes the date of Easter Sunday for a year by one of three methods picked by the Calendar
''' enum. Julian and Orthodox share one computation that gives a day count from March 1, where 32
''' means April 1. Orthodox then adds the day gap between the Julian and Gregorian calendars, so its
''' result is a Gregorian date. Western runs its own Gregorian computation with century corrections.
''' Years below 326 for Julian, or outside 1583 to 4099 for the other two, return Nothing, which is
''' the default Date.
''' </summary>
Public Class cCalendars

    Public Enum Calendar
        Julian = 1
        Orthodox = 2
        Western = 3
        JulianDate_A = Julian
        GregorianDate = Orthodox
        GregorianDate_B = Western
    End Enum

    Public Function EasterMallen(ByVal y As Integer, ByVal method As Calendar) As Date
        Dim MarchDate As Integer
        Dim a, b, c, d, e, m, n, day, month As Integer

        If method = Calendar.Julian And y < 326 Then Return Nothing
        If (method = Calendar.Orthodox Or method = Calendar.Western) And
            (y < 1583 Or y > 4099) Then Return Nothing

        a = y Mod 19
        d = y \ 100

        If method = Calendar.Julian Or method = Calendar.Orthodox Then 'Julian calendar
            m = (225 - 11 * a) Mod 30 + 21
            b = (m - 19) Mod 7
            c = (40 - d) Mod 7
            e = y Mod 100
            n = (e + e \ 4) Mod 7
            day = (20 - b - c - n) Mod 7 + 1
            MarchDate = m + day

            If method = Calendar.Orthodox Then
                e = 10
                ' For 2000 the Julian part gives March 48 and d is 20, so e becomes 10+20-16-1=13
                ' and the result is March 61, which is April 30.
                If y > 1600 Then e = e + d - 16 - ((d - 16) \ 4)
                MarchDate = MarchDate + e
            End If
        ElseIf method = Calendar.Western Then 'Gregorian Calendar
            e = (d - 15) \ 2 + 202 - 11 * a
            If (d = 21 Or d = 24 Or d = 25 Or d = 27 Or d = 28 Or d = 29 Or d = 30 Or d = 31 Or d = 32 Or d = 34 Or
                d = 35 Or d = 38) Then
                e = e - 1
            ElseIf (d = 33 Or d = 36 Or d = 37 Or d = 39 Or d = 40) Then
                e = e - 2
            End If
            e = e Mod 30
            m = e + 21
            If e = 29 Then m = m - 1
            If e = 28 And a > 10 Then m = m - 1
            b = (m - 19) Mod 7
            c = (40 - d) Mod 4
            If c = 3 Then c = c + 1
            If c > 1 Then c = c + 1
            e = y Mod 100
            n = (e + e \ 4) Mod 7
            day = (20 - b - c - n) Mod 7 + 1
            ' For 2000, e is 29, so m drops to 49 and day is 5, which gives March 54, or April 23.
            MarchDate = m + day
        End If

        If MarchDate > 61 Then
            month = 5
            day = MarchDate - 61
        ElseIf MarchDate > 31 Then
            month = 4
            day = MarchDate - 31
        Else
            month = 3
            day = MarchDate
        End If

        Return New DateTime(y, month, day)
    End Function
End Class
