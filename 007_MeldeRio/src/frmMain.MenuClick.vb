' Routes a menu key from the main MDI window to the action for the matching menu bar item. Most
' items open a child form and keep it in a shared Pub variable, so a second click brings the
' existing form forward instead of building another. Report and statistics items build a new form
' on every click, and the mail merge item writes patients to a CSV file while an external progress
' window runs. Almost every branch catches its own errors, shows them through
' PubObjErr.ShowBadError and sets the cursor back to the default in a Finally block. A key that
' matches no item does nothing.
Imports System.Data.OleDb
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Outlook
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting
Imports System.IO
Imports MainWrk
Imports DataWrk
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports GenLib
Imports System.Drawing.Printing
Imports LidorSystems.IntegralUI.Lists.ListView
Imports LidorSystems.IntegralUI.Panels
Imports MeldeRio.modPublicVariables
Imports MeldeRio.UI.Windows
Imports Eortologio
Imports System.Threading
Imports GenLib.modShared
Imports MainWrk.cRandevou
Imports Bridges

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IEpilogiAstheni

#Region "Methods"

    ''' <summary>
    ''' Key is compared with the Name of each menu bar item, plus the literal "Bridge" used for
    ''' bridge items. The caller passes the name of the item that was clicked. Only a few branches
    ''' (recalls, the connection toggle and the window layout commands) lack their own Try, so
    ''' exceptions from those calls reach the caller.
    ''' </summary>
    Public Sub menuClick(ByVal Key As String)
        ' While a database restore is running, every key is refused with a beep, so no form can
        ' open and read the database mid-restore.
        If PubRestoringDatabase Then

            Beep()
            Exit Sub
        End If
        ' The item names are read at run time, so if two items ever shared a Name, the first
        ' matching Case would win.
        Select Case Key

            Case BarPlirofories_Iatriou.Name

                Try
                    ' The permission is checked before the wait cursor is set. Users without
                    ' DisplayPracticeInfo get a message and the form is never built.
                    If PubActiveUserRole.DisplayPracticeInfo = False Then

                        MessageBox.Show(rm.GetString("NO_PERMISSION"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Cursor.Current = Cursors.WaitCursor
                    ' PubFrmPractice holds the single practice form. When it is set, the form is
                    ' activated rather than built again.
                    If PubFrmPractice Is Nothing Then

                        PubFrmPractice = New frmPracticeInfo
                        PubFrmPractice.MdiParent = Me
                        ' The control values are filled before Show, so the form first appears
                        ' with its data already in place.
                        PubFrmPractice.InitControlValues()
                        PubFrmPractice.Show()
                    Else
                        PubFrmPractice.Activate()
                    End If


                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default

                End Try
            Case BarUserPermissions.Name

                Try
                    Cursor.Current = Cursors.WaitCursor
                    If PubFrmUserPermissions Is Nothing Then
                        PubFrmUserPermissions = New frmUserPermissions
                        PubFrmUserPermissions.MdiParent = Me
                        PubFrmUserPermissions.StartPosition = FormStartPosition.CenterScreen
                        PubFrmUserPermissions.Show()
                        ' The user list is filled only after Show, so the window is visible while
                        ' the list loads.
                        PubFrmUserPermissions.CtlUserPermissionsTabContainer.CtlListUsers.InitControl()
                    Else
                        PubFrmUserPermissions.Activate()
                    End If
                Catch ex As Exception
                    ' On failure the partly built form is disposed and the variable cleared, so
                    ' the next click builds a fresh form instead of activating a broken one.
                    PubObjErr.ShowBadError(ex)
                    If PubFrmUserPermissions IsNot Nothing Then
                        PubFrmUserPermissions.Dispose()
                    End If
                    PubFrmUserPermissions = Nothing
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarBackup.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Same pattern as the other single-instance forms: build, attach to this MDI
                    ' parent, centre and show, or activate the existing one.
                    If PubFrmBackup Is Nothing Then
                        PubFrmBackup = New frmBackup
                        PubFrmBackup.MdiParent = Me
                        PubFrmBackup.StartPosition = FormStartPosition.CenterScreen
                        PubFrmBackup.Show()
                    Else
                        PubFrmBackup.Activate()
                    End If
                Catch ex As Exception
                    ' This catch only reports the error. PubFrmBackup keeps whatever value it held
                    ' when the exception was raised.
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarRestore.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Restore runs through its own single form. The PubRestoringDatabase flag
                    ' checked at the top of this method is what blocks other menu items during a
                    ' restore.
                    If PubFrmRestore Is Nothing Then
                        PubFrmRestore = New frmRestore
                        PubFrmRestore.MdiParent = Me
                        PubFrmRestore.StartPosition = FormStartPosition.CenterScreen
                        PubFrmRestore.Show()
                    Else
                        PubFrmRestore.Activate()
                    End If
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarCompact.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' The compact form uses the same single-instance handling as backup and
                    ' restore.
                    If PubFrmCompactDB Is Nothing Then
                        PubFrmCompactDB = New frmCompactDB
                        PubFrmCompactDB.MdiParent = Me
                        PubFrmCompactDB.StartPosition = FormStartPosition.CenterScreen
                        PubFrmCompactDB.Show()
                    Else
                        PubFrmCompactDB.Activate()
                    End If
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarExportData.Name
                'do export
                Try
                    Cursor.Current = Cursors.WaitCursor
                    If PubFrmExport Is Nothing Then
                        PubFrmExport = New frmExport
                        ' InitControls runs before MdiParent and Show, so the export form is set
                        ' up before it becomes a child window.
                        PubFrmExport.InitControls()
                        PubFrmExport.MdiParent = Me
                        PubFrmExport.StartPosition = FormStartPosition.CenterScreen
                        PubFrmExport.Show()
                    Else
                        PubFrmExport.Activate()
                    End If

                Catch ex As Exception
                    ' Any export failure is shown with the OUTLOOK_NOT_FOUND text as the extra
                    ' message. The variable is cleared, so the next click tries to build the form
                    ' again.
                    PubObjErr.ShowBadError(ex, rm.GetString("OUTLOOK_NOT_FOUND"))
                    PubFrmExport = Nothing
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarExit.Name
                ' Closing the main MDI form also closes its child forms, which get their own
                ' closing events first.
                Close()
            Case BarPatients.Name
                Try
                    ' LoadListAstheneis gets this form as owner. The Finally resets the cursor
                    ' even if the helper set it and then threw.
                    LoadListAstheneis(Me)
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAppointments.Name

                Try
                    ' The True flag and DateTime.MinValue are passed unchanged to
                    ' LoadAppointments.
                    LoadAppointments(Me, True, DateTime.MinValue)
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarRecalls.Name
                ' This call has no Try here, so an exception from EidopoiiseisClick propagates to
                ' whoever called menuClick.
                EidopoiiseisClick(False)

            Case BarEsodaEksoda.Name
                Try
                    LoadEsodaEksoda(Me)
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarContacts.Name
                Try
                    LoadListContacts(Me)
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarInvoices.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    LoadInvoiceList(Me)
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                    ' If loading the invoice list fails, the shared invoice form variable is
                    ' cleared so it does not keep a form whose load failed.
                    PubFrmListInvoices = Nothing
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarImagesAndScan.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    If PubFrmImgAndScan Is Nothing Then
                        PubFrmImgAndScan = New frmImagesScanerAndBrowser
                        PubFrmImgAndScan.MdiParent = Me
                        PubFrmImgAndScan.Show()
                        ' DoEvents lets pending window messages, such as the first paint of the
                        ' new form, be processed before LoadDocuments starts.
                        Application.DoEvents()

                        ' Documents are loaded only the first time the form is built. Activating
                        ' an existing form does not reload them.
                        PubFrmImgAndScan.CtlImageScanAndBrowse1.LoadDocuments()
                    Else
                        PubFrmImgAndScan.Activate()
                    End If
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarOdontotexnites.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    If PubFrmLstOdontotexnites Is Nothing Then

                        PubFrmLstOdontotexnites = New frmListOdontotexnites
                        PubFrmLstOdontotexnites.MdiParent = Me
                        PubFrmLstOdontotexnites.StartPosition = FormStartPosition.CenterScreen
                        PubFrmLstOdontotexnites.Show()
                    Else

                        PubFrmLstOdontotexnites.Activate()
                    End If

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarPromitheftes.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    If PubFrmLstPromitheftes Is Nothing Then
                        PubFrmLstPromitheftes = New frmListPromitheftes
                        PubFrmLstPromitheftes.MdiParent = Me
                        PubFrmLstPromitheftes.StartPosition = FormStartPosition.CenterScreen
                        PubFrmLstPromitheftes.Show()
                    Else
                        PubFrmLstPromitheftes.Activate()
                    End If

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarFarmaka.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    If PubFrmLstFarmaka Is Nothing Then

                        PubFrmLstFarmaka = New frmListFarmaka
                        PubFrmLstFarmaka.MdiParent = Me
                        PubFrmLstFarmaka.StartPosition = FormStartPosition.CenterScreen
                        PubFrmLstFarmaka.Show()
                    Else

                        PubFrmLstFarmaka.Activate()
                    End If

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAsfalistikoiForeis.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    If PubFrmLstAsfalistikaTameia Is Nothing Then

                        PubFrmLstAsfalistikaTameia = New frmListAsfalistikaTameia
                        PubFrmLstAsfalistikaTameia.MdiParent = Me
                        PubFrmLstAsfalistikaTameia.StartPosition = FormStartPosition.CenterScreen
                        PubFrmLstAsfalistikaTameia.Show()
                    Else
                        PubFrmLstAsfalistikaTameia.Activate()
                    End If
                Catch ex As Exception

                    PubObjErr.ShowBadError(ex)
                    ' As with user permissions, a failed build is disposed and forgotten so the
                    ' next click starts clean.
                    If PubFrmLstAsfalistikaTameia IsNot Nothing Then
                        PubFrmLstAsfalistikaTameia.Dispose()
                    End If
                    PubFrmLstAsfalistikaTameia = Nothing
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAppointmentLabels.Name
                Try
                    LoadListAppointmentLabels(Me)

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarEortologio.Name

                Try
                    Cursor.Current = Cursors.WaitCursor
                    If PubfrmEortologio Is Nothing Then
                        'init code
                        Eortologio.modPub.PubErr = PubObjErr
                        Eortologio.modPub.rm = rm
                        Eortologio.modPub.PubAppPath = pubEortologioFile.Directory.ToString
                        Eortologio.modPub.CreateSettingsFile()
                        Eortologio.modPub.PubSettings = New cSettingsControler
                        Eortologio.modPub.PubSettings.DatabaseFile = Eortologio.modPub.pubSettingsFile
                        ' The calendar file is chosen by the two-letter UI language. For example,
                        ' a UI culture of el-GR passes "el".
                        Eortologio.modPub.CreateEortologioFileByISOLang(My.Application.UICulture.TwoLetterISOLanguageName)
                        ' The same controller object is stored in PubEortes and pointed at the
                        ' module's calendar file before the form is built.
                        Dim objEortesControler As cEortesControler = New cEortesControler
                        Eortologio.modPub.PubEortes = objEortesControler
                        Eortologio.modPub.PubEortes.DatabaseFile = Eortologio.modPub.pubEortologioFile

                        PubfrmEortologio = New frmEortologio
                        ' These two flags are set before Show, so they are already in place when
                        ' the form loads.
                        PubfrmEortologio.OverrideSaveLoad = True
                        PubfrmEortologio.bLoadWindowState = False
                        PubfrmEortologio.MdiParent = Me
                        Eortologio.modPub.PubEortes = objEortesControler
                        ' Events raised by the calendar form are sent back to frmEortologioEvents
                        ' on this form through this delegate.
                        PubfrmEortologio.frmEortologioEventsDel = AddressOf frmEortologioEvents

                        PubfrmEortologio.StartPosition = FormStartPosition.CenterScreen
                        ' The save button, programmer info and more link are configured and the
                        ' month days painted before the form is shown.
                        PubfrmEortologio.btnSaveEnabled(False)
                        PubfrmEortologio.PaintMonthDays()
                        PubfrmEortologio.ProgrammerInfo(False)
                        PubfrmEortologio.MoreLink(False)
                        PubfrmEortologio.Show()
                        ' The active date is set after Show. Now.Date drops the time part, so the
                        ' calendar opens on today at midnight.
                        PubfrmEortologio.SetActiveDate(Now.Date)

                    Else
                        PubfrmEortologio.Activate()
                    End If
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                    ' A failed build is disposed. The variable is cleared only inside this If,
                    ' because there is nothing to dispose when it is already Nothing.
                    If PubfrmEortologio IsNot Nothing Then
                        PubfrmEortologio.Dispose()

                        PubfrmEortologio = Nothing
                    End If
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarOdontiatrikesErgasies.Name

                Try
                    LoadListTreatmentWorks(Me)

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarTreatmentCategories.Name
                Try
                    LoadListTreatmentCategories(Me)

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarEpiloges.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    If PubFrmEpiloges Is Nothing Then

                        PubFrmEpiloges = New frmEpiloges
                        PubFrmEpiloges.MdiParent = Me
                        PubFrmEpiloges.Show()
                        ' Settings are loaded after Show, so the options form is visible while its
                        ' values are read.
                        PubFrmEpiloges.LoadSettings()
                    Else

                        PubFrmEpiloges.Activate()
                    End If
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaProteinomenoSxedioTHerapeias.Name
                Try


                    ' The currently selected patient is passed as is and may be Nothing. The
                    ' second argument is always Nothing here.
                    ShowFrmProteinomenoSxedioTherapeias(PubEpilegmenosAsthenis, Nothing)
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaProsarmosimi.Name
                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Report forms are not kept in a shared variable. Every click opens a new
                    ' copy, so several copies of the same report can be open at once.
                    Dim frm = New frmReportProsarmosimi
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    ' Init runs after Show, so the report's setup happens on a window that is
                    ' already visible.
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaPistopOdontolEksetasis.Name
                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportPistopOdontolEksetasis
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaGnomatefsi.Name

                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportGnwmatefsi
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaListaAsthenwn.Name
                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportListAstheneisX
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    ' The patient collection gets the shared database object between Show and
                    ' Init, so it is set before Init runs.
                    frm.colAstheneis.oDB = PubObjDB
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaListaAsthenwnLogariasmwn.Name

                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportAsthenisLogTreatΧ
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    frm.Init()
                    ' After Init, the report runs its preselected patient handler once, as if that
                    ' field had been clicked.
                    frm.txtProepilegmenosAsthenisClick()

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaListAstheneisXrewseisPlirwmes.Name

                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportListAsthenwnLogariasmoiX
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case BarAnaforaListAstheneisRandevou.Name

                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportListAsthenwnRandevouX
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaListAstheneisRandevouGroup.Name

                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportListAsthenwnRandevouGroupX
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaErgasiwnAnaIatro.Name

                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportErgasiesAnaIatro
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaOdontiatrikesErgasiesSynola.Name
                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportOdontiatrikesErgasiesSynola
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarAnaforaAsfalistikwnTameiwnSynolla.Name
                'run the report
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim frm = New frmReportAsfalistikaTameiaSynolla
                    frm.MdiParent = Me
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.Show()
                    frm.Init()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case BarMailMerge.Name
                'Select path of save file
                Try
                    ' The dialog proposes a name built from "MailMerge" with a date and time added
                    ' by AddDateAndTimeToString, then ".csv".
                    Dim sfd As New SaveFileDialog
                    With sfd
                        .FileName = AddDateAndTimeToString("MailMerge") & ".csv"
                        .Filter = rm.GetString("CSV_FILE_TYPE")
                        ' Nothing is exported and no message is shown unless the user confirms the
                        ' dialog with OK.
                        If .ShowDialog() = DialogResult.OK Then
                            ' DoEvents lets the closed dialog's area repaint before the export
                            ' starts.
                            Application.DoEvents()
                            Cursor.Current = Cursors.WaitCursor
                            'Load Progress bar
                            Dim prc As Process = New Process
                            ' Progress.exe is started from the application folder and given the
                            ' current UI culture name, for example "el-GR", and the timeout and
                            ' marquee switches shown.
                            prc.StartInfo.FileName = My.Computer.FileSystem.CombinePath(PubAppPath, "Progress.exe")
                            prc.StartInfo.Arguments = String.Format("/lang {0} /timeout 180000 /showmarquee", Thread.CurrentThread.CurrentUICulture.Name)
                            prc.Start()
                            ' The inner Try/Finally makes sure the progress process is stopped
                            ' even when the export throws. The exception then reaches the outer
                            ' Catch. If prc.Start itself fails, this block is never entered.
                            Try
                                Dim oColAstheneis As cColAstheneis = New cColAstheneis
                                oColAstheneis.oDB = PubObjDB
                                Dim objDT As DataTable
                                ' The Boolean passed to GetAstheneisMailMerge follows the user's
                                ' EsodaEksoda right: False for CANNOT_VIEW_ACCESS_RIGHT, True for
                                ' every other value.
                                If PubActiveUserRole.EsodaEksoda = cUserRole.EsodaEksodaRights.CANNOT_VIEW_ACCESS_RIGHT Then

                                    objDT = oColAstheneis.GetAstheneisMailMerge(False)

                                Else

                                    objDT = oColAstheneis.GetAstheneisMailMerge(True)
                                End If
                                'Create column names equivalents
                                Dim columsTranslation As New Generic.Dictionary(Of String, String)
                                ' Each pair maps a source column name to the header written in the
                                ' CSV. Dictionary.Add throws on a repeated key, so each source
                                ' column can be listed only once.
                                columsTranslation.Add("Onoma", "FirstName")
                                columsTranslation.Add("Eponimo", "LastName")
                                columsTranslation.Add("Patronimo", "MiddleName")
                                columsTranslation.Add("Dieftinsi", "Address")
                                columsTranslation.Add("NomosPerioxi", "StateOrRegion")
                                columsTranslation.Add("Poli", "City")
                                columsTranslation.Add("TK", "PostalCode")
                                columsTranslation.Add("Fylo", "Sex")
                                columsTranslation.Add("Epagelma", "Profession")
                                columsTranslation.Add("Taftotita", "IdentityNumber")
                                columsTranslation.Add("Genisi", "BirthDate")
                                columsTranslation.Add("PerTil1", "PhoneDescription1")
                                columsTranslation.Add("PerTil2", "PhoneDescription2")
                                columsTranslation.Add("PerTil3", "PhoneDescription3")
                                columsTranslation.Add("PerTil4", "PhoneDescription4")
                                columsTranslation.Add("Til1", "PhoneNumber1")
                                columsTranslation.Add("Til2", "PhoneNumber2")
                                columsTranslation.Add("Til3", "PhoneNumber3")
                                columsTranslation.Add("Til4", "PhoneNumber4")
                                columsTranslation.Add("Istoselida", "WebPage")
                                columsTranslation.Add("Sistisas", "Referrer")
                                columsTranslation.Add("Remind", "Recall")

                                'convert datatable to csv file
                                CreateCSVFile(objDT, .FileName, columsTranslation)

                            Finally
                                'kill progress bar if not already exited
                                If Not prc.HasExited Then
                                    prc.Kill()
                                End If
                                prc.Dispose()
                            End Try
                            ' Focus comes back to this form after the external process, so the
                            ' completion message appears over the main window.
                            Focus()
                            MessageBox.Show(rm.GetString("EXPORT_COMPLETED"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If


                    End With



                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarStatistika_Randevou_Asthenwn.Name
                Try

                    Cursor.Current = Cursors.WaitCursor
                    Dim cstal As New cStatistikaRandevou(PubObjDB)
                    ' An empty result from GetYearOfFirstRandevou means there are no appointments
                    ' to report on. Exit Sub inside the Try still runs the Finally, so the cursor
                    ' is reset.
                    If cstal.GetYearOfFirstRandevou = "" Then
                        MessageBox.Show(rm.GetString("STATISTICS_NOT_EXIST"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub

                    End If
                    Dim frmStal = New frmStatistikaRandevou
                    frmStal.MdiParent = Me
                    frmStal.StartPosition = FormStartPosition.CenterScreen
                    ' Unlike the report forms, the statistics form fills its combos and loads its
                    ' figures before Show, so it appears complete.
                    frmStal.InitCombos()

                    frmStal.LoadStatistics()
                    frmStal.Show()


                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarStatistika_Logariasmwn_Asthenwn.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim cstl As New cStatistikaLogariasmwn(PubObjDB)
                    ' Same check as appointment statistics: an empty first-year string means no
                    ' accounts exist, and the form is not built.
                    If cstl.GetYearOfFirstLogariasmo = "" Then
                        MessageBox.Show(rm.GetString("ACCOUNTS_NOT_EXIST"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub

                    End If
                    Dim frmStl = New frmStatistikaLogariasmwn
                    frmStl.MdiParent = Me
                    frmStl.StartPosition = FormStartPosition.CenterScreen
                    frmStl.InitCombos()

                    frmStl.LoadStatistics()
                    frmStl.Show()


                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarCheckNewVersion.Name

                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' The check is run with the arguments shown, with this form passed as owner.
                    CheckForUpdate(False, Me, True, False)

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarSubscriptionActivate.Name

                Try
                    Cursor.Current = Cursors.WaitCursor
                    LoadFrmSubscriptionActivate(Me)

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarRithmiseisSyzitisewn.Name
                'my connection configuration
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' This form is shown modally, so it gets no MdiParent: a modal dialog cannot
                    ' be an MDI child. ShowDialog blocks until the window is closed.
                    If PubFrmSyzytiseisOptions Is Nothing Then
                        'Does not exist so create it
                        PubFrmSyzytiseisOptions = New frmSyzitiseisOptions
                        PubFrmSyzytiseisOptions.FillFormWithObjectData()
                        PubFrmSyzytiseisOptions.StartPosition = FormStartPosition.CenterScreen
                        ' DataSaved is set to True right after the form is filled, before the user
                        ' has changed anything.
                        PubFrmSyzytiseisOptions.DataSaved = True
                        PubFrmSyzytiseisOptions.ShowDialog()
                    Else
                        PubFrmSyzytiseisOptions.Activate()
                    End If

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case BarSyndesiSyzitiseis.Name
                ' Delegates to btnStatusDisconnectClick without a local Try, so its exceptions go
                ' to the caller.
                btnStatusDisconnectClick()
            Case BarOrizontiaParathesi.Name

                ' The three layout items only rearrange the open child windows: tiled
                ' horizontally, tiled vertically or cascaded.
                LayoutMdi(MdiLayout.TileHorizontal)
            Case BarKatakorifiParathesi.Name

                LayoutMdi(MdiLayout.TileVertical)
            Case BarEpikalipsi.Name

                LayoutMdi(MdiLayout.Cascade)
            Case BarMinimizeAll.Name
                Dim appform As Form
                Try

                    ' MdiChildren returns an array, so changing each child's window state does not
                    ' disturb the loop.
                    For Each appform In MdiChildren
                        appform.WindowState = FormWindowState.Minimized
                    Next appform

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                End Try
            Case BarNormalAll.Name
                Try
                    Dim intNumForms As Integer
                    Dim intCurForm As Integer

                    ' The upper bound is Length - 1. With 3 children the loop runs 0 To 2. With
                    ' none it runs 0 To -1 and does nothing.
                    intNumForms = MdiChildren.Length - 1

                    For intCurForm = 0 To intNumForms
                        ' MdiChildren is read again on each pass, and each item is cast to Form to
                        ' set its state.
                        CType(MdiChildren.GetValue(intCurForm),
                              Form).WindowState = FormWindowState.Normal
                    Next intCurForm
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                End Try
            Case BarCloseAll.Name
                Dim appform1 As Form
                Try

                    ' Closing children while looping is possible because the loop runs over the
                    ' array returned by MdiChildren. A child that cancels its own closing stays
                    ' open and the loop goes on.
                    For Each appform1 In MdiChildren
                        appform1.Close()
                    Next
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                End Try
            Case BarPeriexomenaEvretirio.Name
                Try

                    ' The help path joins PubAppPath and the HELP_FILE resource with no separator,
                    ' so one of them must supply the path separator.
                    Help.ShowHelp(Me, String.Format("{0}{1}", PubAppPath, rm.GetString("HELP_FILE")))
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                End Try
            Case BarMeldeRioStoWeb.Name
                Try

                    ' The page opens in the default browser with the UI culture name, for example
                    ' "el-GR", added as the lang value.
                    Process.Start("http://www.clinicsuite.example/custom/ontheweb-redirect.php?lang=" & My.Application.UICulture.Name)
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)

                End Try
            Case BarBuyNow.Name
                Try
                    Process.Start("http://www.clinicsuite.example/custom/buy-redirect.php?lang=" & My.Application.UICulture.Name)
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)

                End Try
            Case BarRenewSubscription.Name
                Try
                    ' DoSubscriptionRedirect is wrapped so any failure is shown through the shared
                    ' error handler.
                    DoSubscriptionRedirect()
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                End Try
            Case BarAbout.Name
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' The about dialog is shown under the wait cursor, and the Finally restores
                    ' the default cursor when it returns or fails.
                    ShowFrmAboutDialog()

                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)

                Finally
                    Cursor.Current = Cursors.Default

                End Try

            Case BarDentalWiki.Name
                Try
                    Process.Start("http://www.clinicsuite.example/wiki.html")
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                End Try
            Case "Bridge"
                Try
                    ' The Tag of the pressed bar item must be exactly a cGeneralObject: the type
                    ' test uses Is, so a derived type does not pass. A Nothing Tag raises an
                    ' exception here, which the Catch shows.
                    If BarManager1.PressedLink.Item.Tag.GetType Is GetType(cGeneralObject) Then
                        Dim cGen As cGeneralObject = CType(BarManager1.PressedLink.Item.Tag, cGeneralObject)
                        ' A new cBridge is built from the one in cGen.Obj. FillParameters and the
                        ' launch then act on this new instance.
                        Dim cBrid As cBridge = New cBridge(CType(cGen.Obj, cBridge))
                        ' Patient details are filled only when a patient is selected. Otherwise
                        ' the bridge application is launched without them.
                        If PubEpilegmenosAsthenis IsNot Nothing Then
                            With PubEpilegmenosAsthenis
                                cBrid.FillParameters(.ID, .Onoma, .Eponimo, .Til1, .Til2, .Til3, .Til4, PubAppPath, .Genisi, .AMKA, .Poli, .Dieftinsi)
                            End With
                        End If
                        cBrid.LaunchBridgeApplication(PubAppPath)

                        ' Focus is moved only when the bridge names a process. The retry count and
                        ' sleep come from the Settings section of the configuration, using the
                        ' given defaults when those keys are absent.
                        If cBrid.ProcessName.Trim <> "" Then

                            cBrid.SetFocusWithNewThread(cBrid.ProcessName, cBrid.Timeout, PubObjNINI.Configs("Settings").GetInt("SetFocusErrorsAllowed", 14), PubObjNINI.Configs("Settings").GetInt("SetFocusErrorSleepDuration", 500))
                        End If
                    End If
                Catch ex As Exception
                    PubObjErr.ShowBadError(ex)
                End Try

            ' Keys that match no item are ignored silently, with no message and no beep.
            Case Else


        End Select
    End Sub

#End Region

End Class
