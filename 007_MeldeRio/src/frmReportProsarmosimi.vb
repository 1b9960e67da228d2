' Builds and previews a printable report from text typed into this form. Init binds the preview
' control to the report's printing system and then calls LoadReport. The create button calls
' LoadReport again to rebuild the document. LoadReport copies the title, body text and optional
' signature, date and page-number settings into labels on one shared report instance, then renders
' it. The form's window position is restored on load and saved on close.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports GenLib
Imports MainWrk

Public Class frmReportProsarmosimi

    ''' <summary>
    ''' LoadReport reuses this one instance on every run, so a label keeps its text from an earlier
    ''' run unless that run sets it again.
    ''' </summary>
    Private WithEvents Report As New ReportProsarmosimi

    Public Sub Init()
        ' The binding is set before LoadReport so the document it creates appears in this form's
        ' preview.
        Me.PrintControl.PrintingSystem = Report.PrintingSystem
        LoadReport()
    End Sub

    Public Sub LoadReport()
        If ValidateFields() = Validation.Valid Then


            ' Practice data is read from the database on every valid run, but only the signature
            ' branch uses it.
            Dim ciDoctor As New cPracticeInfo(PubObjDB)
            ciDoctor.LoadPracticeInfoData()

            With Report
                ' The four signature labels are shown or hidden as a group, and their texts are
                ' filled only when they are shown.
                If chYpografi.Checked Then
                    .lblO_Iatros_O.Text = rm.GetString("RPT_O-H")
                    .lblO_Iatros.Text = rm.GetString("RPT_DOCTOR")
                    .lblIatrosSign.Text = ciDoctor.Onoma & " " & ciDoctor.Eponimo
                    .lblEidikotitaSign.Text = ciDoctor.Eidikotita
                    .lblO_Iatros.Visible = True
                    .lblO_Iatros_O.Visible = True
                    .lblIatrosSign.Visible = True
                    .lblEidikotitaSign.Visible = True
                Else
                    .lblO_Iatros.Visible = False
                    .lblO_Iatros_O.Visible = False
                    .lblIatrosSign.Visible = False
                    .lblEidikotitaSign.Visible = False
                End If


                .lblDetail.Text = txtKeimeno.Text
                .lblTitle.Text = txtTitle.Text

            End With


            With Report
                ' The preview zoom is reset to 1 each time the document is rebuilt.
                Me.PrintControl.Zoom = 1

                ' These calls hide the listed toolbar commands from the preview.
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.Parameters, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.Print, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.Magnifier, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.ClosePreview, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.ExportFile, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.DocumentMap, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.Zoom, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.ZoomTrackBar, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.MultiplePages, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.Watermark, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.FillBackground, CommandVisibility.None)
                .PrintingSystem.SetCommandVisibility(PrintingSystemCommand.ShowFirstPage, CommandVisibility.None)
                .PrintingSystem.ShowMarginsWarning = False

                With PrintBarManager
                    .AllowCustomization = False
                    .AllowMoveBarOnToolbar = False
                    .AllowQuickCustomization = False
                End With

                If chDate.Checked Then
                    ' The date comes from the machine clock when the report is built, in the
                    ' current culture's long date format.
                    .lblDate.Text = Now.Date.ToLongDateString
                    .lblDate.Visible = True
                Else
                    .lblDate.Visible = False
                End If

                If chSelides.Checked Then
                    ' The page label's format string comes from the resource manager, so its
                    ' wording follows the loaded resources.
                    .lblPageInfo.Format = rm.GetString("PAGE_NUMBER_OF")
                    .lblPageInfo.Visible = True
                Else
                    .lblPageInfo.Visible = False
                End If

            End With

            ' The labels are changed before this call, so the preview only reflects them after the
            ' document is created again.
            Report.CreateDocument()

        End If

    End Sub

    ''' <summary>
    ''' Returns Validation.Valid, so the guard in LoadReport lets every call through.
    ''' </summary>
    Private Function ValidateFields() As Validation
        ValidateFields = Validation.Valid

    End Function

    Private Sub frmReportProsarmosimi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PrintBarManager.MainMenu.Visible = False

        ' This restores the position that the Closed handler saved.
        PubObjFrm.LoadFormPosition(Me)
    End Sub

    Private Sub frmReportProsarmosimi_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Sub btnCreateReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateReport.Click
        Try
            ' The Finally block resets the cursor even when LoadReport throws, and the Catch
            ' reports the exception through PubObjErr instead of passing it on.
            Cursor.Current = Cursors.WaitCursor
            LoadReport()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
