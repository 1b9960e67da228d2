' cXreosiPliromiInherits holds the row fields (ID, TransactionDate, Value, Notes, Host, HostID)
' and the cData they are read with. It also has two helpers that find the earliest and latest year
' across the Charges and Payments tables. cCharge adds RelatedTreatmentID and the SQL for the
' Charges table: it loads a row into its properties, inserts or updates from them, deletes by ID
' or by treatment, and sums charges per host. ID-like values travel as strings and are parsed with
' Long.Parse before they are put into SQL text.
Option Explicit On
Option Strict On

Imports DataWrk
Imports BinLib
Imports GenLib

Public Class cXreosiPliromiInherits

    Public Property ID() As String

    ' Changed to Transaction Date (1-Jul-2012).
    Public Property TransactionDate() As Date
    Private mstrValue As String
    ''' <summary>
    ''' An empty or blank stored value is turned into "0" and kept, so later reads and the SQL built
    ''' from Value see a number.
    ''' </summary>
    Public Property Value() As String
        Get
            If mstrValue.Trim = "" Then
                mstrValue = "0"
            End If
            Return mstrValue
        End Get
        Set(ByVal Value As String)
            mstrValue = Value
        End Set
    End Property

    Public Property Notes() As String

    Public Property Host() As modEnums.Hosts
    Public Property HostID() As String

    Public Property ObjDB() As DataWrk.cData


    ' Επι της ουσίας το InvoiceYear.
    Public Function GetYearOfFirstLogariasmo() As String
        ' Reads MIN(TransactionDate) from Charges, then from Payments, and returns the earlier
        ' year as text, or "" when both tables are empty. A NULL minimum becomes "" through
        ' String.Concat and is then replaced by "30000", so any real year compares smaller. For
        ' example, charges 2015 and payments 2013 give "2013", and no charges with payments 2013
        ' also give "2013" because 2013 < 30000.
        Dim objCommand As IDbCommand
        Dim dataReader As IDataReader

        Const sqlCharges As String = "SELECT MIN(TransactionDate) as MIN_TransactionDate FROM Charges"
        Const sqlPayments As String = "SELECT MIN(TransactionDate) as MIN_TransactionDate FROM Payments"

        Try
            Dim MinChargeYear As String
            Dim MinPaymentYear As String

            ' Watch out!!!
            dataReader = ObjDB.GetDataReader(sqlCharges, objCommand)

            dataReader.Read()
            MinChargeYear = String.Concat(dataReader("MIN_TransactionDate"))
            If MinChargeYear = "" Then
                MinChargeYear = "30000"
            Else
                MinChargeYear = CDate(MinChargeYear).Year.ToString
            End If
            ' The first reader and command are closed before the same variables are reused for the
            ' Payments query, because the Finally block only reaches the last pair.
            dataReader.Close()
            objCommand.Dispose()

            Dim MinPaymentDateString As String = ""

            ' Watch out!!!
            dataReader = ObjDB.GetDataReader(sqlPayments, objCommand)

            dataReader.Read()
            MinPaymentYear = String.Concat(dataReader("MIN_TransactionDate"))
            If MinPaymentYear = "" Then
                MinPaymentYear = "30000"
            Else
                MinPaymentYear = CDate(MinPaymentYear).Year.ToString
            End If
            dataReader.Close()
            objCommand.Dispose()

            ' The result is empty only when both values are the sentinel. On a tie the charge year
            ' is returned, which equals the payment year.
            If MinPaymentYear = "30000" And MinChargeYear = "30000" Then
                Return ""
            ElseIf CInt(MinPaymentYear) < CInt(MinChargeYear) Then
                Return MinPaymentYear
            Else
                Return MinChargeYear
            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            If dataReader IsNot Nothing Then
                dataReader.Close()
                dataReader.Dispose()
            End If
            If objCommand IsNot Nothing Then objCommand.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Works like GetYearOfFirstLogariasmo but uses MAX and the sentinel "-1", which any real year
    ''' exceeds. Charges 2020 and payments 2021 give "2021", payments only in 2019 give "2019" since
    ''' 2019 &gt; -1, and both tables empty give "".
    ''' </summary>
    Public Function GetYearOfLastLogariasmo() As String
        Dim objCommand As IDbCommand
        Dim dataReader As IDataReader

        Const sqlCharges As String = "SELECT MAX(TransactionDate) as MAX_TransactionDate FROM Charges"
        Const sqlPayments As String = "SELECT MAX(TransactionDate) as MAX_TransactionDate FROM Payments"

        Try
            Dim MaxChargeYear As String
            Dim MaxPaymentYear As String

            ' Watch out!!!
            dataReader = ObjDB.GetDataReader(sqlCharges, objCommand)

            dataReader.Read()
            MaxChargeYear = String.Concat(dataReader("MAX_TransactionDate"))
            If MaxChargeYear = "" Then
                MaxChargeYear = "-1"
            Else
                MaxChargeYear = CDate(MaxChargeYear).Year.ToString
            End If
            dataReader.Close()
            objCommand.Dispose()

            Dim MaxPaymentDateString As String = ""

            ' Watch out!!!
            dataReader = ObjDB.GetDataReader(sqlPayments, objCommand)

            dataReader.Read()
            MaxPaymentYear = String.Concat(dataReader("MAX_TransactionDate"))
            If MaxPaymentYear = "" Then
                MaxPaymentYear = "-1"
            Else
                MaxPaymentYear = CDate(MaxPaymentYear).Year.ToString
            End If
            dataReader.Close()
            objCommand.Dispose()

            If MaxPaymentYear = "-1" And MaxChargeYear = "-1" Then
                Return ""
            ElseIf CInt(MaxPaymentYear) > CInt(MaxChargeYear) Then
                Return MaxPaymentYear
            Else
                Return MaxChargeYear
            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            If dataReader IsNot Nothing Then
                dataReader.Close()
                dataReader.Dispose()
            End If
            If objCommand IsNot Nothing Then objCommand.Dispose()
        End Try

    End Function

    Public Sub New(ByVal objDataWrkcData As cData)
        Me.ObjDB = objDataWrkcData
    End Sub

End Class

' <> Charge <>
Public Class cCharge
    Inherits cXreosiPliromiInherits

    Private mstrRelatedTreatmentID As String
    ''' <summary>
    ''' Like Value, a blank ID is returned as "0" and stored.
    ''' </summary>
    Public Property RelatedTreatmentID() As String
        Get
            If Me.mstrRelatedTreatmentID.Trim = "" Then
                mstrRelatedTreatmentID = "0"
            End If
            Return Me.mstrRelatedTreatmentID
        End Get
        Set(ByVal Value As String)
            mstrRelatedTreatmentID = Value
        End Set
    End Property

    ''' <summary>
    ''' Long.Parse throws a FormatException for non-numeric text before any SQL runs, and only the
    ''' parsed number enters the statement.
    ''' </summary>
    Public Sub Delete(ByVal strChargeID As String)
        Dim strSQL As String = "DELETE FROM Charges WHERE ID = " & Long.Parse(strChargeID).ToString
        Try
            Me.ObjDB.ExecuteSQL(strSQL, Nothing)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteFromTreatmentID(ByVal strTreatmentID As String)
        Dim strSQL As String = "DELETE FROM Charges WHERE RelatedTreatmentID = " & Long.Parse(strTreatmentID).ToString
        Try
            Me.ObjDB.ExecuteSQL(strSQL, Nothing)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Takes a new ID from cData.GetNewID and stores it in Me.ID before building the statement, so
    ''' ID keeps the new value even if the insert fails. Notes pass through GetStrForSQL and are
    ''' quoted, Host is written as its numeric enum value via CStr, and RelatedTreatmentID and
    ''' HostID must parse as Long.
    ''' </summary>
    Public Sub Insert()
        Dim MyDataFunctions As New DataWrk.DataFunctions
        Me.ID = Me.ObjDB.GetNewID()
        Dim strSQL As String = "INSERT INTO Charges " & _
            "(ID,TransactionDate,TheValue,RelatedTreatmentID,Notes," & Me.ObjDB.DBFace.UseReservedKeywordForSQL("HOST") & ",HostID) " & _
            "VALUES (" & ID & "," & _
            MyDataFunctions.GetDateForUseInSQLStatements(DataWrk.DataFunctions.getMySQLDate(TransactionDate)) & "," & _
            MyDataFunctions.GetDblForSQL(Me.Value) & "," & _
            Long.Parse(RelatedTreatmentID).ToString & "," & _
            "'" & DataWrk.DataFunctions.GetStrForSQL(Notes) & "'," & _
            CStr(Host) & "," & Long.Parse(HostID).ToString & ")"
        Try
            Me.ObjDB.ExecuteSQL(strSQL, Nothing)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Adds the charge that goes with an invoice inside the caller's transaction. The ID is taken
    ''' within that transaction and the command is enlisted in it, so a commit or rollback keeps or
    ''' drops this row together with the invoice work. The date is the invoice's UpdatedAt, the
    ''' value is its NetSummary, Host is fixed at 1 and HostID is the patient. Notes read like
    ''' "Series - AB 12", built from the name, abbreviation and serial number. No RelatedTreatmentID
    ''' is written.
    ''' </summary>
    Public Shared Sub InsertChargeForRelatedInvoice(invoice As cInvoice, ByRef transaction As IDbTransaction)
        With invoice
            Dim caption As String = "INSERT INTO Charges (ID, TransactionDate,TheValue,Notes," & invoice.objDB.DBFace.UseReservedKeywordForSQL("HOST") & ",HostID) VALUES (@ID, @TRANSACTION_DATE, @THE_VALUE, @NOTES, @HOST, @HOST_ID)"
            Dim id As String = invoice.objDB.GetNewID(transaction)
            Using cmd As IDbCommand = transaction.Connection.CreateCommand
                invoice.objDB.DBFace.AddParameter(cmd, "@ID", id)
                invoice.objDB.DBFace.AddParameter(cmd, "@TRANSACTION_DATE", invoice.UpdatedAt)
                invoice.objDB.DBFace.AddParameter(cmd, "@THE_VALUE", invoice.NetSummary)
                invoice.objDB.DBFace.AddParameter(cmd, "@NOTES", invoice.SeriesName & " - " & invoice.SeriesAbbreviation & " " & invoice.SerialNumber)
                invoice.objDB.DBFace.AddParameter(cmd, "@HOST", 1)
                invoice.objDB.DBFace.AddParameter(cmd, "@HOST_ID", invoice.PatientID)
                cmd.CommandText = caption
                cmd.Transaction = transaction
                cmd.ExecuteNonQuery()
            End Using
        End With
    End Sub

    ''' <summary>
    ''' Writes every column except ID back to the row with this ID. A non-numeric ID, HostID or
    ''' RelatedTreatmentID makes Long.Parse throw before the update runs.
    ''' </summary>
    Public Sub Modify()
        Dim MyDataFunctions As New DataWrk.DataFunctions
        Dim strSQL As String = "UPDATE Charges SET " & _
                    "TransactionDate=" & MyDataFunctions.GetDateForUseInSQLStatements(DataWrk.DataFunctions.getMySQLDate(TransactionDate)) & "," & _
            "TheValue=" & MyDataFunctions.GetDblForSQL(Me.Value) & "," & _
                    "RelatedTreatmentID=" & Long.Parse(RelatedTreatmentID).ToString & "," & _
                   "Notes='" & DataWrk.DataFunctions.GetStrForSQL(Notes) & "'," & _
            Me.ObjDB.DBFace.UseReservedKeywordForSQL("HOST") & "=" & CStr(Host) & "," & _
                   "HostID=" & Long.Parse(HostID).ToString & " WHERE ID=" & Long.Parse(ID).ToString
        Try
            Me.ObjDB.ExecuteSQL(strSQL, Nothing)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Totals TheValue for one host and host ID. SUM over no matching rows gives NULL, which is
    ''' returned as "0".
    ''' </summary>
    Public Function Sum(ByVal enumHost As Hosts, ByVal strHostID As String) As String

        Const FLD_VALUE As Integer = 0
        Dim dataReader As IDataReader
        Dim strSQL As String = "SELECT SUM(TheValue) " & _
            "FROM Charges WHERE HostID=" & Long.Parse(strHostID).ToString & " AND " & _
            Me.ObjDB.DBFace.UseReservedKeywordForSQL("HOST") & "=" & CStr(enumHost)

        Try
            dataReader = ObjDB.GetDataReader(strSQL, Nothing)
            dataReader.Read()
            If IsDBNull(dataReader(FLD_VALUE)) Then
                Return "0"
            Else
                Return CStr(dataReader(FLD_VALUE))
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            If dataReader IsNot Nothing Then dataReader.Close()
        End Try
    End Function

    ''' <summary>
    ''' Gives the balance for one host: the charge total minus the total that cPayment.Sum returns
    ''' for the same host and ID. For example, charges 150 and payments 100 give "50".
    ''' </summary>
    Public Function GetChargesPaymentsTotal(ByVal enumHost As Hosts, ByVal strHostID As String) As String

        Dim oPayment As New cPayment(Me.ObjDB)
        Try
            GetChargesPaymentsTotal = CStr(CDbl(Sum(enumHost, strHostID)) - CDbl(oPayment.Sum(enumHost, strHostID)))
        Catch ex As System.Exception
            Throw ex
        End Try
    End Function

    Public Sub New(ByVal objDataWrkcData As cData)
        MyBase.New(objDataWrkcData)
    End Sub

    ''' <summary>
    ''' When several charges share this treatment ID, only the first row the reader returns is
    ''' loaded.
    ''' </summary>
    Public Sub LipsiStoixeiwnVasiPatientTreatmentID(ByVal strPatientTreatmentID As String)
        Dim strSQL As String = "SELECT * " & _
            "FROM Charges " & _
            "WHERE RelatedTreatmentID=" & Long.Parse(strPatientTreatmentID).ToString
        LipsiStoixeiwnVasiSQL(strSQL)
    End Sub

    Public Sub LipsiStoixeiwnVasiID(ByVal strID As String)
        Dim strSQL As String = "SELECT * " & _
            "FROM Charges " & _
            "WHERE ID=" & Long.Parse(strID).ToString
        LipsiStoixeiwnVasiSQL(strSQL)
    End Sub

    ''' <summary>
    ''' Fills every property from the current row after a single Read. Host is read as text and
    ''' converted to the Hosts enum through its integer value.
    ''' </summary>
    Private Sub LipsiStoixeiwnVasiSQL(ByVal strSQL As String)
        Dim dataReader As IDataReader

        Try
            dataReader = Me.ObjDB.GetDataReader(strSQL, Nothing)
            dataReader.Read()

            ID = String.Concat(dataReader("ID"))
            TransactionDate = CDate(dataReader("TransactionDate"))
            Me.Value = String.Concat(dataReader("TheValue"))
            RelatedTreatmentID = String.Concat(dataReader("RelatedTreatmentID"))
            Notes = String.Concat(dataReader("Notes"))
            Host = CType(CInt(String.Concat(dataReader("Host"))), Hosts)
            HostID = String.Concat(dataReader("HostID"))
        Catch ex As System.Exception
            Throw ex
        Finally
            If dataReader IsNot Nothing Then dataReader.Close()
        End Try
    End Sub

End Class
