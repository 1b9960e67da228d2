' Builds and runs one grouped SQL query that totals treatment works over a date range for a chosen
' treatment category. The query fills a typed dataset that the caller passes in. The category
' picks the first WHERE condition, and the date clause is appended after it. The cData given to
' the constructor runs the query, and every call uses it unchecked, so it must be set first.
Imports DataWrk

Public Class cReportOdontiatrikesErgasiesSynola
    Private objDB As cData

    Public Sub GetOdontiatrikesErgasiesSynola( _
                        ByVal TreatCat As TreatmentCategory, _
                        ByVal apo As Date, _
                        ByVal ews As Date, _
                        ByRef custDS As ReportOdontiatrikesErgasiesSynolaDataset)

        Dim datefuncs As New GenLib.cDateFuncs
        Dim DateWhere As String
        Dim strSQL, myWhere As String

        Try
            ' The leading AND lets this clause follow the category condition directly. As in the
            ' patient report, the upper bound keeps MaxDate's time, so BETWEEN includes the whole
            ' last day.
            DateWhere = String.Format("AND DateAdded BETWEEN {0}{1}{0} AND {0}{2}{0}", _
                        objDB.DBFace.GetDateSQLChar(), datefuncs.GetAmericanDate(datefuncs.MinDate(apo)), datefuncs.GetAmericanDateAndTime(datefuncs.MaxDate(ews)))

            ' OlesOiErgasies keeps every row whose TreatmentCategory is not -1.
            ' Yparxousa_kai_Sxedio matches categories 0 and 1 together. Any other enum member is
            ' compared by its integer value; for example, a member whose value is 2 yields
            ' "TreatmentCategory=2".
            If TreatCat = TreatmentCategory.OlesOiErgasies Then
                myWhere = "TreatmentCategory <> -1"
            ElseIf TreatCat = TreatmentCategory.Yparxousa_kai_Sxedio Then
                myWhere = String.Format("(TreatmentCategory={0} OR TreatmentCategory={1})", 0, 1)
            Else
                myWhere = String.Format("TreatmentCategory={0}", CInt(TreatCat))
            End If

            ' The query groups by TreatmentWork and takes the description with it. It counts all
            ' rows and sums PRICE. The CASE returns a non-null value only when PRICE is above 0,
            ' and COUNT skips nulls, so TreatWithPriceCount counts priced rows only. The rows are
            ' sorted by total count, highest first. myWhere fills {0}, and DateWhere fills {1}
            ' starting with AND.
            strSQL = String.Format("SELECT DISTINCT PatientTreatment.TreatmentWork, " & _
                                    "COUNT(PatientTreatment.TreatmentWork) AS TreatAllCount," & _
                                    "COUNT(CASE WHEN patienttreatment.PRICE > 0 THEN 0 END) AS TreatWithPriceCount," & _
                                    "SUM(patienttreatment.PRICE) AS PriceTotal, " & _
                                    "TreatmentWorks.Description " & _
                                    "FROM PatientTreatment " & _
                                    "RIGHT JOIN TreatmentWorks ON TreatmentWorks.ID = PatientTreatment.TreatmentWork " & _
                                    "WHERE {0} {1} " & _
                                    "GROUP BY PatientTreatment.TreatmentWork,TreatmentWorks.Description " & _
                                    "ORDER BY TreatAllCount Desc", _
                                    myWhere, DateWhere)

            ' The rows go into the dataset table named after the ReportOdontiatrikesErgasiesSynola
            ' table, so the typed columns receive the query's aliases by name.
            objDB.FillDataset(strSQL, custDS, custDS.ReportOdontiatrikesErgasiesSynola.TableName, True)
        Catch excp As Exception
            Throw excp
        End Try

    End Sub
    ''' <summary>
    ''' The shared data-access object is stored for every later query.
    ''' </summary>
    Public Sub New(ByVal PubobjDB As cData)
        objDB = PubobjDB
    End Sub
End Class
