' Rules the name-day calendar and the SQL of MainWrk rest on. 008 takes each movable feast's date
' from Easter under the calendar its row names: GregorianDate is the Orthodox Easter and
' GregorianDate_B the Western one, both as Gregorian dates. 022 calls getMySQLDate and
' getMySQLDateAndTime as module functions of DataWrk.
Public Class CalendarAndSqlDateTests

    <Fact>
    Public Sub EasterOfEachCalendarName()
        Dim calendars As New GenLib.cCalendars
        Assert.Equal(New Date(2024, 5, 5), calendars.EasterMallen(2024, GenLib.cCalendars.Calendar.GregorianDate))
        Assert.Equal(New Date(2024, 3, 31), calendars.EasterMallen(2024, GenLib.cCalendars.Calendar.GregorianDate_B))
        Assert.Equal(New Date(2024, 4, 22), calendars.EasterMallen(2024, GenLib.cCalendars.Calendar.JulianDate_A))
    End Sub

    <Fact>
    Public Sub SqlDatesFromTheModuleFunctions()
        Assert.Equal("2024-5-5", DataWrk.getMySQLDate(New Date(2024, 5, 5, 9, 7, 3)))
        Assert.Equal("2024-5-5 9:7:3", DataWrk.getMySQLDateAndTime(New Date(2024, 5, 5, 9, 7, 3)))
    End Sub
End Class
