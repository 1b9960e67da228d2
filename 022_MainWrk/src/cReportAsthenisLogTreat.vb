' Produces one chronological log for a single AstheniID over a date range by merging four sources
' into a ReportAsthenisLogTreat table: appointments, treatments of the YparxousaTherapeia
' category, charges and payments. Each source fills the same columns: a caption/value description,
' a fixed SortOrder from 1 to 4 and an ARGB display colour. The table's default view is returned
' sorted by TransactionDate and then SortOrder. Captions come from the ResourceManager passed in.
Imports System.Text
Imports System.Resources
Imports System.Drawing
Imports GenLib

Public Class cReportAsthenisLogTreat
    Private objDB As DataWrk.cData
    ''' <summary>
    ''' custDS is created on each call, so each returned view is backed by its own table. toothColl
    ''' is used only for treatment tooth text, and rm for every caption.
    ''' </summary>
    Public Function GetAsthenisLogTreat(ByVal AstheniID As String, ByVal apo As DateTime, ByVal ews As DateTime, ByVal toothColl As cToothCollection, ByVal rm As Resources.ResourceManager) As DataView

        Dim custDS As New ReportAsthenisLogTreatDataset
        Try
            Dim objRow As DataRow
            Dim objXreosiPliromiColl, objAsthXreosiPliromiColl As cXreosiPliromiCollection
            Dim objXreosi As cCharge
            Dim objPliromi As cPayment

            Dim objDataView As DataView

            Dim objAstheniRandevou As cAstheniRandevou
            Dim objPatientTreatment As cPatientTreatment
            Dim objPatientTreatmentColl As cPatientTreatmentCollection
            Dim strPerigrafiFields() As String
            Dim strPerigrafiCaptions() As String

            Dim objAsthenwnRandevouCollection As New cAsthenwnRandevouCollection
            objAsthenwnRandevouCollection.oDB = objDB
            Dim objDateFunctions As New GenLib.cDateFuncs

            ' All four loads share the same bounds: apo through GetAmericanDate and ews through
            ' MaxDate with its time.
            objAsthenwnRandevouCollection.LoadAsthenwnRandevouInCollection(AstheniID, objDateFunctions.GetAmericanDate(apo), objDateFunctions.GetAmericanDateAndTime(objDateFunctions.MaxDate(ews)), -1)
            For Each objAstheniRandevou In objAsthenwnRandevouCollection
                objRow = custDS.Tables("ReportAsthenisLogTreat").NewRow
                ' Enarksi is text, so CDate parses it with the current culture to give a sortable
                ' date.
                objRow("TransactionDate") = CDate(objAstheniRandevou.Enarksi)
                strPerigrafiCaptions = New String() {rm.GetString("RANDEVOU_ENARKSI"), rm.GetString("LIKSI2"), rm.GetString("DGChargesNotes")}
                strPerigrafiFields = New String() {objAstheniRandevou.Enarksi, objAstheniRandevou.Liksi, objAstheniRandevou.Simioseis}
                ' Captions and fields are parallel arrays of equal length, joined by
                ' MakeSearatedString with " : " and " , " as its two separators.
                objRow("Perigrafi") = MakeSearatedString(strPerigrafiFields, strPerigrafiCaptions, " : ", " , ")
                objRow("SortOrder") = 1
                objRow("DisplayColor") = Color.Blue.ToArgb
                custDS.Tables("ReportAsthenisLogTreat").Rows.Add(objRow)
            Next
            objPatientTreatmentColl = New cPatientTreatmentCollection
            objPatientTreatmentColl.oDB = objDB
            objPatientTreatmentColl.LoadPatientTreatmentsInCollection(AstheniID, objDateFunctions.GetAmericanDate(apo), objDateFunctions.GetAmericanDateAndTime(objDateFunctions.MaxDate(ews)))

            For Each objPatientTreatment In objPatientTreatmentColl
                ' Treatments of any other category are skipped and never reach the log.
                If objPatientTreatment.TreatmentCategory = TreatmentCategory.YparxousaTherapeia Then
                    objRow = custDS.Tables("ReportAsthenisLogTreat").NewRow
                    objRow("TransactionDate") = objPatientTreatment.DateAdded
                    strPerigrafiCaptions = New String() {rm.GetString("DENTAL_TREATMENT"), rm.GetString("DGChargesNotes")}
                    ' The description is the work description followed, in parentheses, by the
                    ' tooth text from cTooth using toothColl and Html formatting. ToothNumber,
                    ' GefyraApo and GefyraEws must convert with CInt, or the whole call fails.
                    strPerigrafiFields = New String() {objPatientTreatment.GetPatientTreatmentWorkDescription(objPatientTreatment.ID, objDB) & " (" & cTooth.GetToothDescriptionForPatientTreatment(toothColl, rm, CInt(objPatientTreatment.ToothNumber), CInt(objPatientTreatment.GefyraApo), CInt(objPatientTreatment.GefyraEws), objPatientTreatment.PerioxiFragmou, PerioxiErgasiasFormatting.Html, False, False) & ")", objPatientTreatment.Notes}
                    objRow("Perigrafi") = MakeSearatedString(strPerigrafiFields, strPerigrafiCaptions, " : ", " , ")
                    objRow("SortOrder") = 2
                    objRow("DisplayColor") = Color.Orange.ToArgb
                    custDS.Tables("ReportAsthenisLogTreat").Rows.Add(objRow)
                End If
            Next

            objXreosiPliromiColl = New cXreosiPliromiCollection
            objXreosiPliromiColl.oDB = objDB
            objXreosiPliromiColl.LoadAstheniChargesInCollection(AstheniID, objDateFunctions.GetAmericanDate(apo), objDateFunctions.GetAmericanDateAndTime(objDateFunctions.MaxDate(ews)))
            For Each objXreosi In objXreosiPliromiColl
                objRow = custDS.Tables("ReportAsthenisLogTreat").NewRow
                objRow("TransactionDate") = objXreosi.TransactionDate
                strPerigrafiCaptions = New String() {rm.GetString("CHARGE"), rm.GetString("DGChargesNotes")}
                ' CDbl and then Format with "C" show the amount in the current culture's currency
                ' format.
                strPerigrafiFields = New String() {Format(CDbl(objXreosi.Value), "C"), objXreosi.Notes}
                objRow("Perigrafi") = MakeSearatedString(strPerigrafiFields, strPerigrafiCaptions, " : ", " , ")
                objRow("SortOrder") = 3
                objRow("DisplayColor") = Color.Red.ToArgb
                custDS.Tables("ReportAsthenisLogTreat").Rows.Add(objRow)
            Next

            objAsthXreosiPliromiColl = New cXreosiPliromiCollection
            objAsthXreosiPliromiColl.oDB = objDB
            objAsthXreosiPliromiColl.LoadAstheniPaymentsInCollection(AstheniID, objDateFunctions.GetAmericanDate(apo), objDateFunctions.GetAmericanDateAndTime(objDateFunctions.MaxDate(ews)))

            For Each objPliromi In objAsthXreosiPliromiColl
                objRow = custDS.Tables("ReportAsthenisLogTreat").NewRow

                objRow("TransactionDate") = objPliromi.TransactionDate
                strPerigrafiCaptions = New String() {rm.GetString("PAYMENT"), rm.GetString("DGChargesNotes")}
                strPerigrafiFields = New String() {Format(CDbl(objPliromi.Value), "C"), objPliromi.Notes}
                objRow("Perigrafi") = MakeSearatedString(strPerigrafiFields, strPerigrafiCaptions, " : ", " , ")
                objRow("SortOrder") = 4
                objRow("DisplayColor") = Color.Green.ToArgb
                custDS.Tables("ReportAsthenisLogTreat").Rows.Add(objRow)
            Next
            objDataView = New DataView
            ' Sorting by TransactionDate and then SortOrder puts entries with the same timestamp
            ' in the order appointment, treatment, charge, payment.
            objDataView = custDS.Tables("ReportAsthenisLogTreat").DefaultView
            objDataView.Sort = "TransactionDate, SortOrder ASC"


            Return objDataView
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Function
    Public Sub New(ByVal PubobjDB As DataWrk.cData)
        objDB = PubobjDB
    End Sub
End Class
