' Builds and previews a one-page report from this form's text boxes and the practice's doctor
' details. Init binds the preview control to the report's printing system and builds a first
' document. The create button rebuilds it on demand, and both paths run LoadReport, which refills
' every label and then calls CreateDocument. LoadReport returns early unless ValidateFields
' reports success. Form position is restored on Load and saved on Closed.
Imports GenLib

Public Class frmReportGnwmatefsi

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' A single report instance is reused for every rebuild, so each LoadReport overwrites the
    ''' labels set by the previous one. Init must attach its PrintingSystem to PrintControl before
    ''' the first build.
    ''' </summary>
    Private WithEvents Report As New ReportGnwmatefsi

    Public Sub Init()
        Me.PrintControl.PrintingSystem = Report.PrintingSystem
        LoadReport()
        Me.txtStoixeia.Focus()
    End Sub

    'Load the Report
    '*******************************************
    Public Sub LoadReport()
        ' Nothing on the report is touched unless validation returns Success.
        If (ValidateFields() <> Validation.Success) Then Exit Sub

        ' Practice data is reloaded on every call, so a changed doctor name or specialty shows up
        ' on the next rebuild.
        Dim objCPracticeInfo As New cPracticeInfo(pubObjDB)
        objCPracticeInfo.LoadPracticeInfoData()

        ' The seven slots (indices 0 to 6) become lblDetail's lines in order. They hold the
        ' patient, AM and condition lines, a blank spacer, then two looked-up phrases around the
        ' entered preparation, and a closing phrase.
        Dim strValue(6) As String

        With Report
            .PrintingSystem.ShowMarginsWarning = False
            .lblO_Iatros_O.Text = rm.GetString("RPT_O-H")
            .lblO_Iatros.Text = rm.GetString("RPT_DOCTOR")
            .lblIatrosSign.Text = objCPracticeInfo.Onoma & " " & objCPracticeInfo.Eponimo
            .lblEidikotitaSign.Text = objCPracticeInfo.Eidikotita

            ' Each labelled line is the looked-up prefix joined directly to the box's text, so any
            ' spacing must come from the looked-up string. An empty box leaves only the prefix.
            strValue(0) = rm.GetString("RPT_O_ASTHENIS") & Me.txtStoixeia.Text
            strValue(1) = rm.GetString("RPT_AM") & Me.txtAM.Text
            strValue(2) = rm.GetString("RPT_PASXEI_APO") & Me.txtPathisi.Text
            strValue(3) = ""
            strValue(4) = rm.GetString("RPT_KRINETAI_IDIOSKEVASMA")
            strValue(5) = Me.txtIdioskevasma.Text
            strValue(6) = rm.GetString("RPT_ANANTIKATASTATO")
            .lblDetail.Lines = strValue
        End With

        'Zoom the report and hide some buttons
        '******************************************************
        With Report
            Me.PrintControl.Zoom = 1
            ' Twelve preview commands are hidden by raw values cast to PrintingSystemCommand.
            ' frmReportListAstheneisX hides the same list.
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
            ' The date is taken when the report is built, so a rebuild on a later day prints the
            ' new date.
            .lblDate.Text = rm.GetString("RPT_DATE") & Now.Date.ToLongDateString

        End With

        'Disable the bar customization.
        '********************************
        With PrintBarManager
            .AllowCustomization = False
            .AllowMoveBarOnToolbar = False
            .AllowQuickCustomization = False
        End With

        ' This must come after every label is set, because the document is generated from the
        ' report's current contents.
        Report.CreateDocument()
    End Sub

    Private Function ValidateFields() As Validation
        Dim objValidation As Validation = modEnums.Validation.Success

        Return objValidation
    End Function

    Private Sub frmReportGnwmatefsi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hiding the main menu leaves only the toolbars, whose customization LoadReport locks.
        Me.PrintBarManager.MainMenu.Visible = False
        pubObjFrm.LoadFormPosition(Me)
    End Sub

    Private Sub frmReportGnwmatefsi_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        pubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Sub btnCreateReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateReport.Click
        Try
            ' The wait cursor covers the rebuild. Finally restores it even when LoadReport throws,
            ' and the exception is passed to pubObjErr instead of propagating.
            Cursor.Current = Cursors.WaitCursor
            LoadReport()
        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
