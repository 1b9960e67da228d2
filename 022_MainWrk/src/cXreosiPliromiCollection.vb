Option Explicit On

Imports DataWrk

''' <summary>
''' A patient's charges (cCharge) or payments (cPayment) between two dates, oldest first. The
''' dates come as month/day/year text, as cDateFuncs.GetAmericanDate and GetAmericanDateAndTime
''' give them.
''' </summary>
Public Class cXreosiPliromiCollection
    Inherits CollectionBase

    ''' <summary>
    ''' The database the loader reads through; it must be set before either Load method runs,
    ''' because LoadInCollection uses its Connection and DBFace.
    ''' </summary>
    Public Property oDB() As cData

    Default Public ReadOnly Property Item(ByVal index As Integer) As cXreosiPliromiInherits
        Get
            Return CType(List.Item(index), cXreosiPliromiInherits)
        End Get
    End Property

    Public Sub Add(ByVal oXreosiPliromi As cXreosiPliromiInherits)
        List.Add(oXreosiPliromi)
    End Sub

    ''' <summary>
    ''' AstheniID must be numeric text, since it goes through CLng; apo and ews are the start and
    ''' end dates, both inclusive.
    ''' </summary>
    Public Sub LoadAstheniChargesInCollection(ByVal AstheniID As String, ByVal apo As String, ByVal ews As String)
        LoadInCollection("Charges", AstheniID, apo, ews)
    End Sub

    Public Sub LoadAstheniPaymentsInCollection(ByVal AstheniID As String, ByVal apo As String, ByVal ews As String)
        LoadInCollection("Payments", AstheniID, apo, ews)
    End Sub

    ''' <summary>
    ''' The list is cleared first, so each load replaces the earlier contents instead of adding to
    ''' them; strTable is joined straight into the SQL text.
    ''' </summary>
    Private Sub LoadInCollection(ByVal strTable As String, ByVal AstheniID As String, ByVal apo As String, ByVal ews As String)
        Dim objReader As IDataReader
        List.Clear()
        Try
            Using cmd As IDbCommand = oDB.Connection.CreateCommand()
                ' Rows come back ordered by TransactionDate, which gives the list its oldest-first
                ' order; the HOST column name goes through UseReservedKeywordForSQL.
                cmd.CommandText = "SELECT * FROM " & strTable & " WHERE " & oDB.DBFace.UseReservedKeywordForSQL("HOST") & "=@HOST AND HostID=@HOST_ID " & _
                                  "AND TransactionDate>=@APO AND TransactionDate<=@EWS ORDER BY TransactionDate"
                oDB.DBFace.AddParameter(cmd, "@HOST", CInt(Hosts.Patient))
                oDB.DBFace.AddParameter(cmd, "@HOST_ID", CLng(AstheniID))
                ' The invariant culture reads the text as month/day/year, whatever the machine's
                ' locale.
                oDB.DBFace.AddParameter(cmd, "@APO", Date.Parse(apo, Globalization.CultureInfo.InvariantCulture))
                oDB.DBFace.AddParameter(cmd, "@EWS", Date.Parse(ews, Globalization.CultureInfo.InvariantCulture))
                objReader = cmd.ExecuteReader()
                Using objReader
                    While objReader.Read()
                        ' A payment fills itself from the current reader row, while a charge takes
                        ' only the row's ID and passes it as text to LipsiStoixeiwnVasiID.
                        If strTable = "Payments" Then
                            Dim objPayment As New cPayment(oDB)
                            objPayment.LoadFromReader(objReader)
                            Add(objPayment)
                        Else
                            Dim objCharge As New cCharge(oDB)
                            objCharge.LipsiStoixeiwnVasiID(String.Concat(objReader("ID")))
                            Add(objCharge)
                        End If
                    End While
                End Using
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
