' Fetches one patient's treatments for a single category, date range and alternative-treatment
' description. Each treatment row is joined with its work's description and two work columns. The
' query string is built from the parameters and run through the cData given to the constructor.
' The result comes back as the default view of the renamed first table.
Imports DataWrk

Public Class cReportProteinomenoSxedioTherapeias
    Private objDB As cData

    Public Function GetPatientTreatments(ByVal PatientID As String, ByVal lTreatmentCategory As TreatmentCategory, _
                                        ByVal apo As Date, _
                                        ByVal ews As Date, ByVal SelectedAltTreatDescription As String) As DataView

        Dim ds As DataSet = New dsPatientTreatment
        Dim datefuncs As New GenLib.cDateFuncs
        Dim DateWhere As String
        Dim strSQL As String

        Try
            ' Dates here carry time of day.
            DateWhere = String.Format("AND DateAdded >= {0}{1}{0} AND DateAdded <= {0}{2}{0} ", _
                                      objDB.DBFace.GetDateSQLChar(), datefuncs.GetAmericanDateAndTime(datefuncs.MinDate(apo)), datefuncs.GetAmericanDateAndTime(datefuncs.MaxDate(ews)))

            ' PatientID is placed into the SQL without quotes, so it must already be valid literal
            ' text. In VB, comparing a String with "= Nothing" is also true for an empty string,
            ' so both Nothing and "" produce "IS NULL". Any other text is quoted after each ' is
            ' doubled; for example, O'Neil becomes = 'O''Neil'.
            strSQL = String.Format("SELECT PatientTreatment.*, TreatmentWorks.Description,TREATMENTWORKS.EPILOGIGEFYRAS,TREATMENTWORKS.ERGASIA_FRAGMOY " & _
                                    "FROM PatientTreatment RIGHT JOIN TreatmentWorks ON TreatmentWorks.ID = PatientTreatment.TreatmentWork " & _
                                    "WHERE PatientID = {0} AND Treatmentcategory = {1} " & DateWhere & _
                                    "AND ALT_TREATMENT_DESCRIPTION {2} ", _
                                    PatientID, CInt(lTreatmentCategory), IIf(SelectedAltTreatDescription = Nothing, " IS NULL", " = '" & Replace(SelectedAltTreatDescription, "'", "''") & "'"))

            ds = objDB.GetDataSet(strSQL)
            ' The first table is renamed so that callers working through the returned view see it
            ' as "PatientTreatment".
            ds.Tables(0).TableName = "PatientTreatment"

            Return ds.Tables(0).DefaultView
        Catch excp As Exception
            Throw excp
        End Try

    End Function
    Public Sub New(ByVal PubobjDB As cData)
        objDB = PubobjDB
    End Sub
End Class
