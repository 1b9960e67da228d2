' Previews a patient list report whose rows come from the public colAstheneis collection. Init
' binds the preview control to the report's printing system, passes the collection's database
' object to the report, then calls LoadReport. LoadReport fetches a dataset and sets it as the
' data source. It also hides the same preview commands as frmReportGnwmatefsi and locks toolbar
' customization. It builds the document only when the dataset has rows.
Imports DevExpress.XtraReports.UI
Imports MainWrk

Public Class frmReportListAstheneisX

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private WithEvents Report As New ReportListAstheneis
    ''' <summary>
    ''' A caller can replace this before Init. Init reads its oDB and LoadReport its dataset, so it
    ''' must be ready by then.
    ''' </summary>
    Public colAstheneis As New cColAstheneis

    Public Sub Init()
        Application.DoEvents()

        Me.PrintControl.PrintingSystem = Report.PrintingSystem

        ' This is set before LoadReport, so the report already holds the collection's database
        ' object when it is built.
        Report.objDB = colAstheneis.oDB

        LoadReport()

    End Sub

    'Load the Report
    '*******************************************
    Public Sub LoadReport()
        ' The dataset is fetched fresh on each call, and its Astheneis table decides below whether
        ' a document is generated.
        Dim ds As ReportAstheneisDataset = colAstheneis.GetAstheneisDataset
        Report.DataSource = ds


        With Report
            Me.PrintControl.Zoom = 1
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
            ' Margin warnings are switched off here, after the command list, while
            ' frmReportGnwmatefsi does this before filling its labels.
            .PrintingSystem.ShowMarginsWarning = False
            .lblDate.Text = Now.Date.ToLongDateString()
            .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")
        End With

        'Disable the bar customization.
        '********************************
        With PrintBarManager
            .AllowCustomization = False
            .AllowMoveBarOnToolbar = False
            .AllowQuickCustomization = False
        End With

        ' With zero rows, CreateDocument is skipped and this call generates no pages. Otherwise
        ' CreateDocument(True) builds the pages in the background.
        If ds.Astheneis.Rows.Count = 0 Then
        Else
            Report.CreateDocument(True)
        End If

    End Sub

    Private Sub frmListAstheneisX_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Layout handling matches the other report form: the menu is hidden and position is
        ' restored on load, then saved on close.
        Me.PrintBarManager.MainMenu.Visible = False
        pubObjFrm.LoadFormPosition(Me)
    End Sub

    Private Sub frmListAstheneisX_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        pubObjFrm.SaveFormPosition(Me)
    End Sub

End Class
