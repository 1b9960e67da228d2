' Builds and previews a printable certificate from two text boxes on the form, the practice's
' doctor name and specialty, and today's date. Init binds the preview control to the form's single
' report instance and then calls LoadReport. LoadReport validates the patient text, fills the
' report's labels, hides a set of toolbar commands and regenerates the document. The create button
' runs LoadReport again, so each click rebuilds the same report object. The form's position is
' restored on load and saved on close.
Imports MainWrk
Imports GenLib.modEnums
Imports GenLib.modError
Imports GenLib.modMain

Public Class frmReportPistopOdontolEksetasis
    Inherits DevExpress.XtraPrinting.Preview.PrintPreviewFormEx

#Region " Private Variables "

    ''' <summary>
    ''' One report object lives for the whole form, and each LoadReport call overwrites its labels
    ''' rather than creating a new report.
    ''' </summary>
    Private WithEvents Report As ReportPistopOdontolExetasis = New ReportPistopOdontolExetasis

#End Region

#Region " Properties "

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' The printing system is attached before LoadReport so that the document CreateDocument
    ''' produces shows up in this form's preview.
    ''' </summary>
    Public Sub Init()
        PrintControl.PrintingSystem = Report.PrintingSystem
        LoadReport()
    End Sub

    Public Sub LoadReport()
        ' If the patient text is empty or only whitespace, nothing below runs and the preview
        ' keeps its previous document.
        If ValidateFields() <> Validation.OK Then Exit Sub

        'Load Neccessary Info
        Dim objPracticeInfo As New cPracticeInfo(PubObjDB)
        ' Practice data is reread from the database on every call, so changes appear the next time
        ' the report is generated.
        objPracticeInfo.LoadPracticeInfoData()

        Dim objRpt As ReportPistopOdontolExetasis = Me.Report
        With objRpt
            'Set Texts
            .lblO_Iatros_O.Text = rm.GetString("RPT_O-H")
            .lblO_Iatros.Text = rm.GetString("RPT_DOCTOR")
            .lblIatrosSign.Text = objPracticeInfo.Onoma & " " & objPracticeInfo.Eponimo
            .lblEidikotitaSign.Text = objPracticeInfo.Eidikotita
            ' If the configuration key is missing, the page info label stays hidden because the
            ' default is False.
            .lblPageInfo.Visible = PubObjNINI.Configs("Settings").GetBoolean("ReportPistopOdontolExetasis.lblPageInfo.Visible", False)

            'Create Text format
            Dim Text As String = String.Format(rm.GetString("RPT_DENT_EXAMINATION"), _
                                               txtStoixeia.Text, _
                                               vbCrLf & txtXrisi.Text)
            .lblDetail.Text = Text
        End With

        With objRpt
            PrintControl.Zoom = 1
            ' The commands listed by their numeric PrintingSystemCommand values are hidden from
            ' the preview, and the same settings are applied again on every LoadReport.
            .PrintingSystem.SetCommandVisibility(CType(42, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(28, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(39, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(43, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(40, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(46, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(41, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(44, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(58, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(24, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(62, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.SetCommandVisibility(CType(63, DevExpress.XtraPrinting.PrintingSystemCommand), DevExpress.XtraPrinting.CommandVisibility.None)
            .PrintingSystem.ShowMarginsWarning = False

            .lblDate.Text = Now.Date.ToLongDateString
            .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")
        End With

        With PrintBarManager
            .AllowCustomization = False
            .AllowMoveBarOnToolbar = False
            .AllowQuickCustomization = False
        End With
        ' This runs last so that every label text and setting above is included in the generated
        ' pages.
        Report.CreateDocument()
    End Sub

#End Region

#Region " Private Methods "

    Private Function ValidateFields() As Validation
        ' Trim makes text that contains only spaces count as empty.
        If txtStoixeia.Text.Trim = "" Then
            MsgBox(rm.GetString("RPT_PLEASE_FILL_PATIENT"), MsgBoxStyle.Exclamation, PubAppName)
            txtStoixeia.Focus()
            Return Validation.Err
        End If
        Return Validation.OK
    End Function

#End Region

#Region " Event Handlers "

    Private Sub frmReportPistopOdontolEksetasis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Init
        PrintBarManager.MainMenu.Visible = False
        PubObjFrm.LoadFormPosition(Me)
    End Sub

    Private Sub frmReportPistopOdontolEksetasis_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Sub btnCreateReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateReport.Click
        Try
            ' The Finally block restores the cursor even when LoadReport throws or exits early
            ' because validation failed.
            Cursor.Current = Cursors.WaitCursor

            LoadReport()
        Catch ex As Exception
            ' Exceptions from LoadReport, such as a failure while loading practice data, are shown
            ' to the user here instead of being passed on.
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region
End Class
