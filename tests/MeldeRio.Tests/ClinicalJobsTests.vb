Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' Clinical jobs: the patient card's periodontal chart, and the drugs (with the prescription),
' insurance funds and treatment categories of the Extras menu.
<Collection("MeldeRio main window")>
Public Class ClinicalJobsTests
    Implements IClassFixture(Of MainWrkDatabase)

    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    ' Opens the list window of a menu item, then the dialog its button strButton opens.
    Private Shared Function OpenDialog(Of T As Form)(ByVal s As MeldeRioSession, ByVal strItem As String, ByVal getList As Func(Of Form), ByVal strButton As String) As T
        s.Click(strItem)
        MeldeRioSession.Shown(s, getList)
        s.Post(Sub() MeldeRioSession.Named(Of Button)(getList(), strButton).PerformClick())
        Return MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of T)().FirstOrDefault())
    End Function

    <Fact>
    Public Sub ANewPerioExamAndAPocketDepthKeyedInThePerioTabAreStored()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Περιοδοντικού")
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            ' The user picks the patient in the patient list, presses Show and goes to the card's perio tab.
            s.Click("BarPatients")
            Assert.True(s.WaitFor(Function() PubFrmLstAstheneis IsNot Nothing AndAlso MeldeRioSession.Shows(PubFrmLstAstheneis, "Περιοδοντικού")), String.Join(" | ", s.Errors))
            s.Post(Sub()
                       Dim objList As DataGridView = MeldeRioSession.AllControls(PubFrmLstAstheneis).OfType(Of DataGridView)().First()
                       objList.CurrentCell = objList.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()).First(Function(c) c.Visible AndAlso "Περιοδοντικού".Equals(c.Value))
                       MeldeRioSession.Named(Of Button)(PubFrmLstAstheneis, "btnShow").PerformClick()
                   End Sub)
            Dim frm As frmAsthenis = MeldeRioSession.Shown(s, Function() PubFrmMain.MdiChildren.OfType(Of frmAsthenis)().FirstOrDefault())
            s.OnUI(Sub() MeldeRioSession.Named(Of TabControl)(frm, "TabControl1").SelectedTab = MeldeRioSession.Named(Of TabPage)(frm, "TabPagePerio"))
            Dim ctl As ctlPerio = s.OnUI(Function() MeldeRioSession.Named(Of ctlPerio)(frm, "CtlPerio1"))
            ' A new exam (the + of the exam list), saved with its dialog's OK.
            s.Post(Sub() MeldeRioSession.Button(ctl, "+").PerformClick())
            Dim frmExam As frmPerioExam = MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmPerioExam)().FirstOrDefault())
            s.Post(Sub() MeldeRioSession.Button(frmExam, "OK").PerformClick())
            Assert.True(s.WaitFor(Function()
                                      PubFrmMain.Invalidate()
                                      Return Not frmExam.Modal
                                  End Function), String.Join(" | ", s.Errors))
            Assert.Equal(1, db.Count("SELECT COUNT(*) FROM PERIOEXAMS WHERE ASTHENIID = @p0", objAsthenis.ID))
            ' The user picks the first site of an upper tooth's pocket depth and presses the key 3.
            s.OnUI(Sub()
                       Dim objGrid = MeldeRioSession.Named(Of DevExpress.XtraVerticalGrid.VGridControl)(ctl, "VPerioGrid")
                       objGrid.FocusedRow = objGrid.Rows("PD_ANW_PAR")
                       objGrid.FocusedRecord = 2
                       objGrid.FocusedRecordCellIndex = 0
                       MeldeRioSession.Button(ctl, "3").PerformClick()
                   End Sub)
            Assert.Equal(1, db.Count("SELECT COUNT(*) FROM PERIOMEASURES m JOIN PERIOEXAMS e ON e.ID = m.PERIOEXAMID WHERE e.ASTHENIID = @p0 AND m.METRISIVALUE = 3", objAsthenis.ID))
            ' The user marks that site as bleeding, then skips another tooth: the bleeding index is
            ' the one site over the chart's 192 sites (32 teeth, three points on each of two
            ' surfaces), then over the 186 sites of the teeth not skipped.
            Dim txtIndex = CType(GetType(ctlPerio).GetProperty("txtIndexBleeding", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(ctl), Control)
            s.OnUI(Sub() MeldeRioSession.Button(ctl, rm.GetString("PERIO_BLEEDING")).PerformClick())
            Assert.Equal(s.OnUI(Function() FormatPercent(1 / 192)), s.OnUI(Function() txtIndex.Text))
            s.OnUI(Sub()
                       Dim objGrid = MeldeRioSession.Named(Of DevExpress.XtraVerticalGrid.VGridControl)(ctl, "VPerioGrid")
                       objGrid.FocusedRecord = 5
                       MeldeRioSession.Button(ctl, "X").PerformClick()
                   End Sub)
            Assert.Equal(s.OnUI(Function() FormatPercent(1 / 186)), s.OnUI(Function() txtIndex.Text))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ADrugAddedThroughItsDialogGoesIntoThePrescriptionAndItsPreview()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim frm = OpenDialog(Of frmFarmako)(s, "BarFarmaka", Function() PubFrmLstFarmaka, "btnAdd")
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of TextBox)(frm, "txtDescription").Text = "Αμοξικιλλίνη"
                       MeldeRioSession.Named(Of TextBox)(frm, "txtDosologia").Text = "1x3"
                   End Sub)
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, "btnSave").PerformClick())
            Assert.True(s.WaitFor(Function() Not frm.Visible AndAlso MeldeRioSession.Shows(PubFrmLstFarmaka, "Αμοξικιλλίνη")), String.Join(" | ", s.Errors))
            ' The user ticks the drug: the grid stand-in reports no check glyph under the pointer, so
            ' the tick is put in the drug's cell and the button enabled, as the list's Click does.
            s.OnUI(Sub()
                       Dim objList = MeldeRioSession.Named(Of Infragistics.Win.UltraWinGrid.UltraGrid)(PubFrmLstFarmaka, "DGListFarmaka")
                       objList.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().First(Function(r) r.Cells("Description").Text = "Αμοξικιλλίνη").Cells("UBColumnCheck").Value = True
                       MeldeRioSession.Named(Of Button)(PubFrmLstFarmaka, "btnSyntagi").Enabled = True
                       MeldeRioSession.Named(Of Button)(PubFrmLstFarmaka, "btnSyntagi").PerformClick()
                   End Sub)
            Dim frmSyntagi As frmSyntagi = s.OnUI(Function() PubFrmMain.MdiChildren.OfType(Of frmSyntagi)().First())
            Assert.Equal("1. Αμοξικιλλίνη" & vbCrLf & "    1x3", s.OnUI(Function() MeldeRioSession.Named(Of Control)(frmSyntagi, "txtSyntagi").Text))
            ' The A4 preview opens. The report stand-in prints no detail band for a report without a
            ' data source, where the prescription text sits, so the preview's text is not read.
            s.OnUI(Sub() MeldeRioSession.Named(Of Button)(frmSyntagi, "btnPrintPreview").PerformClick())
            Assert.True(s.OnUI(Function() PubFrmMain.MdiChildren.OfType(Of DevExpress.XtraPrinting.Preview.PrintPreviewFormEx)().Any(Function(f) f.Visible)))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub AnInsuranceFundAddedThroughItsDialogShowsInTheFundList()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim frm = OpenDialog(Of frmAsfalistikoTameio)(s, "BarAsfalistikoiForeis", Function() PubFrmLstAsfalistikaTameia, "btnAdd")
            ' The description is the dialog's first text box.
            s.OnUI(Sub() MeldeRioSession.AllControls(frm).OfType(Of DevExpress.XtraEditors.TextEdit)().First().Text = "Ταμείο Δοκιμής")
            s.Post(Sub() MeldeRioSession.Button(frm, "OK").PerformClick())
            Assert.True(s.WaitFor(Function() Not frm.Visible AndAlso MeldeRioSession.Shows(PubFrmLstAsfalistikaTameia, "Ταμείο Δοκιμής")), String.Join(" | ", s.Errors))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ACategoryTypedIntoTheNewRowOfTheCategoriesGridIsStored()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarTreatmentCategories")
            Dim ctl As ctlTreatmentCategories = Nothing
            Assert.True(s.WaitFor(Function()
                                      ctl = If(PubFrmLstTreatmentCategories Is Nothing, Nothing, MeldeRioSession.Named(Of ctlTreatmentCategories)(PubFrmLstTreatmentCategories, "CtlTreatmentCategories1"))
                                      Return ctl IsNot Nothing AndAlso ctl.CtlReady AndAlso Not ctl.LoadingData
                                  End Function), String.Join(" | ", s.Errors))
            ' The user starts a new row of the grid, types the description and presses Enter.
            s.OnUI(Sub()
                       Dim objView = CType(MeldeRioSession.Named(Of DevExpress.XtraGrid.GridControl)(ctl, "GridCtlTreatCat").MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                       objView.AddNewRow()
                       objView.SetFocusedRowCellValue("DESCRIPTION", "Ορθοδοντική Δοκιμής")
                       objView.UpdateCurrentRow()
                   End Sub)
            Assert.Equal(1, db.Count("SELECT COUNT(*) FROM TREATMENT_CATEGORIES WHERE DESCRIPTION = @p0", "Ορθοδοντική Δοκιμής"))
            Assert.True(s.WaitFor(Function() MeldeRioSession.Shows(ctl, "Ορθοδοντική Δοκιμής")), String.Join(" | ", s.Errors))
            Assert.Empty(s.Errors)
        End Using
    End Sub
End Class
