' Counts rows of the AsthenwnRandevou table by their Katastasi value and builds tables of those
' counts. A yearly table has one row per month, and a monthly table has one row per day. Two
' further methods return, as text, the earliest and latest year found in Enarksi. Every method
' sends its SQL through the cData object given to the constructor. Each query returns one row,
' read with a single dr.Read(), and its reader and command are closed and disposed before the next
' query runs. The per-period methods each create a new StatRandevouDataset and fill its
' "YearlyAll" table, so every call returns a separate table.
Imports DataWrk

Public Class cStatistikaRandevou

#Region " Private Variables And Properties "
    ''' <summary>
    ''' Database wrapper that every method uses for its queries. It is set only in the constructor
    ''' and is never checked for Nothing, so a Nothing value first fails inside a method call.
    ''' </summary>
    Private objDB As cData
#End Region

#Region " Constructors "
    Public Sub New(ByVal PubobjDB As cData)
        objDB = PubobjDB
    End Sub
#End Region

#Region " Methods "

    ''' <summary>
    ''' Returns the year of the smallest Enarksi among rows with Katastasi below 3. Returns an empty
    ''' string when no row qualifies.
    ''' </summary>
    Public Function GetYearOfFirstRandevou() As String
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        Dim strSQL As String
        Dim strYear As String

        ' MIN on a set with no rows still yields one row holding NULL, which is why a single
        ' dr.Read() without a check is enough here.
        strSQL = "SELECT MIN(Enarksi) as MIN_Enarksi" & " " & _
                 "FROM AsthenwnRandevou" & " " & _
                 "WHERE Katastasi < 3"

        Try
            dr = objDB.GetDataReader(strSQL, objCmd)
            dr.Read()
            ' String.Concat turns a DBNull value into an empty string, so the empty-table case
            ' arrives here as "" instead of raising an error.
            strYear = String.Concat(dr("MIN_Enarksi"))

            If strYear = "" Then
                GetYearOfFirstRandevou = strYear
            Else
                ' The date is changed to text and then parsed back with CDate under the current
                ' culture before its Year is taken, so the result relies on that text parsing back
                ' as a date.
                GetYearOfFirstRandevou = CDate(strYear).Year.ToString
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' The reader and command are released whether the query succeeded or failed. objCmd is
            ' disposed only if it is no longer Nothing after the GetDataReader call.
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Same steps as GetYearOfFirstRandevou, but with MAX, giving the latest year, or "" when no
    ''' row has Katastasi below 3.
    ''' </summary>
    Public Function GetYearOfLastRandevou() As String
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        Dim strSQL As String
        Dim strYear As String

        strSQL = "SELECT MAX(Enarksi) as MAX_Enarksi" & " " & _
                 "FROM AsthenwnRandevou" & " " & _
                 "WHERE Katastasi < 3"
        Try
            dr = objDB.GetDataReader(strSQL, objCmd)
            dr.Read()
            strYear = String.Concat(dr("MAX_Enarksi"))

            If strYear = "" Then
                GetYearOfLastRandevou = strYear
            Else
                GetYearOfLastRandevou = CDate(strYear).Year.ToString
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds 12 rows, one per month of Year. Each row holds the counts for Katastasi 1, 2 and 0
    ''' and their sum. That makes 36 separate COUNT queries per call.
    ''' </summary>
    Public Function GetYearlyStatisticsAll(ByVal Year As String) As DataTable
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        ' A new typed dataset on each call means the returned table is never shared with an
        ' earlier caller's table.
        Dim StatRandevouDS As DataSet = New StatRandevouDataset
        Dim DRow As DataRow
        Dim strSQL As String
        Dim strMonthTotalsΠραγματοποιήθηκαν, strMonthTotalsΔενΠροσήλθαν, strMonthTotalsΕκκρεμούν As String
        Dim intCounter As Integer

        Try
            ' All twelve months are always produced. A month with no rows gets counts of "0"
            ' because COUNT returns zero, so it is never skipped.
            For intCounter = 1 To 12
                ' GetFunc supplies the database's own expression for the year or month of Enarksi.
                ' CInt(Year) converts the argument first, so text that is not a whole number
                ' throws before any query runs. Only the resulting digits reach the SQL.
                strSQL = "SELECT Count(*) AS MonthTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 1
                ' Each call of GetDataReader reuses dr and objCmd. Both are closed and disposed
                ' right after the read so that the next query in the loop starts fresh.
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strMonthTotalsΠραγματοποιήθηκαν = String.Concat(dr("MonthTotals"))
                dr.Close()
                objCmd.Dispose()

                strSQL = "SELECT Count(*) AS MonthTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 2
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strMonthTotalsΔενΠροσήλθαν = String.Concat(dr("MonthTotals"))
                dr.Close()
                objCmd.Dispose()

                strSQL = "SELECT Count(*) AS MonthTotals FROM AsthenwnRandevou WHERE " _
                        & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                        & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 0
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strMonthTotalsΕκκρεμούν = String.Concat(dr("MonthTotals"))
                dr.Close()
                objCmd.Dispose()

                ' RowName holds the month number as text, from "1" to "12". The status counts go
                ' into the columns named after them, and the Katastasi 0 count fills Εκκρεμούν.
                DRow = StatRandevouDS.Tables("YearlyAll").NewRow
                DRow("RowName") = intCounter.ToString
                DRow("Πραγματοποιήθηκαν") = strMonthTotalsΠραγματοποιήθηκαν
                DRow("Εκκρεμούν") = strMonthTotalsΕκκρεμούν
                DRow("Δεν Προσήλθαν") = strMonthTotalsΔενΠροσήλθαν
                ' The total is computed from the three count strings. For example, counts "5", "2"
                ' and "1" give a total of 8.
                DRow("Συνολικά") = CInt(strMonthTotalsΠραγματοποιήθηκαν) + CInt(strMonthTotalsΕκκρεμούν) + CInt(strMonthTotalsΔενΠροσήλθαν)
                StatRandevouDS.Tables("YearlyAll").Rows.Add(DRow)
            Next
            ' The table is returned still attached to its StatRandevouDataset.
            GetYearlyStatisticsAll = StatRandevouDS.Tables("YearlyAll")

        Catch ex As Exception
            Throw ex
        Finally
            ' These readers and commands were already closed in the loop. This block matters when
            ' an exception stops the loop between opening a reader and closing it.
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Like GetYearlyStatisticsAll, but it runs only the Katastasi 1 query, 12 queries in all. The
    ''' other columns are filled with constants.
    ''' </summary>
    Public Function GetYearlyStatisticsPragmatopoiithikan(ByVal Year As String) As DataTable
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        Dim StatRandevouDS As DataSet = New StatRandevouDataset
        Dim DRow As DataRow
        Dim strSQL As String
        Dim strMonthTotalsΠραγματοποιήθηκαν As String
        Dim intCounter As Integer

        Try
            For intCounter = 1 To 12
                strSQL = "SELECT Count(*) AS MonthTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 1
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strMonthTotalsΠραγματοποιήθηκαν = String.Concat(dr("MonthTotals"))
                dr.Close()
                objCmd.Dispose()

                DRow = StatRandevouDS.Tables("YearlyAll").NewRow
                DRow("RowName") = intCounter.ToString
                DRow("Πραγματοποιήθηκαν") = strMonthTotalsΠραγματοποιήθηκαν
                ' The other status columns and Συνολικά are fixed at "0" rather than computed, so
                ' a caller reading Συνολικά from this table gets zero, not the count.
                DRow("Εκκρεμούν") = "0"
                DRow("Δεν Προσήλθαν") = "0"
                DRow("Συνολικά") = "0"
                StatRandevouDS.Tables("YearlyAll").Rows.Add(DRow)
            Next
            GetYearlyStatisticsPragmatopoiithikan = StatRandevouDS.Tables("YearlyAll")

        Catch ex As Exception
            Throw ex
        Finally
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Like GetYearlyStatisticsPragmatopoiithikan, but it counts Katastasi 0 into Εκκρεμούν.
    ''' </summary>
    Public Function GetYearlyStatisticsEkkremoun(ByVal Year As String) As DataTable
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        Dim StatRandevouDS As DataSet = New StatRandevouDataset
        Dim DRow As DataRow
        Dim strSQL As String
        Dim strMonthTotalsΕκκρεμούν As String
        Dim intCounter As Integer

        Try
            For intCounter = 1 To 12
                strSQL = "SELECT Count(*) AS MonthTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 0
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strMonthTotalsΕκκρεμούν = String.Concat(dr("MonthTotals"))
                dr.Close()
                objCmd.Dispose()

                DRow = StatRandevouDS.Tables("YearlyAll").NewRow
                DRow("RowName") = intCounter.ToString
                DRow("Πραγματοποιήθηκαν") = "0"
                DRow("Εκκρεμούν") = strMonthTotalsΕκκρεμούν
                DRow("Δεν Προσήλθαν") = "0"
                ' Συνολικά stays "0" here as well, even when Εκκρεμούν is non-zero.
                DRow("Συνολικά") = "0"
                StatRandevouDS.Tables("YearlyAll").Rows.Add(DRow)
            Next
            GetYearlyStatisticsEkkremoun = StatRandevouDS.Tables("YearlyAll")

        Catch ex As Exception
            Throw ex
        Finally
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Like the other single-status yearly methods, but it counts Katastasi 2 into the Δεν
    ''' Προσήλθαν column.
    ''' </summary>
    Public Function GetYearlyStatisticsDenProsilthan(ByVal Year As String) As DataTable
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        Dim StatRandevouDS As DataSet = New StatRandevouDataset
        Dim DRow As DataRow
        Dim strSQL As String
        Dim strMonthTotalsΔενΠροσήλθαν As String
        Dim intCounter As Integer

        Try
            For intCounter = 1 To 12
                strSQL = "SELECT Count(*) AS MonthTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 2
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strMonthTotalsΔενΠροσήλθαν = String.Concat(dr("MonthTotals"))
                dr.Close()
                objCmd.Dispose()

                DRow = StatRandevouDS.Tables("YearlyAll").NewRow
                DRow("RowName") = intCounter.ToString
                DRow("Πραγματοποιήθηκαν") = "0"
                DRow("Εκκρεμούν") = "0"
                DRow("Δεν Προσήλθαν") = strMonthTotalsΔενΠροσήλθαν
                ' Only Δεν Προσήλθαν carries a real count. All other columns, including the total,
                ' are "0".
                DRow("Συνολικά") = "0"
                StatRandevouDS.Tables("YearlyAll").Rows.Add(DRow)
            Next
            GetYearlyStatisticsDenProsilthan = StatRandevouDS.Tables("YearlyAll")

        Catch ex As Exception
            Throw ex
        Finally
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Per-day version of GetYearlyStatisticsAll for one month of Year. It returns one row per
    ''' calendar day and runs three COUNT queries for each day.
    ''' </summary>
    Public Function GetMonthlyStatisticsAll(ByVal Year As String, ByVal Month As String) As DataTable
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        Dim StatRandevouDS As DataSet = New StatRandevouDataset
        Dim DRow As DataRow
        Dim strSQL As String
        Dim strDayTotalsPragmatopoiithikan, strDayTotalsEkkremoun, strDayTotalsDenProsilthan As String
        Dim intDaysInMonth, intCounter As Integer

        Try
            ' Year and Month are strings converted implicitly to integers. A 30-day month gives 30
            ' rows, and February gives 29 in a leap year and 28 otherwise. A month outside 1 to 12
            ' makes DaysInMonth throw before any query runs.
            intDaysInMonth = DateTime.DaysInMonth(Year, Month)
            For intCounter = 1 To intDaysInMonth
                ' Adds a DAY condition from GetFunc to the year and month conditions. Month passes
                ' through CInt in the same way as Year.
                strSQL = "SELECT Count(*) AS DayTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & CInt(Month).ToString _
                      & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.DAY, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 1
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strDayTotalsPragmatopoiithikan = String.Concat(dr("DayTotals"))
                dr.Close()
                objCmd.Dispose()

                ' The Katastasi 2 count is read second but stored in the Δεν Προσήλθαν column when
                ' the row is built.
                strSQL = "SELECT Count(*) AS DayTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & CInt(Month).ToString _
                      & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.DAY, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 2
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strDayTotalsDenProsilthan = String.Concat(dr("DayTotals"))
                dr.Close()
                objCmd.Dispose()

                strSQL = "SELECT Count(*) AS DayTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & CInt(Month).ToString _
                      & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.DAY, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 0
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strDayTotalsEkkremoun = String.Concat(dr("DayTotals"))
                dr.Close()
                objCmd.Dispose()

                ' The table is still named "YearlyAll" even though each row here is a day. RowName
                ' holds the day number, from "1" up to the number of days in the month.
                DRow = StatRandevouDS.Tables("YearlyAll").NewRow
                DRow("RowName") = intCounter.ToString
                DRow("Πραγματοποιήθηκαν") = strDayTotalsPragmatopoiithikan
                DRow("Εκκρεμούν") = strDayTotalsEkkremoun
                DRow("Δεν Προσήλθαν") = strDayTotalsDenProsilthan
                ' Same sum as in the yearly method. For example, day counts "3", "0" and "1" give
                ' 4.
                DRow("Συνολικά") = CInt(strDayTotalsPragmatopoiithikan) + CInt(strDayTotalsEkkremoun) + CInt(strDayTotalsDenProsilthan)
                StatRandevouDS.Tables("YearlyAll").Rows.Add(DRow)
            Next
            GetMonthlyStatisticsAll = StatRandevouDS.Tables("YearlyAll")

        Catch ex As Exception
            Throw ex
        Finally
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Daily counts of Katastasi 1 only, one query per day of the month, with the other columns set
    ''' to "0".
    ''' </summary>
    Public Function GetMonthlyStatisticsPragmatopoiithikan(ByVal Year As String, ByVal Month As String) As DataTable
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        Dim StatRandevouDS As DataSet = New StatRandevouDataset
        Dim DRow As DataRow
        Dim strSQL As String
        Dim strDayTotalsPragmatopoiithikan As String
        Dim intDaysInMonth, intCounter As Integer

        Try
            intDaysInMonth = DateTime.DaysInMonth(Year, Month)
            For intCounter = 1 To intDaysInMonth
                strSQL = "SELECT Count(*) AS DayTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & CInt(Month).ToString _
                      & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.DAY, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 1
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strDayTotalsPragmatopoiithikan = String.Concat(dr("DayTotals"))
                dr.Close()
                objCmd.Dispose()

                DRow = StatRandevouDS.Tables("YearlyAll").NewRow
                DRow("RowName") = intCounter.ToString
                DRow("Πραγματοποιήθηκαν") = strDayTotalsPragmatopoiithikan
                DRow("Εκκρεμούν") = "0"
                DRow("Δεν Προσήλθαν") = "0"
                ' Συνολικά is "0" rather than the day's count, which matches the yearly
                ' single-status methods.
                DRow("Συνολικά") = "0"
                StatRandevouDS.Tables("YearlyAll").Rows.Add(DRow)
            Next
            GetMonthlyStatisticsPragmatopoiithikan = StatRandevouDS.Tables("YearlyAll")

        Catch ex As Exception
            Throw ex
        Finally
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Daily counts of Katastasi 0 only, placed in the Εκκρεμούν column, with the rest set to "0".
    ''' </summary>
    Public Function GetMonthlyStatisticsEkkremoun(ByVal Year As String, ByVal Month As String) As DataTable
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        Dim StatRandevouDS As DataSet = New StatRandevouDataset
        Dim DRow As DataRow
        Dim strSQL As String
        Dim strDayTotalsEkkremoun As String
        Dim intDaysInMonth, intCounter As Integer

        Try
            ' The row count comes from DaysInMonth, as in GetMonthlyStatisticsAll, so an invalid
            ' Year or Month throws before any database call.
            intDaysInMonth = DateTime.DaysInMonth(Year, Month)
            For intCounter = 1 To intDaysInMonth
                strSQL = "SELECT Count(*) AS DayTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & CInt(Month).ToString _
                      & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.DAY, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 0
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strDayTotalsEkkremoun = String.Concat(dr("DayTotals"))
                dr.Close()
                objCmd.Dispose()

                DRow = StatRandevouDS.Tables("YearlyAll").NewRow
                DRow("RowName") = intCounter.ToString
                DRow("Πραγματοποιήθηκαν") = "0"
                DRow("Εκκρεμούν") = strDayTotalsEkkremoun
                DRow("Δεν Προσήλθαν") = "0"
                DRow("Συνολικά") = "0"
                StatRandevouDS.Tables("YearlyAll").Rows.Add(DRow)
            Next
            GetMonthlyStatisticsEkkremoun = StatRandevouDS.Tables("YearlyAll")

        Catch ex As Exception
            Throw ex
        Finally
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Daily counts of Katastasi 2 only, placed in the Δεν Προσήλθαν column. The other columns and
    ''' the total are "0".
    ''' </summary>
    Public Function GetMonthlyStatisticsDenProsilthan(ByVal Year As String, ByVal Month As String) As DataTable
        Dim objCmd As IDbCommand
        Dim dr As IDataReader
        Dim StatRandevouDS As DataSet = New StatRandevouDataset
        Dim DRow As DataRow
        Dim strSQL As String
        Dim strDayTotalsDenProsilthan As String
        Dim intDaysInMonth, intCounter As Integer

        Try
            intDaysInMonth = DateTime.DaysInMonth(Year, Month)
            For intCounter = 1 To intDaysInMonth
                strSQL = "SELECT Count(*) AS DayTotals FROM AsthenwnRandevou WHERE " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.YEAR, "Enarksi") & " = " & CInt(Year).ToString & " AND " _
                      & objDB.DBFace.GetFunc(IDBFace.FUNC.MONTH, "Enarksi") & " = " & CInt(Month).ToString _
                      & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.DAY, "Enarksi") & " = " & intCounter.ToString & " AND Katastasi=" & 2
                dr = objDB.GetDataReader(strSQL, objCmd)
                dr.Read()
                strDayTotalsDenProsilthan = String.Concat(dr("DayTotals"))
                dr.Close()
                objCmd.Dispose()

                DRow = StatRandevouDS.Tables("YearlyAll").NewRow
                DRow("RowName") = intCounter.ToString
                DRow("Πραγματοποιήθηκαν") = "0"
                DRow("Εκκρεμούν") = "0"
                DRow("Δεν Προσήλθαν") = strDayTotalsDenProsilthan
                ' The total stays "0", so summing this column across the days gives zero, not the
                ' month's count.
                DRow("Συνολικά") = "0"
                StatRandevouDS.Tables("YearlyAll").Rows.Add(DRow)
            Next
            GetMonthlyStatisticsDenProsilthan = StatRandevouDS.Tables("YearlyAll")

        Catch ex As Exception
            Throw ex
        Finally
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try
    End Function

#End Region

End Class
