Imports System.Windows.Forms
Imports MeldeRio

' The screens behind the component licences (the chart of 020, the editors of 021): the two
' statistics screens and the appointment and treatment reports, opened from the main window
' behind the check; and the check itself, which refuses these controls without the session.
<Collection("MeldeRio main window")>
Public Class StatisticsTests
    Implements IClassFixture(Of MainWrkDatabase)

    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    Private Sub NewAppointment(ByVal objAsthenis As MainWrk.cAsthenis, ByVal dtStart As Date, ByVal intKatastasi As Integer)
        Dim objRandevou As New MainWrk.cAstheniRandevou With {.oObjDB = db.objDB, .IDAstheni = objAsthenis.ID, .Simioseis = "",
            .Enarksi = dtStart.ToString("yyyy-MM-dd HH:mm:ss"), .Liksi = dtStart.AddMinutes(30).ToString("yyyy-MM-dd HH:mm:ss"),
            .KatastasiRandevou = CType(intKatastasi, MainWrk.modEnums.KatastasiRandevou)}
        objRandevou.Insert()
    End Sub

    ' What the chart shows where the user points at it (its tooltips): each series value that is
    ' drawn (not zero), by its row (month) and column (series).
    Private Shared Function ChartValues(ByVal objChart As Infragistics.Win.UltraWinChart.UltraChart) As SortedSet(Of String)
        objChart.Refresh()
        Dim objComponent As Infragistics.UltraChart.Resources.IChartComponent = objChart
        Dim strValues As New SortedSet(Of String)
        For x As Integer = 0 To objChart.Width Step 2
            For y As Integer = 0 To objChart.Height Step 2
                Dim e = objComponent.GetChartInfoFromPoint(New Drawing.Point(x, y))
                If e IsNot Nothing AndAlso e.DataValue <> 0 Then strValues.Add(Key(CStr(e.RowLabel), CStr(e.ColumnLabel), e.DataValue))
            Next
        Next
        Return strValues
    End Function

    Private Shared Sub Pick(ByVal objCombo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal objValue As Object)
        objCombo.SelectedItem = objCombo.Items.Cast(Of Infragistics.Win.ValueListItem)().First(Function(i) CStr(i.DataValue) = CStr(objValue))
    End Sub

    ' The two labels of a drawn value, month and series, in one order (a line chart swaps them).
    Private Shared Function Key(ByVal strMonth As String, ByVal strSeries As String, ByVal dblValue As Double) As String
        Return String.Join("/", {strMonth, strSeries}.OrderBy(Function(t) t, StringComparer.Ordinal)) & "=" & dblValue
    End Function

    Private Sub NewCharge(ByVal objAsthenis As MainWrk.cAsthenis, ByVal dtDate As Date, ByVal strValue As String)
        Dim objCharge As New MainWrk.cCharge(db.objDB) With {.Host = MainWrk.modEnums.Hosts.Patient, .HostID = objAsthenis.ID,
            .TransactionDate = dtDate, .Value = strValue, .Notes = "", .RelatedTreatmentID = ""}
        objCharge.Insert()
    End Sub

    Private Sub NewPayment(ByVal objAsthenis As MainWrk.cAsthenis, ByVal dtDate As Date, ByVal strValue As String)
        Dim objPayment As New MainWrk.cPayment(db.objDB) With {.Host = MainWrk.modEnums.Hosts.Patient, .HostID = objAsthenis.ID,
            .TransactionDate = dtDate, .Value = strValue, .ArithmosApodiksis = ""}
        objPayment.Insert()
    End Sub

    ' The statistics screen charts the seeded appointments (counts per month and status) or
    ' charges and payments (sums per month and the balance) of the year picked, in each chart
    ' type, and prints the chart to the print preview.
    <Theory>
    <InlineData("BarStatistika_Randevou_Asthenwn", "frmStatistikaRandevou")>
    <InlineData("BarStatistika_Logariasmwn_Asthenwn", "frmStatistikaLogariasmwn")>
    Public Sub AStatisticsScreenChartsTheSeededValuesOfTheYearPickedInEachChartTypeAndPrintsTheChart(ByVal strItem As String, ByVal strForm As String)
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Στατιστικής")
        Dim strSeries As String()
        Dim obj2021 As Object(,), obj2022 As Object(,)
        If strForm = "frmStatistikaRandevou" Then
            For Each intDay As Integer In {5, 6}
                NewAppointment(objAsthenis, New Date(2021, 3, intDay, 10, 0, 0), 1)
            Next
            NewAppointment(objAsthenis, New Date(2021, 3, 7, 10, 0, 0), 0)
            NewAppointment(objAsthenis, New Date(2021, 7, 7, 10, 0, 0), 2)
            NewAppointment(objAsthenis, New Date(2021, 7, 8, 10, 0, 0), 2)
            NewAppointment(objAsthenis, New Date(2021, 7, 9, 10, 0, 0), 0)
            NewAppointment(objAsthenis, New Date(2022, 5, 5, 10, 0, 0), 1)
            ' Completed, pending, no-show, overall.
            strSeries = {"RPT_COMPLETED", "RPT_PENDING", "RPT_NO_ARRIVE", "OVERALL"}
            obj2021 = {{3, 2, 1, 0, 3}, {7, 0, 1, 2, 3}}
            obj2022 = {{5, 1, 0, 0, 1}}
        Else
            NewCharge(objAsthenis, New Date(2021, 3, 5, 10, 0, 0), "40")
            NewCharge(objAsthenis, New Date(2021, 3, 6, 10, 0, 0), "60")
            NewPayment(objAsthenis, New Date(2021, 3, 6, 11, 0, 0), "30")
            NewCharge(objAsthenis, New Date(2021, 7, 7, 10, 0, 0), "50")
            NewPayment(objAsthenis, New Date(2021, 7, 7, 11, 0, 0), "20")
            NewCharge(objAsthenis, New Date(2022, 5, 5, 10, 0, 0), "25")
            ' Charges, payments, balance.
            strSeries = {"CHARGES", "PAYMENTS", "BALANCE"}
            obj2021 = {{3, 100, 30, 70}, {7, 50, 20, 30}}
            obj2022 = {{5, 25, 0, 25}}
        End If

        Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens)
            ' The months as the chart names them (the first letters of the culture's month names).
            Dim strMonths As String() = s.OnUI(Function() Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames.Take(12).
                                                   Select(Function(m, i) m.Substring(0, If(i = 5 OrElse i = 6, 4, 3))).ToArray())
            Dim Expected = Function(objValues As Object(,)) As SortedSet(Of String)
                               Dim strKeys As New SortedSet(Of String)
                               For r As Integer = 0 To objValues.GetLength(0) - 1
                                   For c As Integer = 0 To strSeries.Length - 1
                                       If CDbl(objValues(r, c + 1)) <> 0 Then strKeys.Add(Key(strMonths(CInt(objValues(r, 0)) - 1), rm.GetString(strSeries(c)), CDbl(objValues(r, c + 1))))
                                   Next
                               Next
                               Return strKeys
                           End Function
            s.Click(strItem)
            Dim frm As Form = Nothing
            Assert.True(s.WaitFor(Function()
                                      frm = PubFrmMain.MdiChildren.FirstOrDefault(Function(f) f.Name = strForm)
                                      Return frm IsNot Nothing AndAlso frm.Visible
                                  End Function), String.Join(" | ", s.Errors))
            Dim objChart = s.OnUI(Function() MeldeRioSession.Named(Of Infragistics.Win.UltraWinChart.UltraChart)(frm, "UltraChart1"))
            ' The yearly statistics of 2022, then of 2021 in each chart type.
            s.OnUI(Sub()
                       Pick(MeldeRioSession.Named(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(frm, "cboPeriodos"), "Etisia")
                       Pick(MeldeRioSession.Named(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(frm, "cboEtos"), "2022")
                   End Sub)
            Assert.Equal(Expected(obj2022), s.OnUI(Function() ChartValues(objChart)))
            s.OnUI(Sub() Pick(MeldeRioSession.Named(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(frm, "cboEtos"), "2021"))
            For Each strType As String In {"Column", "Bar", "Line"}
                s.OnUI(Sub() Pick(MeldeRioSession.Named(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(frm, "cboGrafima"), strType))
                Assert.Equal(Expected(obj2021), s.OnUI(Function() ChartValues(objChart)))
            Next

            ' Print: the chart's page opens in the print preview.
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "Button1").PerformClick())
            Dim frmPreview As PrintPreviewDialog = Nothing
            Assert.True(s.WaitFor(Function()
                                      frmPreview = Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault()
                                      Return frmPreview IsNot Nothing AndAlso frmPreview.Visible AndAlso frmPreview.Document IsNot Nothing
                                  End Function), String.Join(" | ", s.Errors))
            ' The page holds the chart (the preview needs a printer queue: CUPS with cups-pdf).
            Dim intInk As Integer = s.OnUI(Function()
                                               Dim objController As New Drawing.Printing.PreviewPrintController
                                               frmPreview.Document.PrintController = objController
                                               frmPreview.Document.Print()
                                               Dim bmp As New Drawing.Bitmap(objController.GetPreviewPageInfo()(0).Image)
                                               Dim intCount As Integer
                                               For x As Integer = 0 To bmp.Width - 1 Step 4
                                                   For y As Integer = 0 To bmp.Height - 1 Step 4
                                                       If bmp.GetPixel(x, y).GetBrightness() < 0.9 Then intCount += 1
                                                   Next
                                               Next
                                               Return intCount
                                           End Function)
            Assert.True(intInk > 100, "the chart's page is blank: " & intInk)
            Assert.True(s.CloseWindow(frmPreview))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    ' The texts of the report pages that the report form's preview shows.
    Private Shared Function PreviewTexts(ByVal frm As Form) As String()
        Return MeldeRioSession.AllControls(frm).OfType(Of DevExpress.XtraPrinting.Control.PrintControl)().
            SelectMany(Function(p) p.PrintingSystem.Pages).SelectMany(Function(p) p.Items).Select(Function(i) i.Text).Where(Function(t) t <> "").ToArray()
    End Function

    ' Each report opens (from its menu item, or the patient card's appointment print) with the
    ' seeded rows in its preview: a patient's appointments with their notes, or the seeded
    ' treatments counted and summed under their work.
    <Theory>
    <InlineData("btnPrintRandevou", "frmReportListAstheniRandevouX")>
    <InlineData("BarAnaforaListAstheneisRandevou", "frmReportListAsthenwnRandevouX")>
    <InlineData("BarAnaforaListAstheneisRandevouGroup", "frmReportListAsthenwnRandevouGroupX")>
    <InlineData("BarAnaforaOdontiatrikesErgasiesSynola", "frmReportOdontiatrikesErgasiesSynola")>
    Public Sub AReportShowsTheSeededRowsInItsPreview(ByVal strOpen As String, ByVal strForm As String)
        Dim strEponimo As String = "Αναφοράς" & strForm.Length & strOpen.Length
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient(strEponimo)
        Dim strExpected As String()
        If strForm = "frmReportOdontiatrikesErgasiesSynola" Then
            Dim objWork As New MainWrk.cTreatmentWork(db.objDB) With {.Description = "Όψη " & strEponimo, .DesignStyle = "0", .Price = "10", .XrwmaYparxousa = "0", .XrwmaPlano = "0", .XrwmaAllou = "0",
                .TransparentGemismatos = "0", .TransparentPerigrammatos = "0", .SxedioBrushDashColor = "0", .YparxousaBrushDashColor = "0", .AllouBrushDashColor = "0",
                .SxedioPerigrammaColor = "0", .YparxousaPerigrammaColor = "0", .AllouPerigrammaColor = "0", .BrushDashColorTrancparency = "0"}
            objWork.Prosthiki()
            For Each strPrice As String In {"40", "60"}
                Dim objTreatment As New MainWrk.cPatientTreatment With {.oDB = db.objDB, .PatientID = objAsthenis.ID, .ToothNumber = "11", .TreatmentWork = objWork.ID,
                    .Price = strPrice, .DateAdded = New Date(2024, 4, 2), .Notes = "", .Xrwma = "", .GefyraApo = "-1", .GefyraEws = "-1", .z_order = "1"}
                objTreatment.Insert()
            Next
            strExpected = {objWork.Description}
        Else
            ' Two missed appointments (the status the patient's list starts with).
            For Each intDay As Integer In {2, 3}
                Dim objRandevou As New MainWrk.cAstheniRandevou With {.oObjDB = db.objDB, .IDAstheni = objAsthenis.ID, .Simioseis = "Σημείωση " & intDay & " " & strEponimo,
                    .Enarksi = New Date(2024, 4, intDay, 10, 0, 0).ToString("yyyy-MM-dd HH:mm:ss"), .Liksi = New Date(2024, 4, intDay, 10, 30, 0).ToString("yyyy-MM-dd HH:mm:ss"),
                    .KatastasiRandevou = MainWrk.modEnums.KatastasiRandevou.DenHlthe}
                objRandevou.Insert()
            Next
            strExpected = {"Σημείωση 2 " & strEponimo, "Σημείωση 3 " & strEponimo}
        End If

        Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens)
            ' The click that opens the report is waited for: the form builds the report as it opens and
            ' first lets the pending window messages run, and a call of the test's run there leaves its
            ' date filters without a date.
            If strOpen.StartsWith("Bar") Then
                s.OnUI(Sub() MeldeRioSession.FindBarStripItem(PubFrmMain, strOpen).PerformClick())
            Else
                ' The patient's card, from the patient list; its appointments' print button.
                Dim frmCard As frmAsthenis = MeldeRioSession.ShowPatient(s, strEponimo)
                ' Its appointments tab (which loads them and enables the print), then the print.
                Dim btnPrint As Button = s.OnUI(Function() MeldeRioSession.Named(Of Button)(frmCard, strOpen))
                s.OnUI(Sub()
                           Dim objPage As Control = btnPrint
                           While Not TypeOf objPage Is TabPage
                               objPage = objPage.Parent
                           End While
                           CType(objPage.Parent, TabControl).SelectedTab = CType(objPage, TabPage)
                       End Sub)
                Assert.True(s.WaitFor(Function() btnPrint.Enabled), String.Join(" | ", s.Errors))
                s.OnUI(Sub() btnPrint.PerformClick())
            End If
            Dim frm As Form = Nothing
            Assert.True(s.WaitFor(Function()
                                      frm = PubFrmMain.MdiChildren.FirstOrDefault(Function(f) f.Name = strForm)
                                      Return frm IsNot Nothing AndAlso frm.Visible AndAlso strExpected.All(Function(t) PreviewTexts(frm).Contains(t))
                                  End Function), String.Join(" | ", s.Errors) & " / " & If(frm Is Nothing, "not opened", String.Join(" ~ ", s.OnUI(Function() PreviewTexts(frm)))))
            Dim strTexts As String() = s.OnUI(Function() PreviewTexts(frm))
            If strForm = "frmReportOdontiatrikesErgasiesSynola" Then
                ' The work's row: two treatments, both with a price, 100 in all.
                Assert.Contains(s.OnUI(Function() (100D).ToString("C")), strTexts)
            Else
                Assert.Contains(strTexts, Function(t) t.Contains(strEponimo) AndAlso t.Contains("Ελένη"))
            End If
            Assert.Empty(s.Errors)
        End Using
    End Sub

    ' The dental works report over a period counts the treatments of the category chosen in its
    ' combo: a work planned twice in April 2024 shows under the treatment plan, 100 in all.
    <Fact>
    Public Sub TheWorksReportOverAPeriodCountsTheChosenCategory()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Σχεδίου Περιόδου")
        Dim objWork As New MainWrk.cTreatmentWork(db.objDB) With {.Description = "Όψη Σχεδίου Περιόδου", .DesignStyle = "0", .Price = "10", .XrwmaYparxousa = "0", .XrwmaPlano = "0", .XrwmaAllou = "0",
            .TransparentGemismatos = "0", .TransparentPerigrammatos = "0", .SxedioBrushDashColor = "0", .YparxousaBrushDashColor = "0", .AllouBrushDashColor = "0",
            .SxedioPerigrammaColor = "0", .YparxousaPerigrammaColor = "0", .AllouPerigrammaColor = "0", .BrushDashColorTrancparency = "0"}
        objWork.Prosthiki()
        For Each strPrice As String In {"40", "60"}
            Dim objTreatment As New MainWrk.cPatientTreatment With {.oDB = db.objDB, .PatientID = objAsthenis.ID, .ToothNumber = "11", .TreatmentWork = objWork.ID,
                .TreatmentCategory = MainWrk.modEnums.TreatmentCategory.TreatmentPlan, .Price = strPrice, .DateAdded = New Date(2024, 4, 2), .Notes = "", .Xrwma = "",
                .GefyraApo = "-1", .GefyraEws = "-1", .z_order = "1"}
            objTreatment.Insert()
        Next

        Using s As New MeldeRioSession(db, AddressOf MeldeRioSession.NoStartupScreens)
            s.OnUI(Sub() MeldeRioSession.FindBarStripItem(PubFrmMain, "BarAnaforaOdontiatrikesErgasiesSynola").PerformClick())
            Dim frm As Form = Nothing
            Assert.True(s.WaitFor(Function()
                                      frm = PubFrmMain.MdiChildren.FirstOrDefault(Function(f) f.Name = "frmReportOdontiatrikesErgasiesSynola")
                                      Return frm IsNot Nothing AndAlso frm.Visible
                                  End Function), String.Join(" | ", s.Errors))
            ' The period, April 2024, and the treatment plan; then the report is asked for.
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of RadioButton)(frm, "optPeriod").Checked = True
                       MeldeRioSession.Named(Of DateTimePicker)(frm, "dateApo").Value = New Date(2024, 4, 1)
                       MeldeRioSession.Named(Of DateTimePicker)(frm, "dateEws").Value = New Date(2024, 4, 30)
                       Pick(MeldeRioSession.Named(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(frm, "cboKatigoria"), CInt(MainWrk.modEnums.TreatmentCategory.TreatmentPlan))
                       MeldeRioSession.Named(Of Button)(frm, "cmdReport").PerformClick()
                   End Sub)
            Assert.True(s.WaitFor(Function() PreviewTexts(frm).Contains(objWork.Description)), String.Join(" | ", s.Errors) & " / " & String.Join(" ~ ", s.OnUI(Function() PreviewTexts(frm))))
            Assert.Contains(s.OnUI(Function() (100D).ToString("C")), s.OnUI(Function() PreviewTexts(frm)))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    ' Without the session's licence context (as the program runs for a user, with no compiled
    ' licences) the licensed controls are refused: the chart of 020 and an editor of 021.
    <Fact>
    Public Sub WithoutTheSessionsLicenceContextTheChartAndTheEditorsAreRefused()
        Assert.Throws(Of System.ComponentModel.LicenseException)(Function() New Infragistics.Win.UltraWinChart.UltraChart())
        Assert.Throws(Of System.ComponentModel.LicenseException)(Function() New Infragistics.Win.UltraWinEditors.UltraComboEditor())
    End Sub
End Class

' The periodontal risk radar's labels: a point shown with its value gives its argument and its
' value whatever the argument holds.
Public Class RadarPointTests
    <Fact>
    Public Sub APointShownWithItsValueGivesItsArgumentAndItsValue()
        Dim objPoint As New Elvovex.Charts.RadarSeriesPoint() With {.Argument = "BOP% = {0}%", .Value = 22, .DisplayArgumentWithValue = True}
        Assert.Equal("BOP% = 22%", objPoint.GetArgumentWithValue())
        objPoint.Argument = "PD >= 5mm"
        objPoint.Value = 4
        Assert.Equal("PD >= 5mm 4", objPoint.GetArgumentWithValue())
        objPoint.Argument = "PD {mm}"
        Assert.Equal("PD {mm} 4", objPoint.GetArgumentWithValue())
        objPoint.Argument = Nothing
        Assert.Equal("4", objPoint.GetArgumentWithValue())
    End Sub
End Class
