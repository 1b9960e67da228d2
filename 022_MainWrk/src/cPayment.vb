Option Explicit On
Option Strict On

Imports DataWrk
Imports GenLib

' <> Payment <>
''' <summary>
''' One row of the Payments table: what a patient (Host/HostID) paid, when, with the receipt
''' number. A payment made for an issued invoice carries that invoice's ID in RELATED_INVOICE_ID.
''' </summary>
Public Class cPayment
    Inherits cXreosiPliromiInherits

    Public Property ArithmosApodiksis() As String = ""

    Public Sub New(ByVal objDataWrkcData As cData)
        MyBase.New(objDataWrkcData)
    End Sub

    Public Sub Insert()
        ' The new ID is set before the insert runs, as cCharge.Insert does.
        Me.ID = Me.ObjDB.GetNewID()
        Dim strSQL As String = "INSERT INTO Payments (ID,TransactionDate,TheValue,Notes," & Me.ObjDB.DBFace.UseReservedKeywordForSQL("HOST") & _
            ",HostID,ArithmosApodiksis) VALUES (@ID,@TRANSACTION_DATE,@THE_VALUE,@NOTES,@HOST,@HOST_ID,@ARITHMOS_APODIKSIS)"
        Try
            ExecuteWithValues(strSQL)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Public Sub Modify()
        Dim strSQL As String = "UPDATE Payments SET TransactionDate=@TRANSACTION_DATE,TheValue=@THE_VALUE,Notes=@NOTES," & _
            Me.ObjDB.DBFace.UseReservedKeywordForSQL("HOST") & "=@HOST,HostID=@HOST_ID,ArithmosApodiksis=@ARITHMOS_APODIKSIS WHERE ID=@ID"
        Try
            ExecuteWithValues(strSQL)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Private Sub ExecuteWithValues(ByVal strSQL As String)
        Using cmd As IDbCommand = Me.ObjDB.Connection.CreateCommand()
            cmd.CommandText = strSQL
            Me.ObjDB.DBFace.AddParameter(cmd, "@ID", Long.Parse(ID))
            Me.ObjDB.DBFace.AddParameter(cmd, "@TRANSACTION_DATE", TransactionDate)
            Me.ObjDB.DBFace.AddParameter(cmd, "@THE_VALUE", CDbl(Me.Value))
            Me.ObjDB.DBFace.AddParameter(cmd, "@NOTES", If(Notes, ""))
            Me.ObjDB.DBFace.AddParameter(cmd, "@HOST", CInt(Host))
            Me.ObjDB.DBFace.AddParameter(cmd, "@HOST_ID", Long.Parse(HostID))
            Me.ObjDB.DBFace.AddParameter(cmd, "@ARITHMOS_APODIKSIS", If(ArithmosApodiksis, ""))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Delete(ByVal strPaymentID As String)
        ' Long.Parse throws FormatException on non-numeric text before any SQL runs.
        Dim strSQL As String = "DELETE FROM Payments WHERE ID = " & Long.Parse(strPaymentID).ToString
        Try
            Me.ObjDB.ExecuteSQL(strSQL, Nothing)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Total payments of one owner, as text; "0" when it has none.
    ''' </summary>
    Public Function Sum(ByVal enumHost As Hosts, ByVal strHostID As String) As String
        Dim dataReader As IDataReader
        Dim strSQL As String = "SELECT SUM(TheValue) FROM Payments WHERE HostID=" & Long.Parse(strHostID).ToString & " AND " & _
            Me.ObjDB.DBFace.UseReservedKeywordForSQL("HOST") & "=" & CInt(enumHost).ToString
        Try
            dataReader = ObjDB.GetDataReader(strSQL, Nothing)
            dataReader.Read()
            If IsDBNull(dataReader(0)) Then
                Return "0"
            Else
                Return CStr(dataReader(0))
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            If dataReader IsNot Nothing Then dataReader.Close()
        End Try
    End Function

    ''' <summary>
    ''' Charges minus payments of one owner, as cCharge.GetChargesPaymentsTotal gives it.
    ''' </summary>
    Public Function GetChargesPaymentsTotal(ByVal enumHost As Hosts, ByVal strHostID As String) As String
        Return New cCharge(Me.ObjDB).GetChargesPaymentsTotal(enumHost, strHostID)
    End Function

    Public Sub LoadObjectWithData(ByVal strID As String)
        Dim dataReader As IDataReader
        Try
            dataReader = Me.ObjDB.GetDataReader("SELECT * FROM Payments WHERE ID=" & Long.Parse(strID).ToString, Nothing)
            dataReader.Read()
            LoadFromReader(dataReader)
        Catch ex As System.Exception
            Throw ex
        Finally
            If dataReader IsNot Nothing Then dataReader.Close()
        End Try
    End Sub

    Friend Sub LoadFromReader(ByVal dataReader As IDataReader)
        ID = String.Concat(dataReader("ID"))
        TransactionDate = CDate(dataReader("TransactionDate"))
        Me.Value = String.Concat(dataReader("TheValue"))
        Notes = String.Concat(dataReader("Notes"))
        Host = CType(CInt(String.Concat(dataReader("Host"))), Hosts)
        HostID = String.Concat(dataReader("HostID"))
        ArithmosApodiksis = String.Concat(dataReader("ArithmosApodiksis"))
    End Sub

    ''' <summary>
    ''' Adds the patient's payment for an issued invoice inside the caller's transaction: the
    ''' invoice's net total on its issue date, noted with its series and number.
    ''' </summary>
    Public Shared Sub InsertPaymentForRelatedInvoice(ByVal invoice As cInvoice, ByRef transaction As IDbTransaction)
        Dim strSQL As String = "INSERT INTO Payments (ID,TransactionDate,TheValue,Notes," & invoice.objDB.DBFace.UseReservedKeywordForSQL("HOST") & _
            ",HostID,RELATED_INVOICE_ID) VALUES (@ID,@TRANSACTION_DATE,@THE_VALUE,@NOTES,@HOST,@HOST_ID,@INVOICE_ID)"
        Using cmd As IDbCommand = transaction.Connection.CreateCommand
            invoice.objDB.DBFace.AddParameter(cmd, "@ID", Long.Parse(invoice.objDB.GetNewID(transaction)))
            invoice.objDB.DBFace.AddParameter(cmd, "@TRANSACTION_DATE", invoice.UpdatedAt)
            invoice.objDB.DBFace.AddParameter(cmd, "@THE_VALUE", invoice.NetSummary)
            invoice.objDB.DBFace.AddParameter(cmd, "@NOTES", invoice.SeriesName & " - " & invoice.SeriesAbbreviation & " " & invoice.SerialNumber.ToString)
            invoice.objDB.DBFace.AddParameter(cmd, "@HOST", CInt(Hosts.Patient))
            invoice.objDB.DBFace.AddParameter(cmd, "@HOST_ID", invoice.PatientID)
            invoice.objDB.DBFace.AddParameter(cmd, "@INVOICE_ID", invoice.ID)
            cmd.CommandText = strSQL
            cmd.Transaction = transaction
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Sets to zero the payments of a voided invoice, inside the caller's transaction; the rows
    ''' stay, so the history keeps them.
    ''' </summary>
    Public Shared Sub SetAmountToZeroForRelatedInvoice(ByVal invoice As cInvoice, ByRef transaction As IDbTransaction)
        Using cmd As IDbCommand = transaction.Connection.CreateCommand
            invoice.objDB.DBFace.AddParameter(cmd, "@INVOICE_ID", invoice.ID)
            cmd.CommandText = "UPDATE Payments SET TheValue = 0 WHERE RELATED_INVOICE_ID = @INVOICE_ID"
            cmd.Transaction = transaction
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
