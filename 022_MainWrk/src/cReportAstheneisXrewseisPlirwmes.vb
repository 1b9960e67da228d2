''' <summary>
''' Builds a balance report over Astheneis by summing Charges and Payments per HostID within a date
''' range and loading the result into the typed dataset. Each sum comes from a grouped subquery that
''' is left-joined back, so a side with no entries counts as 0. For example, charges of 100 and no
''' payments give SumPlirwmes 0 and BALANCE 100.
''' </summary>
Public Class cReportAstheneisXrewseisPlirwmes
    Private objDB As DataWrk.cData
    Public Sub FillAsthenisXrewseisPlirwmesDataset(ByVal AstheniID As Integer, _
                                                    ByVal dtFrom As DateTime, _
                                                    ByVal dtUntil As DateTime, _
                                                    ByRef custDS As ReportAstheneisXrewseisPlirwmesDataset, _
                                                    ByVal LogariasmoiFilter As LogariasmoiFilter)
        Dim AdditionalWHERE, OrderBY As String
        Dim strSQL As String

        Try
            AdditionalWHERE = ""
            ' AstheneisPouXrwstoun keeps only rows whose charges exceed their payments, using the
            ' same COALESCE difference as BALANCE.
            If LogariasmoiFilter = LogariasmoiFilter.AstheneisPouXrwstoun Then
                AdditionalWHERE = "AND (COALESCE(ChargesJoin.SumXrewseis,0)-COALESCE(PaymentsJoin.SumPlirwmes,0) > 0)"
            End If
            OrderBY = "ORDER BY Astheneis.EPONIMO ASC"
            ' {0} and {1} appear in both subqueries, so charges and payments share one range. The
            ' lower bound is dtFrom through getMySQLDate, and the upper is MaxDate(dtUntil) with
            ' time, both in the backend date delimiter. The outer WHERE drops rows where neither
            ' sum is positive. {2} narrows to one ID unless AstheniID is 0, and {4} orders by
            ' EPONIMO.
            strSQL = String.Format("SELECT     Astheneis.ID, Astheneis.Onoma, Astheneis.Eponimo, Astheneis.Patronimo, " _
                & "ASTHENEIS.DIEFTINSI, ASTHENEIS.NOMOSPERIOXI, ASTHENEIS.POLI, " _
                & "                      ASTHENEIS.TK, ASTHENEIS.EMAIL, ASTHENEIS.GENISI, " _
                & "ASTHENEIS.PERTIL1, ASTHENEIS.PERTIL2, ASTHENEIS.PERTIL3, ASTHENEIS.PERTIL4, " _
                & "                      ASTHENEIS.TIL1, ASTHENEIS.TIL2, ASTHENEIS.TIL3, ASTHENEIS.TIL4, " _
                & "COALESCE(ChargesJoin.SumXrewseis,0) SumXrewseis,  COALESCE(PaymentsJoin.SumPlirwmes,0) SumPlirwmes, " _
                & "COALESCE(ChargesJoin.SumXrewseis,0)-COALESCE(PaymentsJoin.SumPlirwmes,0) AS BALANCE " _
                & "FROM         Astheneis LEFT OUTER JOIN " _
                & "                          (SELECT     HostID, SUM(Charges.TheValue) AS SumXrewseis " _
                & "                            FROM          Charges " _
                & "                            WHERE      (Charges.TransactionDate >= {0}) AND (Charges.TransactionDate <= {1}) " _
                & "                            GROUP BY HostID) ChargesJoin ON Astheneis.ID = ChargesJoin.HostID LEFT OUTER JOIN " _
                & "                          (SELECT     HostID, SUM(Payments.TheValue) AS SumPlirwmes " _
                & "                            FROM          Payments " _
                & "                            WHERE      (Payments.TransactionDate >= {0}) AND (Payments.TransactionDate <= {1}) " _
                & "                            GROUP BY HostID) PaymentsJoin ON Astheneis.ID = PaymentsJoin.HostID " _
                & "WHERE     (ChargesJoin.SumXrewseis > 0 OR " _
                & "                      PaymentsJoin.SumPlirwmes > 0) {2} {3} {4}",
                objDB.DBFace.GetDateSQLChar & DataWrk.DataFunctions.getMySQLDate(dtFrom) & objDB.DBFace.GetDateSQLChar,
                objDB.DBFace.GetDateSQLChar & DataWrk.DataFunctions.getMySQLDateAndTime(New GenLib.cDateFuncs().MaxDate(dtUntil)) & objDB.DBFace.GetDateSQLChar,
                IIf(AstheniID = 0, "", "AND Astheneis.ID = " & AstheniID.ToString),
                AdditionalWHERE,
                OrderBY)

            ' The result goes into the ReportAstheneisXrewseisPlirwmes table of the caller's
            ' custDS, which is filled in place.
            objDB.FillDataset(strSQL, custDS, custDS.ReportAstheneisXrewseisPlirwmes.TableName, True)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub New(ByVal PubobjDB As DataWrk.cData)
        objDB = PubobjDB
    End Sub
End Class
