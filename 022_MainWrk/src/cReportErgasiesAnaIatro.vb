''' <summary>
''' Loads PATIENTTREATMENT rows of category 0 in a date range, with work, record and provider names,
''' into a report dataset. The rows can be narrowed to one provider and one confirmation provider.
''' GetAllProviders separately lists cProvider objects of one status. Provider IDs are checked by
''' IntegerLiteral before they enter the SQL text.
''' </summary>
Public Class cReportErgasiesAnaIatro
    Private objDB As DataWrk.cData
    Public Sub FillErgasiesAnaIatroDataset(ByRef custDS As ReportErgasiesAnaIatroDataset, _
                                                    ByVal dtFrom As DateTime, _
                                                    ByVal dtUntil As DateTime, _
                                                    ByVal selectedProviderID As String, _
                                                    ByVal selectedConfirmationProviderID As String)
        Dim strSQL As String
        Dim strSQLDateRange As String
        Dim strProviderFilter As String
        Dim strConfirmationProviderFilter As String

        Try
            Dim objDateFunctions As New GenLib.cDateFuncs

            ' Both bounds use getMySQLDateAndTime, the lower from MinDate(dtFrom) and the upper
            ' from MaxDate(dtUntil), wrapped in the backend date delimiter. The >= and <=
            ' comparisons include both ends.
            strSQLDateRange = "AND PATIENTTREATMENT.DATEADDED >= " & objDB.DBFace.GetDateSQLChar & DataWrk.DataFunctions.getMySQLDateAndTime(objDateFunctions.MinDate(dtFrom)) & objDB.DBFace.GetDateSQLChar & _
            " AND PATIENTTREATMENT.DATEADDED <= " & objDB.DBFace.GetDateSQLChar & DataWrk.DataFunctions.getMySQLDateAndTime(objDateFunctions.MaxDate(dtUntil)) & objDB.DBFace.GetDateSQLChar
            ' "-1" means no filter on that column. Any other value must parse as an integer, or
            ' IntegerLiteral throws before the query runs.
            strProviderFilter = If(selectedProviderID = "-1", "", " AND PATIENTTREATMENT.PROVIDER_ID_INTEGER1 = " & IntegerLiteral(selectedProviderID))
            strConfirmationProviderFilter = If(selectedConfirmationProviderID = "-1", "", " AND PATIENTTREATMENT.CONFIRMATION_PROVIDER_ID = " & IntegerLiteral(selectedConfirmationProviderID))
            ' PROVIDERS is joined twice, as PROV and CONF_PROV, so each treatment can show both
            ' its provider and its confirmation provider. All joins are LEFT, so a treatment with
            ' a missing work, record or provider still appears with null names. The literal 0
            ' fills {0}, and rows come newest first.
            strSQL = String.Format("SELECT PATIENTTREATMENT.DATEADDED, PATIENTTREATMENT.TOOTHNUMBER, " _
                & "      PATIENTTREATMENT.PERIOXI_FRAGMOU, PATIENTTREATMENT.CONFIRMATION_DATE, " _
                & "      PATIENTTREATMENT.GEFYRAAPO, PATIENTTREATMENT.GEFYRAEWS, " _
                & "      TREATMENTWORKS.DESCRIPTION, " _
                & "      ASTHENEIS.ONOMA AS ASTHENIS_ONOMA, ASTHENEIS.EPONIMO ASTHENIS_EPONIMO, " _
                & "      PROV.""NAME"" AS PROVIDER_NAME, PROV.LAST_NAME AS PROVIDER_LAST_NAME,  " _
                & "      CONF_PROV.""NAME"" AS CONF_PROVIDER_NAME, CONF_PROV.LAST_NAME AS CONF_PROVIDER_LAST_NAME " _
                & "FROM PATIENTTREATMENT LEFT JOIN TREATMENTWORKS ON TREATMENTWORKS.ID = PATIENTTREATMENT.TREATMENTWORK " _
                & "LEFT JOIN ASTHENEIS ON ASTHENEIS.ID = PATIENTTREATMENT.PATIENTID " _
                & "LEFT JOIN PROVIDERS PROV ON PROV.ID = PATIENTTREATMENT.PROVIDER_ID_INTEGER1 " _
                & "LEFT JOIN PROVIDERS CONF_PROV ON CONF_PROV.ID = PATIENTTREATMENT.CONFIRMATION_PROVIDER_ID " _
                & "WHERE PATIENTTREATMENT.TREATMENTCATEGORY = {0} {1} {2} {3} ORDER BY PATIENTTREATMENT.DATEADDED DESC", 0, strSQLDateRange, strProviderFilter, strConfirmationProviderFilter)

            objDB.FillDataset(strSQL, custDS, custDS.ErgasiesAnaIatroDataTable.TableName, True)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Επιστρέφει μια λίστα με όλους τους γιατρούς με την κατάσταση που δίνεται.
    ''' </summary>
    Public Function GetAllProviders(ByVal ProviderStatus As cProvider.ProviderStatus) As List(Of cProvider)
        Dim objProviderList As New List(Of cProvider)
        Dim strSQL = "SELECT * FROM Providers WHERE STATUS=" & CInt(ProviderStatus) & " ORDER BY LAST_NAME ASC, NAME ASC"
        ' Using disposes the reader even if a conversion fails. ID and ROLE go through CInt, which
        ' fails on DBNull, while the text columns use ToString, which turns DBNull into an empty
        ' string.
        Using dr As IDataReader = objDB.GetDataReader(strSQL)
            Dim objProvider As cProvider
            While dr.Read
                objProvider = New cProvider
                objProvider.ID = CInt(dr.Item("ID"))
                objProvider.Name = dr.Item("NAME").ToString
                objProvider.LastName = dr.Item("LAST_NAME").ToString
                objProvider.Role = CInt(dr.Item("ROLE"))
                objProvider.Password = dr.Item("PASSWORD").ToString
                objProviderList.Add(objProvider)
            End While
        End Using
        Return objProviderList
    End Function

    Public Sub New(ByVal PubobjDB As DataWrk.cData)
        objDB = PubobjDB
    End Sub

    ''' <summary>
    ''' Same parsing as in cRecall: the text is read as a Long under invariant culture and printed
    ''' back, so "+07" becomes 7.
    ''' </summary>
    Private Shared Function IntegerLiteral(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
