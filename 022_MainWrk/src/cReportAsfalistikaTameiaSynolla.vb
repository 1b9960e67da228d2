''' <summary>
''' Counts the Astheneis rows registered in a date range for each AsfalistikaTameia entry and loads
''' the counts into the report dataset, largest count first. Because the join is an inner join, an
''' entry with no matching rows in the range does not appear at all.
''' </summary>
Public Class cReportAsfalistikaTameiaSynolla
    Private objDB As DataWrk.cData
    Public Sub GetAsfalistikaTameiaSynolla(ByVal dtFrom As DateTime, _
                                    ByVal dtUntil As DateTime, _
                                    ByRef custDS As ReportAsfalistikaTameiaSynolla)
        Dim objAmericanDates As New GenLib.cDateFuncs
        Dim AmericanDateFrom As String
        Dim AmericanDateUntil As String
        Dim strSQL As String


        Try

            ' Both bounds are wrapped in the backend's date delimiter from DBFace.GetDateSQLChar.
            ' The lower bound comes from MinDate as a date only and the upper from MaxDate with
            ' its time, and BETWEEN includes both ends.
            AmericanDateFrom = String.Format("{0}{1}{0}", objDB.DBFace.GetDateSQLChar, objAmericanDates.GetAmericanDate(objAmericanDates.MinDate(dtFrom)))
            AmericanDateUntil = String.Format("{0}{1}{0}", objDB.DBFace.GetDateSQLChar, objAmericanDates.GetAmericanDateAndTime(objAmericanDates.MaxDate(dtUntil)))

            strSQL = String.Format("SELECT DISTINCT AsfalistikaTameia.ID, AsfalistikaTameia.Description, COUNT(AsfalistikaTameia.ID) as CountAsfalTameio FROM Astheneis INNER JOIN AsfalistikaTameia ON " _
                & "Astheneis.AsfalistikoTameioID = AsfalistikaTameia.ID " _
                & "WHERE Astheneis.ImerominiaKataxorisis BETWEEN {0} AND {1} GROUP BY AsfalistikaTameia.ID, AsfalistikaTameia.Description ORDER BY CountAsfalTameio Desc", AmericanDateFrom, AmericanDateUntil)
            objDB.FillDataset(strSQL, custDS, custDS._ReportAsfalistikaTameiaSynolla.TableName, True)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub New(ByVal PubobjDB As DataWrk.cData)
        objDB = PubobjDB
    End Sub
End Class
