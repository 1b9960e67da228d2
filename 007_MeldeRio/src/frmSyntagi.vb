' Builds an A4 or an A5 report from practice data loaded through cPracticeInfo and the text typed
' into txtSyntagi, then previews or prints it. Each button handler creates a new report and passes
' it to DrawReportA4 or DrawReportA5. That method fills the report's labels and sets up a
' ReportPrintTool preview window, and the handler then calls ShowPreview or Print on the report.
' Practice data is read again on every click, so nothing is kept between calls. The form's
' position is restored on Load and stored on Closed through PubObjFrm.
Imports MainWrk
Imports GenLib

Public Class frmSyntagi
    ''' <summary>
    ''' Hands the form to PubObjFrm when it closes, so the matching LoadFormPosition call in the
    ''' Load handler can put it back where it was.
    ''' </summary>
    Private Sub frmSyntagi_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub
    Private Sub frmSyntagi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub

    ''' <summary>
    ''' Preview path for the A4 layout. The wait cursor shows while the data loads and the report is
    ''' built. Any exception goes to PubObjErr.ShowBadError with an empty second argument, and the
    ''' Finally block restores the default cursor whether or not building fails.
    ''' </summary>
    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim m_rptA4 As New ReportSyntagiA4
            DrawReportA4(m_rptA4)
            m_rptA4.ShowPreview()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Fills every label of the A4 report. This layout has each field twice, as a plain label and
    ''' one ending in 2, and both get the same value. A new field has to be set in both places to
    ''' keep the two copies alike.
    ''' </summary>
    Private Sub DrawReportA4(ByVal Report As ReportSyntagiA4)
        Dim PrintableFormatTopic As DevExpress.XtraPrinting.Preview.PrintBarManager
        Dim PrintTool As DevExpress.XtraReports.UI.ReportPrintTool
        With Report
            ' A new cPracticeInfo is created and loaded through PubObjDB on every call. Changes to
            ' the stored practice data therefore appear on the next preview or print without
            ' reopening the form.
            Dim m_PracticeInfo As New cPracticeInfo(PubObjDB)
            Dim CallArray() As String
            Dim CallInfoArray() As String

            m_PracticeInfo.LoadPracticeInfoData()
            .lblIatros.Text = m_PracticeInfo.Onoma & " " & m_PracticeInfo.Eponimo
            .lblEidikotita.Text = m_PracticeInfo.Eidikotita
            .lblIatros2.Text = m_PracticeInfo.Onoma & " " & m_PracticeInfo.Eponimo
            .lblEidikotita2.Text = m_PracticeInfo.Eidikotita


            ' CallArray and CallInfoArray are parallel: the caption at each index goes with the
            ' value at the same index. Here only the third value has a caption, fetched with the
            ' key POSTCODE. Keep the two arrays in step when adding fields.
            CallArray = New String() {m_PracticeInfo.Dieftinsi, m_PracticeInfo.Poli, m_PracticeInfo.TK, m_PracticeInfo.NomosPerioxi}
            CallInfoArray = New String() {"", "", rm.GetString("POSTCODE"), ""}
            .lblDieftinsi.Text = MakeSearatedString(CallArray, CallInfoArray, " : ", " - ")
            .lblEpikoinwnia.Text = m_PracticeInfo.Alla

            ' The second address label reuses the same arrays, so it has to be set here, before
            ' CallArray is replaced with the email and web page values below.
            .lblDieftinsi2.Text = MakeSearatedString(CallArray, CallInfoArray, " : ", " - ")
            .lblEpikoinwnia2.Text = m_PracticeInfo.Alla

            CallArray = New String() {m_PracticeInfo.EMail, m_PracticeInfo.Istoselida}
            CallInfoArray = New String() {"E-Mail", rm.GetString("WEBPAGE")}
            .lblInternet.Text = MakeSearatedString(CallArray, CallInfoArray, " : ", " - ")

            .lblInternet2.Text = MakeSearatedString(CallArray, CallInfoArray, " : ", " - ")

            .lblO_Iatros_O.Text = rm.GetString("RPT_O-H")
            .lblO_Iatros.Text = rm.GetString("RPT_DOCTOR")
            .lblIatrosSign.Text = m_PracticeInfo.Onoma & " " & m_PracticeInfo.Eponimo
            .lblEidikotitaSign.Text = m_PracticeInfo.Eidikotita
            ' The body text is taken from txtSyntagi at the moment of the click, so edits made
            ' afterwards do not reach this report.
            .lblSyndagi.Text = Me.txtSyntagi.Text


            .lblO_Iatros_O2.Text = rm.GetString("RPT_O-H")
            .lblO_Iatros2.Text = rm.GetString("RPT_DOCTOR")
            .lblIatrosSign2.Text = m_PracticeInfo.Onoma & " " & m_PracticeInfo.Eponimo
            .lblEidikotitaSign2.Text = m_PracticeInfo.Eidikotita
            .lblSyndagi2.Text = Me.txtSyntagi.Text

            ' Today's date, without its time part, in the long date style of the current culture.
            .lblDate.Text = (Now).Date.ToLongDateString
            .lblDate2.Text = (Now).Date.ToLongDateString
            ' The page number labels take their format string from the resource key
            ' PAGE_NUMBER_OF, so their wording depends on that resource.
            .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")
            .lblPageInfo2.Format = rm.GetString("PAGE_NUMBER_OF")


            ' The print tool wraps this same report and configures its preview window. It uses
            ' metric units and a zoom of 0.65, which is 65 percent. The window opens centred as an
            ' MDI child of PubFrmMain, takes its title from the key PRESCRIPTION and uses the
            ' default look and feel.
            PrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(Report)
            PrintTool.PreviewForm.PrintControl.IsMetric = True
            PrintTool.PreviewForm.PrintControl.Zoom = CType(0.65, Single)
            PrintTool.PreviewForm.MdiParent = PubFrmMain
            PrintTool.PreviewForm.StartPosition = FormStartPosition.CenterScreen
            PrintTool.PreviewForm.Text = rm.GetString("PRESCRIPTION")
            PrintTool.PreviewForm.LookAndFeel.UseDefaultLookAndFeel = True

            Dim BarCnt As Integer = 3
            PrintableFormatTopic = PrintTool.PreviewForm.PrintBarManager
            ' Hides the main menu and turns off every customization switch, so the preview
            ' toolbars cannot be rearranged.
            With PrintableFormatTopic
                .MainMenu.Visible = False
                .AllowCustomization = False
                .AllowMoveBarOnToolbar = False
                .AllowQuickCustomization = False
            End With
            ' Hides the open and save commands and each listed send and export command (file, Xls,
            ' Pdf, graphic, Mht) on the report's printing system, so the preview does not offer
            ' them.
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Open, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Save, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendFile, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportFile, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendXls, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportXls, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendPdf, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportPdf, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendGraphic, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportGraphic, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendMht, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportMht, DevExpress.XtraPrinting.CommandVisibility.None)
            ' Turns off the prompt the printing system raises when margins fall outside the
            ' printable area.
            .PrintingSystem.ShowMarginsWarning = False
        End With
    End Sub

    ''' <summary>
    ''' Same flow as the A4 preview, but the A5 report is built through DrawReportA5.
    ''' </summary>
    Private Sub btnPreviewX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewX1.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim m_rptA5 As New ReportSyntagiA5
            DrawReportA5(m_rptA5)
            m_rptA5.ShowPreview()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' A5 counterpart of DrawReportA4, with one copy of each label instead of two. The preview
    ''' window and command settings below match the A4 ones, so change both methods together to keep
    ''' them alike.
    ''' </summary>
    Private Sub DrawReportA5(ByVal Report As ReportSyntagiA5)
        Dim PrintableFormatTopic As DevExpress.XtraPrinting.Preview.PrintBarManager
        Dim PrintTool As DevExpress.XtraReports.UI.ReportPrintTool
        With Report
            Dim m_PracticeInfo As New cPracticeInfo(PubObjDB)
            Dim CallArray() As String
            Dim CallInfoArray() As String

            m_PracticeInfo.LoadPracticeInfoData()
            .lblIatros.Text = m_PracticeInfo.Onoma & " " & m_PracticeInfo.Eponimo
            .lblEidikotita.Text = m_PracticeInfo.Eidikotita


            CallArray = New String() {m_PracticeInfo.Dieftinsi, m_PracticeInfo.Poli, m_PracticeInfo.TK, m_PracticeInfo.NomosPerioxi}
            CallInfoArray = New String() {"", "", rm.GetString("POSTCODE"), ""}
            .lblDieftinsi.Text = MakeSearatedString(CallArray, CallInfoArray, " : ", " - ")
            .lblEpikoinwnia.Text = m_PracticeInfo.Alla

            ' CallArray is replaced only after lblDieftinsi has used it. The new pair has a fixed
            ' E-Mail caption and a caption fetched with the key WEBPAGE.
            CallArray = New String() {m_PracticeInfo.EMail, m_PracticeInfo.Istoselida}
            CallInfoArray = New String() {"E-Mail", rm.GetString("WEBPAGE")}
            .lblInternet.Text = MakeSearatedString(CallArray, CallInfoArray, " : ", " - ")

            .lblO_Iatros_O.Text = rm.GetString("RPT_O-H")
            .lblO_Iatros.Text = rm.GetString("RPT_DOCTOR")
            .lblIatrosSign.Text = m_PracticeInfo.Onoma & " " & m_PracticeInfo.Eponimo
            .lblEidikotitaSign.Text = m_PracticeInfo.Eidikotita
            .lblSyndagi.Text = Me.txtSyntagi.Text
            .lblDate.Text = (Now).Date.ToLongDateString
            .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")


            PrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(Report)
            PrintTool.PreviewForm.PrintControl.IsMetric = True
            PrintTool.PreviewForm.PrintControl.Zoom = CType(0.65, Single)
            PrintTool.PreviewForm.MdiParent = PubFrmMain
            PrintTool.PreviewForm.StartPosition = FormStartPosition.CenterScreen
            PrintTool.PreviewForm.Text = rm.GetString("PRESCRIPTION")
            PrintTool.PreviewForm.LookAndFeel.UseDefaultLookAndFeel = True

            Dim BarCnt As Integer = 3
            PrintableFormatTopic = PrintTool.PreviewForm.PrintBarManager
            With PrintableFormatTopic
                .MainMenu.Visible = False
                .AllowCustomization = False
                .AllowMoveBarOnToolbar = False
                .AllowQuickCustomization = False
            End With
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Open, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Save, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendFile, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportFile, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendXls, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportXls, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendPdf, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportPdf, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendGraphic, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportGraphic, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendMht, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportMht, DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.ShowMarginsWarning = False
        End With
    End Sub
    ''' <summary>
    ''' Prints the A5 report directly, with no preview step.
    ''' </summary>
    Private Sub btnPrintA5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintA5.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim m_rptA5 As New ReportSyntagiA5
            DrawReportA5(m_rptA5)
            m_rptA5.Print()
            ' The button is disabled only after Print returns. The thread then pauses for one
            ' second (1000 ms) between two DoEvents calls, so clicks made during the pause reach a
            ' disabled button and start no second print. The Finally block re-enables the button
            ' even when printing throws.
            Me.btnPrintA5.Enabled = False
            Application.DoEvents()
            System.Threading.Thread.Sleep(1000)
            Application.DoEvents()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Me.btnPrintA5.Enabled = True
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' A4 twin of the A5 print handler, with the same one second lockout applied to btnPrintA4.
    ''' </summary>
    Private Sub btnPrintA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintA4.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim m_rptA4 As New ReportSyntagiA4
            DrawReportA4(m_rptA4)
            m_rptA4.Print()
            Me.btnPrintA4.Enabled = False
            Application.DoEvents()
            System.Threading.Thread.Sleep(1000)
            Application.DoEvents()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Me.btnPrintA4.Enabled = True
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
