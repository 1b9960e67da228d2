''' <summary>
''' Maps one row of the OdontotexnitiXrewseis table onto this object. Insert, Modify and Delete
''' build SQL text and send it through the private ExecuteSQL to the inherited objDB connection,
''' while the two load methods copy a row's columns back into the properties. ID, HostID, Poso,
''' Notes and ImerominiaKataxwrisis come from the base class; only ParalaviID is held here. Keys
''' passed in as arguments go through SqlId before they reach a WHERE clause, so non-numeric text
''' raises an exception before any query is sent. Sum and LipsiDescriptionYlikou are read-only
''' lookups that return text and leave the object unchanged.
''' </summary>
Public Class cOdontotexnitiXrewsi
    Inherits InheritedXrewseis
    Implements IObjectDataWorks

    ''' <summary>
    ''' Backing field for ParalaviID. LoadObjectWithDataFromParalaviID also searches on this column.
    ''' </summary>
    Private mstrParalaviID As String
    Public Property ParalaviID() As String
        Get
            Return mstrParalaviID
        End Get
        Set(ByVal value As String)
            mstrParalaviID = value
        End Set
    End Property

    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim strSQL As String
        Dim objDWF As New DataWrk.DataFunctions
        ' The date is converted once to the MySQL text form and then quoted into the statement.
        Dim strImerominia As String = DataWrk.DataFunctions.getMySQLDate(ImerominiaKataxwrisis)

        ' The new key is fetched before the SQL is built, so the object carries the inserted row's
        ' ID afterwards and a later Modify can target that row. Calling Insert again makes a
        ' second row with a fresh ID.
        ID = objDB.GetNewID
        ' ID, ParalaviID, the date, Notes and HostID are quoted as text. Poso goes in unquoted as
        ' the number GetDblForSQL renders, and Notes passes through GetStrForSQL first.
        strSQL = "INSERT INTO OdontotexnitiXrewseis(" & _
                                                     "ID," & _
                                                     "ParalaviID," & _
                                                     "ImerominiaKataxwrisis," & _
                                                     "Poso," & _
                                                     "Notes," & _
                                                     "HostID" & _
                                                    ") VALUES (" & _
                                                     "'" & ID & "'," & _
                                                     "'" & ParalaviID & "'," & _
                                                     "'" & strImerominia & "'," & _
                                                     objDWF.GetDblForSQL(Poso) & "," & _
                                                     "'" & DataWrk.DataFunctions.GetStrForSQL(Notes) & "'," & _
                                                     "'" & HostID & "'" & _
                                                    ")"
        ExecuteSQL(strSQL)

    End Sub

    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim strSQL As String
        Dim objDWF As New DataWrk.DataFunctions
        Dim strImerominia As String = DataWrk.DataFunctions.getMySQLDate(ImerominiaKataxwrisis)

        ' Rewrites the date, amount, notes and ParalaviID of the row matching the current ID;
        ' HostID is left unchanged. ParalaviID and ID are placed without quotes, so both must hold
        ' plain numeric text, which means the object has to be inserted or loaded first.
        strSQL = "Update OdontotexnitiXrewseis SET ImerominiaKataxwrisis='" & strImerominia & _
                                            "',Poso=" & objDWF.GetDblForSQL(Poso) & _
                                            ",Notes='" & DataWrk.DataFunctions.GetStrForSQL(Notes) & _
                                            "',ParalaviID=" & ParalaviID & _
                                                " WHERE ID=" & ID
        ExecuteSQL(strSQL)
    End Sub

    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim strSQL As String
        ' The row is chosen by the strID argument, not by this object's ID, and the object's
        ' properties are left as they were.
        strSQL = "DELETE FROM OdontotexnitiXrewseis WHERE ID = " & SqlId(strID)
        ExecuteSQL(strSQL)
    End Sub

    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData
        Dim strSQL As String
        Dim objDR As IDataReader

        strSQL = "SELECT * FROM OdontotexnitiXrewseis WHERE ID = " & SqlId(strID)
        Try
            objDR = objDB.GetDataReader(strSQL)
            ' The result of Read is not checked, so this method assumes a row with that ID exists.
            objDR.Read()

            ' String.Concat turns a DBNull column into an empty string, so null columns load as ""
            ' rather than raising an exception.
            ID = String.Concat(objDR("ID"))
            HostID = String.Concat(objDR("HostID"))
            ParalaviID = String.Concat(objDR("ParalaviID"))
            ImerominiaKataxwrisis = String.Concat(objDR("ImerominiaKataxwrisis"))
            Poso = String.Concat(objDR("Poso"))
            Notes = String.Concat(objDR("Notes"))

        Catch ex As Exception
            Throw ex
        Finally
            ' objDR is still Nothing if GetDataReader threw, hence the check. Otherwise the reader
            ' is closed whether loading succeeded or failed.
            If objDR IsNot Nothing Then objDR.Close()
        End Try
    End Sub

    Public Sub LoadObjectWithDataFromParalaviID(ByVal strParalaviID As String)
        Dim strSQL As String
        Dim objDR As IDataReader

        ' Only the first matching row is copied, even if several rows share the same ParalaviID.
        strSQL = "SELECT * FROM OdontotexnitiXrewseis WHERE ParalaviID = " & SqlId(strParalaviID)
        Try
            objDR = objDB.GetDataReader(strSQL)
            ' When nothing matches, every property keeps its earlier value, so the caller cannot
            ' tell from the object alone whether a row was found.
            If objDR.Read() Then
                ID = String.Concat(objDR("ID"))
                HostID = String.Concat(objDR("HostID"))
                ParalaviID = String.Concat(objDR("ParalaviID"))
                ImerominiaKataxwrisis = String.Concat(objDR("ImerominiaKataxwrisis"))
                Poso = String.Concat(objDR("Poso"))
                Notes = String.Concat(objDR("Notes"))
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If objDR IsNot Nothing Then objDR.Close()
        End Try
    End Sub

    Private Sub ExecuteSQL(ByVal strSQL As String) Implements IObjectDataWorks.ExecuteSQL

        ' Errors from the connection are passed on to the caller unchanged in type.
        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Normalises a key by parsing it as a Long and printing it back in the invariant culture. For
    ''' example, " 0042" becomes "42" and "+7" becomes "7". Text such as "abc", an empty string or a
    ''' number beyond the Long range throws, so no SQL is built from it.
    ''' </summary>
    Private Shared Function SqlId(ByVal Value As String) As String
        Return Long.Parse(Value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function Sum(ByVal strIDPromithefti As String) As String

        Dim strSQL As String
        Dim objDR As IDataReader
        Dim strValue As String

        ' Totals Poso over every row whose HostID equals the argument.
        strSQL = "SELECT SUM(Poso) FROM OdontotexnitiXrewseis WHERE HostID = " & SqlId(strIDPromithefti)
        Try
            objDR = objDB.GetDataReader(strSQL)
            objDR.Read()

            ' SUM over no matching rows yields NULL, so an ID with no rows returns "0" instead of
            ' failing.
            If IsDBNull(objDR(0)) Then
                strValue = "0"
            Else
                strValue = objDR(0)
            End If

            Sum = strValue
        Catch ex As Exception
            Throw ex
        Finally
            If objDR IsNot Nothing Then objDR.Close()
        End Try

    End Function

    ''' <summary>
    ''' The objDB parameter hides the inherited connection, so this lookup runs on whatever
    ''' connection the caller passes in.
    ''' </summary>
    Public Function LipsiDescriptionYlikou(ByVal strParalaviID As String, _
                                           ByVal objDB As DataWrk.cData) As String

        Dim strSQL As String
        Dim objDR As IDataReader

        ' Looks up in two steps: the subquery takes IDYlikou from the
        ' OdontotexnitiParageliesParalave row with the given ID, and the outer query returns the
        ' Description of the OdontotexnitiErgasies row with that ID.
        strSQL = "SELECT Description FROM OdontotexnitiErgasies WHERE ID = (SELECT IDYlikou FROM OdontotexnitiParageliesParalave WHERE ID = " & SqlId(strParalaviID) & ")"
        Try
            objDR = objDB.GetDataReader(strSQL)
            ' With no match the result is an empty string. The Finally block still closes the
            ' reader, because the Return sits inside the Try.
            If Not objDR.Read() Then
                Return String.Empty
            End If

            LipsiDescriptionYlikou = String.Concat(objDR("Description"))
        Catch ex As Exception
            Throw ex
        Finally
            If objDR IsNot Nothing Then objDR.Close()
        End Try

    End Function
End Class
