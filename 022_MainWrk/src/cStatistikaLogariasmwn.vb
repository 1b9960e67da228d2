' Produces period totals of TheValue from the Charges and Payments tables. There is one row per
' month of a year or per day of a month, held in the "Logariasmoi" table of a new
' StatLogariasmoiDataset. For each period, a separate SUM query is built with the year, month and
' day functions supplied by objDB.DBFace. Its single value is read through a data reader, and the
' reader is closed and the command disposed before the next query. The "All" variants fill
' charges, payments and their difference. The single-sided variants write "0" in the other
' columns, so the table shape stays the same. The year-range helpers hand off to cCharge using the
' same cData.
Imports DataWrk
Imports GenLib.modRecordSet

Public Class cStatistikaLogariasmwn
    Private objDB As cData

    ''' <summary>
    ''' A cCharge is created on the shared objDB, and its result string is returned unchanged.
    ''' </summary>
    Public Function GetYearOfFirstLogariasmo() As String
        Dim objCharge As New cCharge(objDB)
        GetYearOfFirstLogariasmo = objCharge.GetYearOfFirstLogariasmo
    End Function
    Public Function GetYearOfLastLogariasmo() As String
        Dim objCharge As New cCharge(objDB)
        GetYearOfLastLogariasmo = objCharge.GetYearOfLastLogariasmo
    End Function
    ''' <summary>
    ''' Returns twelve rows with RowName "1" to "12", running two queries per month, 24 in all.
    ''' </summary>
    Public Function GetYearlyStatisticsAll(ByVal Year As String) As DataTable
        Dim objCmd As IDbCommand
        Dim objReader As IDataReader
        Dim ds As DataSet = New StatLogariasmoiDataset
        Dim dr As DataRow
        Dim i As Integer
        Dim strSQL As String
        Dim CHARGES As String
        Dim PAYMENTS As String

        Try
            ' Converting through CInt drops spaces and leading zeros, so " 05 " becomes "5". Text
            ' that is not a number throws before any query runs, so only plain integer text
            ' reaches the SQL.
            Year = CInt(Year).ToString
            For i = 1 To 12
                strSQL = "SELECT SUM(TheValue) FROM Charges WHERE " & objDB.DBFace.GetFunc(IDBFace.FUNC.Year, "TransactionDate") & " = " & Year & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Month, "TransactionDate") & " = " & i.ToString
                ' objCmd is passed in unset and disposed right after the read, so this call is
                ' relied on to hand back the command it used.
                objReader = objDB.GetDataReader(strSQL, objCmd)
                ' A SUM with no GROUP BY always returns exactly one row, so one Read is enough.
                ' When a month has no rows, SUM gives NULL, and that is stored as "0".
                objReader.Read()
                If (objReader.IsDBNull(0)) Then
                    CHARGES = "0"
                Else
                    ' The total is kept as text in the current culture and parsed back with CDbl
                    ' when Ypoloipo is computed, so both steps use the same number format.
                    CHARGES = CDbl(objReader.Item(0)).ToString
                End If
                ' The reader is closed and the command disposed before the Payments query, so the
                ' connection has no open reader when the next one is requested.
                objReader.Close()
                objCmd.Dispose()

                strSQL = "SELECT SUM(TheValue) FROM Payments WHERE " & objDB.DBFace.GetFunc(IDBFace.FUNC.Year, "TransactionDate") & " = " & Year & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Month, "TransactionDate") & " = " & i.ToString
                objReader = objDB.GetDataReader(strSQL, objCmd)
                objReader.Read()
                If (objReader.IsDBNull(0)) Then
                    PAYMENTS = "0"
                Else
                    PAYMENTS = CDbl(objReader.Item(0)).ToString
                End If
                objReader.Close()
                objCmd.Dispose()

                dr = ds.Tables("Logariasmoi").NewRow
                dr.Item("RowName") = i.ToString
                dr.Item("Charges") = CHARGES
                dr.Item("Payments") = PAYMENTS
                ' Ypoloipo is charges minus payments. For example, 300 charged and 120 paid gives
                ' 180, and it goes negative when payments exceed charges.
                dr.Item("Ypoloipo") = CDbl(CHARGES) - CDbl(PAYMENTS)
                ds.Tables("Logariasmoi").Rows.Add(dr)
            Next
            ' Only the table is returned; it still belongs to the dataset created above.
            Return ds.Tables("Logariasmoi")
        Catch excp As Exception
            Throw excp
        Finally
            ' These cleanup steps matter when an exception leaves a reader or command open in the
            ' middle of the loop. On a normal exit, the loop has already closed and disposed them.
            If Not objReader Is Nothing Then
                objReader.Close()
                objReader.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Uses the same monthly loop as GetYearlyStatisticsAll but queries only Charges.
    ''' </summary>
    Public Function GetYearlyStatisticsCharges(ByVal Year As String) As DataTable
        Dim objCmd As IDbCommand
        Dim objReader As IDataReader
        Dim ds As DataSet = New StatLogariasmoiDataset
        Dim dr As DataRow
        Dim i As Integer
        Dim strSQL As String
        Dim CHARGES As String

        Try
            Year = CInt(Year).ToString
            For i = 1 To 12
                strSQL = "SELECT SUM(TheValue) FROM Charges WHERE " & objDB.DBFace.GetFunc(IDBFace.FUNC.Year, "TransactionDate") & " = " & Year & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Month, "TransactionDate") & " = " & i.ToString
                objReader = objDB.GetDataReader(strSQL, objCmd)
                objReader.Read()
                If (objReader.IsDBNull(0)) Then
                    CHARGES = "0"
                Else
                    CHARGES = CDbl(objReader.Item(0)).ToString
                End If
                objReader.Close()
                objCmd.Dispose()

                dr = ds.Tables("Logariasmoi").NewRow
                dr.Item("RowName") = i.ToString
                dr.Item("Charges") = CHARGES
                ' The Payments and Ypoloipo columns are set to "0" so that consumers of the table
                ' get the same columns as the combined report.
                dr.Item("Payments") = "0"
                dr.Item("Ypoloipo") = "0"
                ds.Tables("Logariasmoi").Rows.Add(dr)
            Next
            Return ds.Tables("Logariasmoi")
        Catch excp As Exception
            Throw excp
        Finally
            If Not objReader Is Nothing Then
                objReader.Close()
                objReader.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Uses the same monthly loop but queries only Payments, with Charges and Ypoloipo set to "0".
    ''' </summary>
    Public Function GetYearlyStatisticsPayments(ByVal Year As String) As DataTable
        Dim objCmd As IDbCommand
        Dim objReader As IDataReader
        Dim ds As DataSet = New StatLogariasmoiDataset
        Dim dr As DataRow
        Dim i As Integer
        Dim strSQL As String
        Dim PAYMENTS As String

        Try
            Year = CInt(Year).ToString
            For i = 1 To 12
                strSQL = "SELECT SUM(TheValue) FROM Payments WHERE " & objDB.DBFace.GetFunc(IDBFace.FUNC.Year, "TransactionDate") & " = " & Year & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Month, "TransactionDate") & " = " & i.ToString
                objReader = objDB.GetDataReader(strSQL, objCmd)
                objReader.Read()
                If (objReader.IsDBNull(0)) Then
                    PAYMENTS = "0"
                Else
                    PAYMENTS = CDbl(objReader.Item(0)).ToString
                End If
                objReader.Close()
                objCmd.Dispose()

                dr = ds.Tables("Logariasmoi").NewRow
                dr.Item("RowName") = i.ToString
                dr.Item("Charges") = "0"
                dr.Item("Payments") = PAYMENTS
                dr.Item("Ypoloipo") = "0"
                ds.Tables("Logariasmoi").Rows.Add(dr)
            Next
            Return ds.Tables("Logariasmoi")
        Catch excp As Exception
            Throw excp
        Finally
            If Not objReader Is Nothing Then
                objReader.Close()
                objReader.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Returns one row per day of the given month, with RowName set to the day number, and runs two
    ''' queries per day.
    ''' </summary>
    Public Function GetMonthlyStatisticsAll(ByVal Year As String, ByVal Month As String) As DataTable
        Dim objCmd As IDbCommand
        Dim objReader As IDataReader
        Dim ds As DataSet = New StatLogariasmoiDataset
        Dim dr As DataRow
        Dim i As Integer
        Dim strSQL As String
        Dim CHARGES As String
        Dim PAYMENTS As String
        Dim NumOfdaysInMonth As Integer

        Try
            ' DaysInMonth sets the loop bound, giving 29 rows for February in a leap year and 28
            ' otherwise. It throws for a month outside 1 to 12, so invalid input fails before any
            ' query runs.
            NumOfdaysInMonth = DateTime.DaysInMonth(CInt(Year), CInt(Month))
            Year = CInt(Year).ToString
            Month = CInt(Month).ToString

            For i = 1 To NumOfdaysInMonth
                ' Year, month and day are all compared, so each query covers exactly one calendar
                ' day of TransactionDate.
                strSQL = "SELECT SUM(TheValue) FROM Charges WHERE " & objDB.DBFace.GetFunc(IDBFace.FUNC.Year, "TransactionDate") & " = " & Year & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Month, "TransactionDate") & " = " & Month.ToString & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Day, "TransactionDate") & " = " & i.ToString
                objReader = objDB.GetDataReader(strSQL, objCmd)
                objReader.Read()
                If (objReader.IsDBNull(0)) Then
                    CHARGES = "0"
                Else
                    CHARGES = CDbl(objReader.Item(0)).ToString
                End If
                objReader.Close()
                objCmd.Dispose()

                strSQL = "SELECT SUM(TheValue) FROM Payments WHERE " & objDB.DBFace.GetFunc(IDBFace.FUNC.Year, "TransactionDate") & " = " & Year & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Month, "TransactionDate") & " = " & Month.ToString & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Day, "TransactionDate") & " = " & i.ToString
                objReader = objDB.GetDataReader(strSQL, objCmd)
                objReader.Read()
                If (objReader.IsDBNull(0)) Then
                    PAYMENTS = "0"
                Else
                    PAYMENTS = CDbl(objReader.Item(0)).ToString
                End If
                objReader.Close()
                objCmd.Dispose()

                dr = ds.Tables("Logariasmoi").NewRow
                dr.Item("RowName") = i.ToString
                dr.Item("Charges") = CHARGES
                dr.Item("Payments") = PAYMENTS
                ' The difference is computed as in the yearly report, from the two
                ' culture-formatted totals.
                dr.Item("Ypoloipo") = CDbl(CHARGES) - CDbl(PAYMENTS)
                ds.Tables("Logariasmoi").Rows.Add(dr)
            Next
            Return ds.Tables("Logariasmoi")
        Catch excp As Exception
            Throw excp
        Finally
            If Not objReader Is Nothing Then
                objReader.Close()
                objReader.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Daily loop for charges only; the Payments and Ypoloipo columns are set to "0".
    ''' </summary>
    Public Function GetMonthlyStatisticsCharges(ByVal Year As String, ByVal Month As String) As DataTable
        Dim objCmd As IDbCommand
        Dim objReader As IDataReader
        Dim ds As DataSet = New StatLogariasmoiDataset
        Dim dr As DataRow
        Dim i As Integer
        Dim strSQL As String
        Dim CHARGES As String
        Dim NumOfdaysInMonth As Integer

        Try
            NumOfdaysInMonth = DateTime.DaysInMonth(CInt(Year), CInt(Month))
            Year = CInt(Year).ToString
            Month = CInt(Month).ToString

            For i = 1 To NumOfdaysInMonth
                strSQL = "SELECT SUM(TheValue) FROM Charges WHERE " & objDB.DBFace.GetFunc(IDBFace.FUNC.Year, "TransactionDate") & " = " & Year & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Month, "TransactionDate") & " = " & Month.ToString & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Day, "TransactionDate") & " = " & i.ToString
                objReader = objDB.GetDataReader(strSQL, objCmd)
                objReader.Read()
                If (objReader.IsDBNull(0)) Then
                    CHARGES = "0"
                Else
                    CHARGES = CDbl(objReader.Item(0)).ToString
                End If
                objReader.Close()
                objCmd.Dispose()

                dr = ds.Tables("Logariasmoi").NewRow
                dr.Item("RowName") = i.ToString
                dr.Item("Charges") = CHARGES
                dr.Item("Payments") = "0"
                dr.Item("Ypoloipo") = "0"
                ds.Tables("Logariasmoi").Rows.Add(dr)
            Next
            Return ds.Tables("Logariasmoi")
        Catch excp As Exception
            Throw excp
        Finally
            If Not objReader Is Nothing Then
                objReader.Close()
                objReader.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Daily loop for payments only; the Charges and Ypoloipo columns are set to "0".
    ''' </summary>
    Public Function GetMonthlyStatisticsPayments(ByVal Year As String, ByVal Month As String) As DataTable
        Dim objCmd As IDbCommand
        Dim objReader As IDataReader
        Dim ds As DataSet = New StatLogariasmoiDataset
        Dim dr As DataRow
        Dim i As Integer
        Dim strSQL As String
        Dim PAYMENTS As String
        Dim NumOfdaysInMonth As Integer

        Try
            NumOfdaysInMonth = DateTime.DaysInMonth(CInt(Year), CInt(Month))
            Year = CInt(Year).ToString
            Month = CInt(Month).ToString

            For i = 1 To NumOfdaysInMonth

                strSQL = "SELECT SUM(TheValue) FROM Payments WHERE " & objDB.DBFace.GetFunc(IDBFace.FUNC.Year, "TransactionDate") & " = " & Year & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Month, "TransactionDate") & " = " & Month.ToString & " AND " & objDB.DBFace.GetFunc(IDBFace.FUNC.Day, "TransactionDate") & " = " & i.ToString
                objReader = objDB.GetDataReader(strSQL, objCmd)
                objReader.Read()
                If (objReader.IsDBNull(0)) Then
                    PAYMENTS = "0"
                Else
                    ' Unlike the other methods, this line stores the raw value's own ToString text
                    ' without a CDbl conversion. The text therefore follows the provider's type;
                    ' for example, a Decimal keeps its scale, as in "12.50".
                    PAYMENTS = String.Concat(objReader.Item(0))
                End If
                objReader.Close()
                objCmd.Dispose()

                dr = ds.Tables("Logariasmoi").NewRow
                dr.Item("RowName") = i.ToString
                dr.Item("Charges") = "0"
                dr.Item("Payments") = PAYMENTS
                dr.Item("Ypoloipo") = "0"
                ds.Tables("Logariasmoi").Rows.Add(dr)
            Next
            Return ds.Tables("Logariasmoi")
        Catch excp As Exception
            Throw excp
        Finally
            If Not objReader Is Nothing Then
                objReader.Close()
                objReader.Dispose()
            End If
            If Not objCmd Is Nothing Then objCmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' The cData is stored and used by every query and by the cCharge helpers.
    ''' </summary>
    Public Sub New(ByVal PubobjDB As cData)
        objDB = PubobjDB
    End Sub
End Class
