Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' The reports of the Reports menu and of the patient card, opened as the user opens them, on a
' patient with a fund, a planned and a done treatment, a charge of 85 and a payment of 30: each
' report's rendered pages show the seeded values.
<Collection("MeldeRio main window")>
Public Class ReportTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' This is the surname of the one seeded patient. Seeding, row lookups and most report checks
    ''' all go by it.
    ''' </summary>
    Private Const EPONIMO As String = "Αναφορών"
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
        ' xUnit builds a new instance of this class for each of the twelve cases, but the fixture
        ' database is shared. The surname check limits Seed to the first case; a second Seed would
        ' also clash with the fixed IDs 2401, 2405 and 2406.
        If db.Count("SELECT COUNT(*) FROM ASTHENEIS WHERE EPONIMO = @p0", EPONIMO) = 0 Then Seed()
    End Sub

    Private Function Command(ByVal strSQL As String, ByVal ParamArray objValues As Object()) As FbCommand
        Dim objCommand As New FbCommand(strSQL, CType(db.objDB.Connection, FbConnection))
        For i As Integer = 0 To objValues.Length - 1
            objCommand.Parameters.AddWithValue("@p" & i, objValues(i))
        Next
        Return objCommand
    End Function

    ''' <summary>
    ''' Runs a statement for its effect only; it serves UPDATEs as well as INSERTs.
    ''' </summary>
    Private Sub Insert(ByVal strSQL As String, ByVal ParamArray objValues As Object())
        Using objCommand As FbCommand = Command(strSQL, objValues)
            objCommand.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub Seed()
        ' NewPatient adds the patient. The fund link, treatments, charge and payment below all
        ' point at its ID.
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient(EPONIMO)
        ' The fund gets the fixed ID 2401, so the UPDATE below can attach the patient to it
        ' without reading it back.
        Insert("INSERT INTO ASFALISTIKATAMEIA (ID, DESCRIPTION, SXOLIA) VALUES (2401, @p0, '')", "Ταμείο Αναφορών")
        ' The patient row is given fund 2401 and CURRENT_TIMESTAMP in IMEROMINIAKATAXORISIS.
        Insert("UPDATE ASTHENEIS SET ASFALISTIKOTAMEIOID = 2401, IMEROMINIAKATAXORISIS = CURRENT_TIMESTAMP WHERE ID = @p0", CInt(objAsthenis.ID))
        ' One treatment work priced 85, the amount that the plan and account reports are checked
        ' for. Every style and colour field is 0.
        Dim objWork As New MainWrk.cTreatmentWork(db.objDB) With {.Description = "Στεφάνη Αναφοράς", .DesignStyle = "0", .Price = "85", .XrwmaYparxousa = "0", .XrwmaPlano = "0", .XrwmaAllou = "0",
            .TransparentGemismatos = "0", .TransparentPerigrammatos = "0", .SxedioBrushDashColor = "0", .YparxousaBrushDashColor = "0", .AllouBrushDashColor = "0",
            .SxedioPerigrammaColor = "0", .YparxousaPerigrammaColor = "0", .AllouPerigrammaColor = "0", .BrushDashColorTrancparency = "0"}
        objWork.Prosthiki()
        ' The treatment planned for tooth 11, and the same work done there by the practice's doctor.
        For Each intCategory As MainWrk.modEnums.TreatmentCategory In {MainWrk.modEnums.TreatmentCategory.Recommended, MainWrk.modEnums.TreatmentCategory.Existing}
            ' Both rows share work, tooth and price and differ only in TreatmentCategory, giving
            ' the reports one planned and one done treatment.
            Dim objTreatment As New MainWrk.cPatientTreatment With {.oDB = db.objDB, .PatientID = objAsthenis.ID, .ToothNumber = "11", .TreatmentWork = objWork.ID, .TreatmentCategory = intCategory,
                .Price = "85", .DateAdded = Now, .Notes = "", .Xrwma = "", .GefyraApo = "-1", .GefyraEws = "-1", .z_order = "1"}
            objTreatment.Insert()
            ' PROVIDER_ID_INTEGER1 is set by SQL after Insert, once objTreatment has its ID.
            Insert("UPDATE PATIENTTREATMENT SET PROVIDER_ID_INTEGER1 = 100 WHERE ID = @p0", CInt(objTreatment.ID))
        Next
        ' A charge of 85 and a payment of 30, both stamped now. The account reports must therefore
        ' show 85, 30 and a balance of 85 − 30 = 55, and a period of today alone still holds them.
        Insert("INSERT INTO CHARGES (ID, TRANSACTIONDATE, THEVALUE, NOTES, HOST, HOSTID) VALUES (2405, CURRENT_TIMESTAMP, 85, '', 1, @p0)", CInt(objAsthenis.ID))
        Insert("INSERT INTO PAYMENTS (ID, TRANSACTIONDATE, THEVALUE, NOTES, HOST, HOSTID) VALUES (2406, CURRENT_TIMESTAMP, 30, '', 1, @p0)", CInt(objAsthenis.ID))
    End Sub

    Private Shared Function Opened(Of T As Form)(ByVal s As MeldeRioSession) As T
        ' Waits for the first open form of type T, whichever window opened it.
        Return MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of T)().FirstOrDefault())
    End Function

    ' The text of the report's rendered pages, as its preview shows them.
    Private Shared Function Pages(ByVal s As MeldeRioSession, ByVal frm As DevExpress.XtraPrinting.Preview.PrintPreviewFormEx) As String
        ' An empty string while the preview has no printing system yet lets AssertShows keep
        ' waiting instead of failing on Nothing.
        Return s.OnUI(Function() If(frm.PrintingSystem Is Nothing, "", frm.PrintingSystem.GetText(" ")))
    End Function

    ' Picks the patient's row in a patient list window and presses strButton.
    Private Shared Sub Pick(ByVal s As MeldeRioSession, ByVal frm As frmListAstheneis, ByVal strButton As String)
        Dim objGrid As DataGridView = Nothing
        ' The grid can appear before its rows, so both the grid and the patient's row are waited
        ' for.
        If Not s.WaitFor(Function()
                             objGrid = MeldeRioSession.AllControls(frm).OfType(Of DataGridView)().FirstOrDefault()
                             Return objGrid IsNot Nothing AndAlso RowOf(objGrid) IsNot Nothing
                         End Function) Then
            ' The user gives up and closes the list, so that the program can end.
            s.CloseWindow(frm)
            ' Assert.True(False, ...) fails with a message naming the window, the surname and the
            ' session's errors.
            Assert.True(False, frm.Name & " shows no patient " & EPONIMO & ": " & String.Join(" | ", s.Errors))
        End If
        s.Post(Sub()
                   ' The current cell must be a visible one, since DataGridView throws when
                   ' CurrentCell is set to a hidden cell. Making it current selects the patient's
                   ' row for strButton to act on.
                   objGrid.CurrentCell = RowOf(objGrid).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                   MeldeRioSession.Named(Of Button)(frm, strButton).PerformClick()
               End Sub)
    End Sub

    Private Shared Function RowOf(ByVal objGrid As DataGridView) As DataGridViewRow
        ' Matches the first row in which any cell's value equals the surname exactly.
        ' EPONIMO.Equals treats Nothing as no match, so empty cells are passed over.
        Return objGrid.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) EPONIMO.Equals(c.Value)))
    End Function

    Private Shared Sub Press(ByVal s As MeldeRioSession, ByVal frm As Form, ByVal strButton As String)
        ' The click is posted, like the other clicks here that open a report or a box.
        s.Post(Sub() MeldeRioSession.Named(Of Button)(frm, strButton).PerformClick())
    End Sub

    ''' <summary>
    ''' Takes control names and texts in pairs, name first. An odd count runs past the end of the
    ''' array on the last name.
    ''' </summary>
    Private Shared Sub Fill(ByVal s As MeldeRioSession, ByVal frm As Form, ByVal ParamArray strNameAndText As String())
        s.OnUI(Sub()
                   For i As Integer = 0 To strNameAndText.Length - 1 Step 2
                       MeldeRioSession.Named(Of Control)(frm, strNameAndText(i)).Text = strNameAndText(i + 1)
                   Next
               End Sub)
    End Sub

    ' Waits until the report's pages show every text of strTexts.
    Private Shared Sub AssertShows(ByVal s As MeldeRioSession, ByVal frm As DevExpress.XtraPrinting.Preview.PrintPreviewFormEx, ByVal ParamArray strTexts As String())
        ' Every retry re-reads all the pages, so texts spread over several pages still count.
        Dim ok As Boolean = s.WaitFor(Function()
                                          Dim strPages As String = Pages(s, frm)
                                          Return strTexts.All(Function(t) strPages.Contains(t))
                                      End Function)
        ' The failure message adds the whole page text, the errors and the messages.
        Assert.True(ok, frm.Name & " does not show " & String.Join(", ", strTexts) & ": " & Pages(s, frm) & String.Join(" | ", s.Errors.Concat(s.Messages)))
    End Sub

    ' An amount as the program formats it, in its own culture.
    Private Shared Function Money(ByVal s As MeldeRioSession, ByVal decValue As Decimal) As String
        ' Formatted on the UI side with "C", so the expected text follows the culture the program
        ' runs in. For example, under el-GR, 85D becomes 85,00 €.
        Return s.OnUI(Function() decValue.ToString("C"))
    End Function

    ' Opens the patient's card from the patient list, as the user does.
    Private Shared Function OpenCard(ByVal s As MeldeRioSession) As frmAsthenis
        ' BarPatients shows the list and btnShow on the seeded row opens the card. The card is
        ' then awaited as the main window's first frmAsthenis child.
        s.Click("BarPatients")
        Dim frmList As frmListAstheneis = MeldeRioSession.Shown(s, Function() PubFrmLstAstheneis)
        Pick(s, frmList, "btnShow")
        Return MeldeRioSession.Shown(s, Function() PubFrmMain.MdiChildren.OfType(Of frmAsthenis)().FirstOrDefault())
    End Function

    <Theory>
    <InlineData("plan")>
    <InlineData("letter")>
    <InlineData("certificate")>
    <InlineData("opinion")>
    <InlineData("patients")>
    <InlineData("account")>
    <InlineData("accounts")>
    <InlineData("accounts of today")>
    <InlineData("doctor")>
    <InlineData("funds")>
    <InlineData("card plan")>
    <InlineData("reversed dates")>
    Public Sub EachReportShowsTheSeededValues(ByVal strCase As String)
        ' Each case runs in a session of its own over the same seeded data. Only the patients case
        ' changes that data, by adding a photo.
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Select Case strCase
                Case "plan"
                    ' The patient whose card is opened is the main window's selected patient; the
                    ' report shows that patient's planned treatments at once.
                    OpenCard(s)
                    s.Click("BarAnaforaProteinomenoSxedioTHerapeias")
                    ' The plan report must show the surname, the work's description and 85 in the
                    ' program's currency format.
                    AssertShows(s, Opened(Of frmReportProteinomenoSxedioTherapeias)(s), EPONIMO, "Στεφάνη Αναφοράς", Money(s, 85D))
                Case "letter"
                    s.Click("BarAnaforaProsarmosimi")
                    Dim frm = Opened(Of frmReportProsarmosimi)(s)
                    ' Title and body are typed before btnCreateReport is pressed, and the report
                    ' must echo both.
                    Fill(s, frm, "txtTitle", "Βεβαίωση Δοκιμής", "txtKeimeno", "Η ασθενής προσήλθε για έλεγχο.")
                    Press(s, frm, "btnCreateReport")
                    AssertShows(s, frm, "Βεβαίωση Δοκιμής", "Η ασθενής προσήλθε για έλεγχο.")
                Case "certificate"
                    s.Click("BarAnaforaPistopOdontolEksetasis")
                    Dim frm = Opened(Of frmReportPistopOdontolEksetasis)(s)
                    ' Opening makes the report at once, which asks for the patient's details first.
                    Dim strAsk As String = s.OnUI(Function() rm.GetString("RPT_PLEASE_FILL_PATIENT"))
                    Assert.True(s.WaitFor(Function()
                                              ' Each poll invalidates the main window. The wait
                                              ' ends when the request message has been shown and
                                              ' the report form can take the focus again.
                                              PubFrmMain.Invalidate()
                                              Return s.Messages.Contains(strAsk) AndAlso frm.CanFocus
                                          End Function), String.Join(" | ", s.Messages))
                    Fill(s, frm, "txtStoixeia", "Ελένη " & EPONIMO, "txtXrisi", "Για τον σύλλογο")
                    Press(s, frm, "btnCreateReport")
                    AssertShows(s, frm, "Ελένη " & EPONIMO, "Για τον σύλλογο")
                Case "opinion"
                    s.Click("BarAnaforaGnomatefsi")
                    Dim frm = Opened(Of frmReportGnwmatefsi)(s)
                    ' Four fields are filled, txtAM among them, and each value must reappear in
                    ' the report.
                    Fill(s, frm, "txtStoixeia", "Ελένη " & EPONIMO, "txtAM", "778899", "txtPathisi", "Περιοδοντίτιδα", "txtIdioskevasma", "Στοματικό διάλυμα")
                    Press(s, frm, "btnCreateReport")
                    AssertShows(s, frm, "Ελένη " & EPONIMO, "778899", "Περιοδοντίτιδα", "Στοματικό διάλυμα")
                Case "patients"
                    ' The patient has a photo, saved as the card saves it; the list prints it.
                    Dim objAsthenis As New MainWrk.cAsthenis(db.objDB)
                    ' The seeded patient is loaded by the ID found through its surname, given a 40
                    ' by 30 bitmap, and stored with Metavoli.
                    objAsthenis.LipsiStixeiwn(CStr(db.Scalar("SELECT ID FROM ASTHENEIS WHERE EPONIMO = @p0", EPONIMO)))
                    objAsthenis.Photo = New Drawing.Bitmap(40, 30)
                    objAsthenis.Metavoli()
                    s.Click("BarAnaforaListaAsthenwn")
                    Dim frm = Opened(Of frmReportListAstheneisX)(s)
                    AssertShows(s, frm, EPONIMO, "Ελένη")
                    ' Besides the names, some item on the rendered pages must carry an image of
                    ' exactly 40 by 30, the size of the photo set above.
                    Assert.True(s.OnUI(Function() frm.PrintingSystem.Pages.SelectMany(Function(p) p.Items).Any(Function(i) i.Image IsNot Nothing AndAlso i.Image.Size = New Drawing.Size(40, 30))), String.Join(" | ", s.Errors))
                Case "account"
                    ' The patient list is closed; the report opens the patient picker at once, and
                    ' the patient picked there gets the account: charges, payments, balance and the
                    ' done treatment.
                    s.Click("BarAnaforaListaAsthenwnLogariasmwn")
                    ' The picker is a frmListAstheneis, and the seeded row is chosen there with
                    ' btnEpilogi.
                    Pick(s, Opened(Of frmListAstheneis)(s), "btnEpilogi")
                    ' 55 is the balance: the 85 charge less the 30 payment.
                    AssertShows(s, Opened(Of frmReportAsthenisLogTreatΧ)(s), EPONIMO, Money(s, 85D), Money(s, 30D), Money(s, 55D), "Στεφάνη Αναφοράς")
                Case "accounts"
                    s.Click("BarAnaforaListAstheneisXrewseisPlirwmes")
                    AssertShows(s, Opened(Of frmReportListAsthenwnLogariasmoiX)(s), EPONIMO, Money(s, 85D), Money(s, 30D), Money(s, 55D))
                Case "accounts of today"
                    ' A period of today alone holds the charge and the payment made today after
                    ' midnight.
                    s.Click("BarAnaforaListAstheneisXrewseisPlirwmes")
                    Dim frm = Opened(Of frmReportListAsthenwnLogariasmoiX)(s)
                    AssertShows(s, frm, EPONIMO)
                    ' The first page object is kept so that the refreshed report can be told apart
                    ' from the one already shown.
                    Dim objPage As Object = s.OnUI(Function() frm.PrintingSystem.Pages(0))
                    s.OnUI(Sub()
                               MeldeRioSession.Named(Of RadioButton)(frm, "optPeriod").Checked = True
                               ' Both ends of the period are today, the day the charge and the
                               ' payment were stamped.
                               MeldeRioSession.Named(Of DateTimePicker)(frm, "dateApo").Value = Today
                               MeldeRioSession.Named(Of DateTimePicker)(frm, "dateEws").Value = Today
                           End Sub)
                    Press(s, frm, "btnRefresh")
                    ' The report counts as rebuilt once its pages are gone or its first page is a
                    ' new object.
                    Assert.True(s.WaitFor(Function() frm.PrintingSystem.Pages.Count = 0 OrElse frm.PrintingSystem.Pages(0) IsNot objPage), String.Join(" | ", s.Errors))
                    AssertShows(s, frm, EPONIMO, Money(s, 85D), Money(s, 30D), Money(s, 55D))
                    s.OnUI(Sub() MeldeRioSession.Named(Of RadioButton)(frm, "optPliri").Checked = True)
                Case "doctor"
                    s.Click("BarAnaforaErgasiwnAnaIatro")
                    ' The doctor report lists the work, and the patient as surname followed by
                    ' first name.
                    AssertShows(s, Opened(Of frmReportErgasiesAnaIatro)(s), "Στεφάνη Αναφοράς", EPONIMO & " Ελένη")
                Case "funds"
                    s.Click("BarAnaforaAsfalistikwnTameiwnSynolla")
                    ' The fund report must name the fund, ID 2401, that the patient was attached
                    ' to.
                    AssertShows(s, Opened(Of frmReportAsfalistikaTameiaSynolla)(s), "Ταμείο Αναφορών")
                Case "card plan"
                    ' The card's treatments tab offers the plan's preview in the menu of a planned
                    ' treatment; the report is made for the card's patient at once.
                    Dim frmCard As frmAsthenis = OpenCard(s)
                    s.OnUI(Sub() MeldeRioSession.Named(Of TabControl)(frmCard, "TabControl1").SelectedTab = MeldeRioSession.Named(Of TabPage)(frmCard, "TabPage6"))
                    ' The treatments tab was just selected, and its control is looked up by name.
                    Dim ctl As ctlPatientTreatment = s.OnUI(Function() MeldeRioSession.Named(Of ctlPatientTreatment)(frmCard, "CtlPatientTreatment1"))
                    ' The control's grid must hold rows, the seeded treatments, before its menu
                    ' item is used.
                    Assert.True(s.WaitFor(Function() MeldeRioSession.AllControls(ctl).OfType(Of DataGridView)().Any(Function(g) g.Rows.Count > 0)), String.Join(" | ", s.Errors))
                    ' The menu item is the non-public BarButtonItemProepiskopisiSxediouTherapeias
                    ' property of the control. It is read by reflection and clicked through Post.
                    s.Post(Sub() CType(ctl.GetType().GetProperty("BarButtonItemProepiskopisiSxediouTherapeias", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(ctl), DevExpress.XtraBars.BarItem).PerformClick())
                    AssertShows(s, Opened(Of frmReportProteinomenoSxedioTherapeias)(s), EPONIMO, "Στεφάνη Αναφοράς", Money(s, 85D))
                Case "reversed dates"
                    ' A period that ends before it starts: the program's message, and the report
                    ' already shown is not made again.
                    s.Click("BarAnaforaAsfalistikwnTameiwnSynolla")
                    Dim frm = Opened(Of frmReportAsfalistikaTameiaSynolla)(s)
                    AssertShows(s, frm, "Ταμείο Αναφορών")
                    ' The shown first page is kept to prove afterwards that nothing was rebuilt.
                    Dim objPage As Object = s.OnUI(Function() frm.PrintingSystem.Pages(0))
                    s.OnUI(Sub()
                               MeldeRioSession.Named(Of RadioButton)(frm, "optPeriod").Checked = True
                               MeldeRioSession.Named(Of DateTimePicker)(frm, "dateApo").Value = Today
                               ' The end date is set one day before the start date.
                               MeldeRioSession.Named(Of DateTimePicker)(frm, "dateEws").Value = Today.AddDays(-1)
                           End Sub)
                    ' On this form the report button is cmdReport, not btnCreateReport or
                    ' btnRefresh.
                    Press(s, frm, "cmdReport")
                    Dim strMessage As String = s.OnUI(Function() rm.GetString("END_BIG_EQUAL_THAN_START_DATE"))
                    Assert.True(s.WaitFor(Function() s.Messages.Contains(strMessage)), String.Join(" | ", s.Messages))
                    ' Assert.Same checks object identity: the same first page means the report was
                    ' not made again.
                    Assert.Same(objPage, s.OnUI(Function() frm.PrintingSystem.Pages(0)))
                    s.OnUI(Sub() MeldeRioSession.Named(Of RadioButton)(frm, "optPliri").Checked = True)
            End Select
            ' Whatever the case, no error may have been collected during the session.
            Assert.Empty(s.Errors)
        End Using
    End Sub
End Class
