' Shared helpers for an MDI desktop application: they find or open record forms and
' single-instance list forms, fill and relabel provider combos, persist grid sort and layout in
' the Settings section of PubObjNINI, open and version-check the database connection, drive the
' updater, show licence and update alerts, zip database backups, and manage background backup and
' Google Calendar sync workers. State lives in module-level Pub* globals such as PubFrmMain,
' PubFormsCollection, PubObjDB, PubObjNINI and PubLicense. Single-instance forms are created while
' their global is Nothing and are only activated after that. Per-record loaders first call an
' Is…Loaded lookup, so an open record is activated rather than opened twice. CreateDBConnection
' must run before AddBackupWorker and IsDatabaseInALocalDrive, which read the connection it sets
' up. The alerts share three event handlers, which tell them apart by Info.Tag or by button Name.
Imports MainWrk
Imports GenLib.modGeneral
Imports GenLib.modShared
Imports DevExpress.XtraScheduler
Imports System.Xml
Imports System.Xml.XPath
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraReports.UI
Imports System.IO
Imports System.Net
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports Elvovex.Synchronization
Imports System.Reflection
Imports System.ComponentModel
Imports Elvovex.Async
Imports Elvovex.Charts
Imports System.Text
Imports DevExpress.XtraCharts
Imports GoogleCalendar = Google.Apis.Calendar.v3
Imports DevExpress.XtraCharts.Native

''' <summary>
''' Module members are callable unqualified from any form; most of them read or replace the shared
''' Pub* globals rather than taking state as arguments.
''' </summary>
Module modPublicMethods


#Region "Forms"

    ''' <summary>
    ''' Elegxei an einai anoixti mia frmAsthenis
    ''' me ton Asthenei pou kathorizei to ID.
    ''' An e parametros SetFocusToForm einai true 
    ''' tote kanei focus tin Form
    ''' </summary>
    ''' <returns>An einai i Form anoixti epistrefei true an oxi false</returns>
    ''' <history>21/01/2009</history>
    Public Function IsfrmAsthenisLoaded(ByVal ID As String, ByVal SetFocusToForm As Boolean) As Boolean
        ' Scans PubFormsCollection, not the MDI children list, so a form counts as open only if it
        ' is in that shared collection. The TypeOf test guards the cast through AndAlso. IDs
        ' compare as strings, so "07" and "7" do not match.
        For Each frm As Form In PubFormsCollection
            If TypeOf frm Is frmAsthenis AndAlso CType(frm, frmAsthenis).frmPatientID = ID Then
                If SetFocusToForm Then
                    ' Activation is how LoadPatient avoids opening a second copy of a record that
                    ' is already on screen.
                    frm.Activate()
                End If
                ' Returns at the first match, so any later duplicate for the same ID is neither
                ' found nor activated.
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Epistrefei tin anoixti frmAsthenis
    ''' me ton Asthenei pou kathorizei to IDAstheni
    ''' </summary>
    ''' <returns>Nothing an den einai anoixto an oxi epistrefei to frmAsthenis</returns>
    ''' <history>12/04/2009</history>
    Public Function GetfrmAsthenisIfLoaded(ByVal IDAstheni As String) As frmAsthenis
        ' Uses the same matching rule as IsfrmAsthenisLoaded but never activates the form; when no
        ' form in PubFormsCollection carries this ID the result is Nothing.
        For Each frm As Form In PubFormsCollection
            If TypeOf frm Is frmAsthenis AndAlso CType(frm, frmAsthenis).frmPatientID = IDAstheni Then
                Return CType(frm, frmAsthenis)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Elegxei an einai anoixti mia frmOdontotexnitis
    ''' me ton Odontotexniti pou kathorizei to ID.
    ''' An e parametros SetFocusToForm einai true 
    ''' tote kanei focus tin Form
    ''' </summary>
    ''' <returns>An einai i Form anoixti epistrefei true an oxi false</returns>
    ''' <history>31-Οκτ-2010</history>
    Public Function IsfrmOdontotexnitisLoaded(ByVal ID As String, ByVal SetFocusToForm As Boolean) As Boolean
        Dim frm As Form
        ' The match uses the Form.Name string rather than the type, so it depends on the form's
        ' Name being exactly this value. The cast on the right of AndAlso runs only after the name
        ' has matched.
        Dim FrmName As String = "frmOdontotexitis"
        For Each frm In PubFormsCollection
            ' ID is read from the form's frmObjOdontotexnitis object and compared as a string with
            ' the argument.
            If frm.Name = FrmName AndAlso CType(frm, frmOdontotexitis).frmObjOdontotexnitis.ID = ID Then
                If SetFocusToForm Then
                    frm.Activate()
                End If
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Elegxei an einai anoixti mia frmPromitheftis
    ''' me ton Promitheftis pou kathorizei to ID.
    ''' An e parametros SetFocusToForm einai true 
    ''' tote kanei focus tin Form
    ''' </summary>
    ''' <returns>An einai i Form anoixti epistrefei true an oxi false</returns>
    ''' <history>31-Οκτ-2010</history>
    Public Function IsfrmPromitheftisLoaded(ByVal ID As String, ByVal SetFocusToForm As Boolean) As Boolean
        Dim frm As Form
        ' Same name-then-cast pattern as the frmOdontotexitis lookup, here reading
        ' frmObjPromitheftis.ID from the matching form.
        Dim FrmName As String = "frmPromitheftis"
        For Each frm In PubFormsCollection
            If frm.Name = FrmName AndAlso CType(frm, frmPromitheftis).frmObjPromitheftis.ID = ID Then
                If SetFocusToForm Then
                    frm.Activate()
                End If
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Sinartisi pou elegxei an einai anoikti i forma frmTreatmentWork
    ''' me kriterio to TreatmentWork.ID pou pernei ws parametro
    ''' </summary>
    ''' <returns>To frmTreatmentWork an einai anoikti alliws Nothing</returns>
    '''<history>29/9/2009</history>
    Public Function IsfrmTreatmentWorkLoaded(ByVal ID As String, ByVal SetFocusToForm As Boolean) As frmTreatmentWork
        ' Searches only the main form's MDI children, not PubFormsCollection. When nothing
        ' matches, the loop ends without a Return and the function yields Nothing, which callers
        ' treat as "not open".
        Dim FormName As String = "frmTreatmentWork"
        For Each frm As Form In PubFrmMain.MdiChildren
            If frm.Name = FormName AndAlso (CType(frm, frmTreatmentWork)).objTreatmentWork.ID = ID Then
                ' Focus is moved only on request; the form is returned either way.
                If SetFocusToForm Then frm.Activate()
                Return CType(frm, frmTreatmentWork)
            End If
        Next
    End Function

    ''' <summary>
    ''' Elegxei an einai anoixti mia MdiChild Form tou tipou pou dinetai
    ''' </summary>
    ''' <param name="MyFrmType">O tipos tis form pou anazitame</param>
    ''' <returns>True an vrethei i form an oxi False</returns>
    ''' <history>31/05/2009</history>
    Public Function isFormLoaded(ByVal MyFrmType As Type) As Boolean
        ' Is compares the exact runtime type, so a form derived from MyFrmType does not count.
        ' Falling out of the loop returns the Boolean default, False.
        For Each frm As Form In PubFrmMain.MdiChildren
            If frm.GetType Is MyFrmType Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Vriskei mesa stin Grid to Row sto opoio iparxi to string SearchString 
    ''' kai to kanei active Row
    ''' </summary>
    ''' <param name="Grid">Grid anazitisis</param>
    ''' <param name="searchCol">To kleidi tis stilis anazitisis</param>
    ''' <returns>True an to vriski false an oxi</returns>
    Public Function SelectUltraGridRow(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, _
                                       ByVal searchCol As String, ByVal searchString As String) As Boolean

        ' Walks the rows of the grid in order and stops at the first row whose cell text in
        ' searchCol equals searchString exactly, case included. If that first match is hidden, the
        ' function returns False at once, even if a later visible row would also match.
        For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In Grid.Rows
            If Row.Cells(searchCol).Text = searchString Then
                If Not Row.Hidden Then
                    Grid.ActiveRow = Row
                    Return True
                Else
                    Return False
                End If
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Kanei resize ti stili pou tou dinoume wste na gemisei to grid
    ''' </summary>
    ''' <param name="Grid">Grid pou tha ginei resize</param>
    ''' <param name="Col">Column pou tha kanei resize</param>
    ''' <returns>To neo column.width</returns>
    Public Function ResizeUltraGridCollumn(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, _
                                           ByVal Col As String, _
                                           Optional ByVal minWidth As Integer = 1) As Integer

        ' Sums the widths of every visible column in band 0 except Col. The grid width left over,
        ' minus a fixed 40-pixel allowance, becomes Col's width. Example: Grid.Width 600, other
        ' visible columns 200 + 150 = 350, so newWidth = 600 - 350 - 40 = 210.
        Dim columnToResize As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim newWidth As Integer
        Dim SumWidth As Integer = 0
        For Each columnToResize In Grid.DisplayLayout.Bands(0).Columns
            If Not columnToResize.Hidden And Not columnToResize.Key = Col Then SumWidth += columnToResize.Width
        Next
        ' After the loop the variable holds the last column enumerated. It is Nothing only when
        ' the band has no columns, and then the function exits, returning 0 without resizing.
        If columnToResize Is Nothing Then Exit Function
        newWidth = Grid.Width - SumWidth - 40
        ' A result below minWidth (default 1) is replaced by minWidth, so a crowded grid never
        ' gives the column a zero or negative width; the returned value is always the width
        ' actually applied.
        If newWidth >= minWidth Then
            Grid.DisplayLayout.Bands(0).Columns(Col).Width = newWidth
            Return newWidth
        Else
            Grid.DisplayLayout.Bands(0).Columns(Col).Width = minWidth
            Return minWidth
        End If
    End Function

    ''' <summary>
    ''' kanei anagenwsi sta combos apo ta opoia epilegi to periexomeno 
    ''' twn treatments
    ''' </summary>
    Public Sub ReloadfrmAstheneisTreatmentCombos()
        ' Only frmAsthenis instances whose tabPlano flag is True reload their treatment combos;
        ' other open frmAsthenis forms are left as they are.
        For Each frm As Form In PubFormsCollection
            If TypeOf frm Is frmAsthenis AndAlso CType(frm, frmAsthenis).tabPlano Then
                CType(frm, frmAsthenis).ReloadTreatmentCombos()
            End If
        Next
        ' Open frmTreatmentWork MDI children reload their categories as well, so both kinds of
        ' form show the current treatment lists.
        For Each frm As Form In PubFrmMain.MdiChildren
            If TypeOf frm Is frmTreatmentWork Then CType(frm, frmTreatmentWork).LoadTreatmentCategories()
        Next

    End Sub

    ''' <summary>
    ''' apothikeuei to sorting enos grid sto INI
    ''' </summary>
    ''' <param name="frm">I forma tou grid</param>
    ''' <param name="Grid">To grid</param>
    ''' <param name="BandIndex">To Index tou band, gia klasiko grid to DisplayLayout.Bands(0)</param>
    Public Sub SaveGridSort(ByVal frm As System.Windows.Forms.Form, _
                            ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, _
                            Optional ByVal BandIndex As Integer = 0)
        Try
            'Dimiourgo to Section
            Dim SortSection = String.Format("Sort-{0}-{1}", frm.Name, Grid.Name)
            'Apothikeuetai ws SortIndicator-KeyColumn
            Dim StrSortStyle As String
            ' The settings key is "Sort-<form name>-<grid name>", so the same grid on two
            ' differently named forms keeps separate sort settings. Every sorted column writes to
            ' that same key, so after the loop the stored value is the one for the last column in
            ' SortedColumns.
            For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In Grid.DisplayLayout.Bands(BandIndex).SortedColumns
                ' Value format is "<indicator number>-<column key>"; for example an indicator of 1
                ' on column "Name" gives "1-Name". LoadGridSort parses exactly this shape.
                StrSortStyle = String.Format("{0}-{1}", CInt(col.SortIndicator), col.Key)
                PubObjNINI.Configs("Settings").Set(SortSection, StrSortStyle)
            Next
        Catch ex As Exception
            ' Errors are shown and swallowed, so the caller continues as if the save succeeded.
            PubObjErr.ShowBadError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' fortwnei apothikeumena stoixeia gia to Sorting se ena grid apo to INI
    ''' </summary>
    ''' <param name="frm">I forma tou grid</param>
    ''' <param name="Grid">To grid</param>
    ''' <history>5/1/2010 Proostethike band index kai to SortedColumnsClear
    ''' parameter, otan einai True kanei clear ta yparxonta sort kritiria</history>
    Public Sub LoadGridSort(ByVal frm As System.Windows.Forms.Form, _
                            ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, _
                            Optional ByVal BandIndex As Integer = 0, _
                            Optional ByVal SortedColumnsClear As Boolean = True)
        Try
            'Dimiourgo to Section
            Dim SortSection = String.Format("Sort-{0}-{1}", frm.Name, Grid.Name)
            'Ama theloume na kanei clear tote kanei clear
            If SortedColumnsClear Then Grid.DisplayLayout.Bands(BandIndex).SortedColumns.Clear()

            ' When the key is absent nothing is restored; with SortedColumnsClear True (the
            ' default) the band is then left unsorted.
            If PubObjNINI.Configs("Settings").Contains(SortSection) Then
                Dim StrSortValue = PubObjNINI.Configs("Settings").GetString(SortSection)
                ' Parses the stored "<digit>-<key>" value: character 0 is the indicator, and the
                ' text from index 2 onward is the column key, skipping the dash at index 1. For
                ' "2-Date" this sets column "Date" to indicator 2. The parsing assumes a one-digit
                ' indicator.
                Grid.DisplayLayout.Bands(BandIndex).Columns(StrSortValue.Substring(2)).SortIndicator = CType(StrSortValue.Substring(0, 1), Infragistics.Win.UltraWinGrid.SortIndicator)
            End If
        Catch ex As Exception
            ' A stored key naming a column that no longer exists ends up here and is reported
            ' rather than thrown.
            PubObjErr.ShowBadError(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Tests a connection with a throwaway cData rather than the shared PubObjDB, so the live
    ''' connection is left untouched. The configured connection string is a format string with {0}
    ''' host, {1} database path and {2} set to 1 for embedded and 0 otherwise.
    ''' </summary>
    Public Function CheckDatabaseConnection(ByVal sHost As String, ByVal mDatabaseLocation As String, ByVal bEmbedded As Boolean) As Boolean
        Dim mObjDB = New cData 'Alliws circular references
        Try
            mObjDB.DBFace = New DataFace.Firebird_DBFace
            mObjDB.TryToReconnect = False
            Dim strConnectionstring As String = String.Format(PubObjNINI.Configs("Database").GetString("Connectionstring"), sHost, mDatabaseLocation, IIf(bEmbedded, 1, 0))
            mObjDB.CreateConnection(strConnectionstring)
            ' Reaching this line means CreateConnection did not throw. True is the only value ever
            ' returned; any failure propagates to the caller as an exception.
            Return True
        Catch ex As Exception
            ' The Finally block below still runs before the exception leaves the function.
            Throw ex 'H akolouthi sinartisi tha kanei to ShowBadError    
        Finally
            ' The test connection is closed only if it actually opened, on both the success and
            ' the failure paths.
            If mObjDB.Connection IsNot Nothing AndAlso mObjDB.Connection.State = ConnectionState.Open Then mObjDB.Connection.Close()
            mObjDB = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Elegxei an einai anoixtes alles MDI forms ektos apo tin myfrm
    ''' kai an nai emfanizei minima me tis anoixtes forms kai epistrefei True
    ''' </summary>
    ''' <param name="myfrm">i Forma pou kalese tin sinartisi</param>
    ''' <returns>True an iparxoun anoixtes forms</returns>
    Public Function OpenForms(ByVal myfrm As System.Windows.Forms.Form) As Boolean
        ' Without a main form there can be no MDI children, so nothing blocks the caller.
        If PubFrmMain Is Nothing Then Return False
        ' GetUpperBound(0) > 0 means two or more MDI children. With no children it is -1, and with
        ' only the caller it is 0, so both give False. With the caller plus two others, the
        ' message lists the two others, numbered 1 and 2.
        If PubFrmMain.MdiChildren.GetUpperBound(0) > 0 Then
            Dim intCounter = 1
            Dim strMsg = rm.GetString("PLEASE_CLOSE_ALL_WINDOWS") & vbNewLine & vbNewLine & rm.GetString("OPEN_WINDOWS")
            For Each frm As Form In PubFrmMain.MdiChildren
                ' Forms are skipped by Name, so any other child that shares the caller's Name is
                ' left out of the list too.
                If frm.Name <> myfrm.Name Then
                    strMsg &= vbNewLine & intCounter.ToString & ". " & frm.Text
                    intCounter = intCounter + 1
                End If
            Next

            MessageBox.Show(strMsg, PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' True is returned after the message even when every other child shared the caller's
            ' Name and the list came out empty.
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Dimiourgei ti sindesi me ti vasi (PubObjDB)
    ''' </summary>
    ''' <history>
    ''' 21/7/2009 > Efarmozei elegxo gia to ama i version tis vasis 
    ''' einai symbati me tin efarmogi
    ''' </history>
    Public Function CreateDBConnection() As Boolean
        Try
            ' Closes any open connection on PubObjDB first, so calling this again reconnects the
            ' shared object instead of creating a new one.
            If Not PubObjDB.Connection Is Nothing AndAlso PubObjDB.Connection.State = ConnectionState.Open Then PubObjDB.Connection.Close()
            ' A DatabaseLocation of "local" (also the default when the key is missing) means the
            ' file at PubDatabaseLocation on localhost with embedded flag 1. Any other value uses
            ' DatabaseHost and DatabaseRemotePath with flag 0. PubStrConnectionstring keeps the
            ' resulting string for later users such as AddBackupWorker.
            If PubObjNINI.Configs("Database").GetString("DatabaseLocation", "local") = "local" Then
                PubStrConnectionstring = String.Format(PubObjNINI.Configs("Database").GetString("Connectionstring"), "localhost", PubDatabaseLocation, 1)
                PubObjDB.CreateConnection(PubStrConnectionstring)
            Else
                Dim DatabaseHost = PubObjNINI.Configs("Database").GetString("DatabaseHost", "localhost")
                Dim DatabaseLocation = PubObjNINI.Configs("Database").GetString("DatabaseRemotePath", "")
                PubStrConnectionstring = String.Format(PubObjNINI.Configs("Database").GetString("Connectionstring"), DatabaseHost, DatabaseLocation, 0)
                PubObjDB.CreateConnection(PubStrConnectionstring)
            End If

            ' Both versions are filled in by CheckAppAndDBCompatibility and are used only in the
            ' message built when the check fails.
            Dim minCompatibleAppVersion As New Version
            Dim minCompatibleDBVersion As New Version
            ' When the versions are incompatible, the connection just opened stays open, yet the
            ' function returns False.
            If Not DataWrk.DataFunctions.CheckAppAndDBCompatibility(My.Application.Info.Version, PubObjDB, minCompatibleAppVersion, minCompatibleDBVersion) Then
                Dim errorMsgArgs As String() = {PubAppName, My.Application.Info.Version.ToString, _
                                               minCompatibleAppVersion.ToString, minCompatibleDBVersion.ToString}
                ' NOT_COMPATIBLE_DB is formatted with {0} the app name, {1} the running version,
                ' {2} the minimum app version and {3} the minimum database version.
                Dim StrErrMessage As String = String.Format(rm.GetString("NOT_COMPATIBLE_DB"), errorMsgArgs)
                ' Answering Yes starts an update. The splash loses TopMost and is hidden so it
                ' does not cover the update dialogs.
                If MessageBox.Show(StrErrMessage, PubAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Cursor.Current = Cursors.WaitCursor
                    If PubFrmSplash IsNot Nothing Then
                        PubFrmSplash.TopMost = False
                        PubFrmSplash.Hide()
                    End If

                    ' Start.xms holds a pending-update flag under Update/NewVersion/Flag. When it
                    ' is True, the user is asked to restart and no new update check is started.
                    Dim objIniFile As New cINI_XML(PubRootDirectory.FullName & "\Start.xms")
                    If CType(objIniFile.GetSetting("Update", "NewVersion", "Flag", "False"), Boolean) Then
                        MessageBox.Show(rm.GetString("RESTART_TO_UPDATE") & vbNewLine & rm.GetString("RESTART_TO_UPDATE_2"), rm.GetString("CANNOT_UPDATE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' ProgressA runs first. CheckForUpdate then runs modal and top-most, with
                        ' no MDI parent, and its own pending-update test is repeated.
                        ProgressA()
                        CheckForUpdate( _
                        False, _
                        Nothing, _
                        True, _
                        True)

                    End If
                End If
                ' False is returned whether or not the user chose to update, so the caller never
                ' proceeds on an incompatible database.
                Return False
            End If

            Return True
        Catch ex As Exception
            ' On connection failure the wait cursor is reset and the splash loses TopMost so the
            ' error dialog can come above it; the splash itself stays visible.
            Cursor.Current = Cursors.Default
            If PubFrmSplash IsNot Nothing Then
                PubFrmSplash.TopMost = False
            End If
            PubObjErr.ShowBadError(ex, rm.GetString("DATABASE_CONNECTION_FAILED"))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates the single updater form, or activates it if one already exists.
    ''' CheckForPendingUpdate first consults the Start.xms flag and stops if an update is waiting
    ''' for a restart. DisplayAlertOnly makes the updater check without being shown; otherwise
    ''' ShowModalAndTopMost chooses ShowDialog over a modeless Show.
    ''' </summary>
    Public Sub CheckForUpdate( _
        ByVal DisplayAlertOnly As Boolean, _
        ByVal MDIParentForm As Form, _
        ByVal CheckForPendingUpdate As Boolean, _
        ByVal ShowModalAndTopMost As Boolean)

        If CheckForPendingUpdate Then

            Dim objIniFile As New cINI_XML(PubRootDirectory.FullName & "\Start.xms")
            If CType(objIniFile.GetSetting("Update", "NewVersion", "Flag", "False"), Boolean) Then
                MessageBox.Show(rm.GetString("RESTART_TO_UPDATE") & vbNewLine & rm.GetString("RESTART_TO_UPDATE_2"), rm.GetString("CANNOT_UPDATE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        If PubFrmUpdater Is Nothing Then
            ' The updater library is handed the same resource manager rm that this module uses for
            ' its texts.
            Updater.modMain.rm = rm
            PubFrmUpdater = New Updater.frmUpdater
            ' Updater events come back through frmUpdaterEvents. Its close case clears
            ' PubFrmUpdater, and that is what lets a later call build a new instance.
            PubFrmUpdater.frmUpdaterEventsDel = AddressOf frmUpdaterEvents
            PubFrmUpdater.AppName = PubAppName

            Dim blnBeta As Boolean

            If Not MDIParentForm Is Nothing Then
                PubFrmUpdater.MdiParent = MDIParentForm

                ' Beta mode comes either from the main form's frmKeys being "BETA" or from
                ' PubUpdateBETA below; either one shows the label and passes True to
                ' CheckNewVersion.
                If MDIParentForm.GetType Is GetType(frmMain) AndAlso CType(MDIParentForm, frmMain).frmKeys = "BETA" Then
                    PubFrmUpdater.ShowLblBETA()
                    blnBeta = True
                End If
            End If

            If PubUpdateBETA = "BETA" Then
                PubFrmUpdater.ShowLblBETA()
                blnBeta = True
            End If
            PubFrmUpdater.strProductName = PubAppName
            PubFrmUpdater.oProductVersion = Reflection.Assembly.GetExecutingAssembly.GetName().Version
            PubFrmUpdater.strUpdateDirectoryPath = PubUpdateFolderPath
            PubFrmUpdater.oRootDirectory = PubRootDirectory
            PubFrmUpdater.strAppPath = PubAppPath
            ' Licence details are copied onto the updater: ProductID as the serial, Enarksi and
            ' Liksi as the subscription start and end, plus the licence object itself.
            PubFrmUpdater.SubsSerial = PubLicense.ProductID
            PubFrmUpdater.SubsDateStart = PubLicense.Enarksi
            PubFrmUpdater.SubsDateEnd = PubLicense.Liksi
            PubFrmUpdater.DisplayAlertOnly = DisplayAlertOnly
            PubFrmUpdater.PubLicense = PubLicense
            ' The check runs before any Show. In alert-only mode the form is configured and
            ' checked but never displayed, and the instance stays in PubFrmUpdater, so a later
            ' call takes the Activate branch.
            PubFrmUpdater.CheckNewVersion(Application.ProductName, Application.ProductVersion, blnBeta)
            If Not DisplayAlertOnly Then
                If ShowModalAndTopMost Then
                    PubFrmUpdater.TopMost = True
                    PubFrmUpdater.ShowDialog()
                Else
                    PubFrmUpdater.Show()
                End If
            End If
        Else
            PubFrmUpdater.Activate()
        End If
    End Sub

    Public Sub frmUpdaterEvents(ByVal frmUpdater As Updater.frmUpdater, ByVal frmEvent As Integer)
        ' Integer event codes from the updater: 0 load, 1 close, 2 subscription alert, 3
        ' activation form, 4 new-version alert; other codes are ignored.
        Select Case frmEvent
            Case 0 ' Load
                'Pare ta settings ths forms
                PubObjFrm.LoadFormPosition(PubFrmUpdater)
            Case 1 'Close
                'Kane Save
                PubObjFrm.SaveFormPosition(frmUpdater)
                ' Clearing the global lets CheckForUpdate create a fresh updater next time.
                PubFrmUpdater = Nothing
            Case 2
                ' The opt-out setting is cleared and saved before SubscriptionAlert is called, so
                ' an earlier "do not show again" cannot suppress this requested alert.
                PubObjNINI.Configs("Settings").[Set]("DoNotShowSubsrcriptionAlert", False)
                PubObjNINI.Save()
                'Display subscription alert
                SubscriptionAlert(PubFrmMain, False)
            Case 3
                LoadFrmSubscriptionActivate(PubFrmMain)
            Case 4
                'Display new version alert
                ShowNewVersionAlert(PubFrmMain)
        End Select
    End Sub

    ''' <summary>
    ''' Fortwnei ton odontotexniti. An einai hdh fortomenos 
    ''' ton ferei pros ta mprosta, diaforetika fortwnei 
    ''' nea forma.
    ''' </summary>
    ''' <param name="IDOdontotexniti">To ID tou odontotexniti pou tha kanei load</param>
    ''' <history>31-Οκτ-2010</history>
    Public Sub LoadOdontotexniti(ByVal IDOdontotexniti As String)
        ' Reuses an open form, activating it, or creates a new MDI child. The form is shown before
        ' LoadOdontotexniti fills it. If anything throws, the new form is disposed; the variable
        ' is still Nothing when the failure came from the lookup itself.
        Cursor.Current = Cursors.WaitCursor
        Dim frmOdontotexniti As frmOdontotexitis
        Try
            If Not IsfrmOdontotexnitisLoaded(IDOdontotexniti, True) Then
                frmOdontotexniti = New frmOdontotexitis
                frmOdontotexniti.MdiParent = PubFrmMain
                frmOdontotexniti.StartPosition = FormStartPosition.CenterScreen
                frmOdontotexniti.NewRecord = False
                frmOdontotexniti.Show()
                frmOdontotexniti.LoadOdontotexniti(IDOdontotexniti)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
            If Not frmOdontotexniti Is Nothing Then
                frmOdontotexniti.Dispose()
            End If
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fortwnei ton promithefti. An einai hdh fortomenos 
    ''' ton ferei pros ta mprosta, diaforetika fortwnei 
    ''' nea forma.
    ''' </summary>
    ''' <param name="IDPromithefti">To ID tou promitheftiu pou tha kanei load</param>
    ''' <history>31-Οκτ-2010</history>
    Public Sub LoadPromithefti(ByVal IDPromithefti As String)
        ' Same open-or-activate pattern as LoadOdontotexniti, with the form shown before
        ' LoadPromithefti fills it and disposed if loading throws.
        Cursor.Current = Cursors.WaitCursor
        Dim fprom As frmPromitheftis
        Try
            If Not IsfrmPromitheftisLoaded(IDPromithefti, True) Then
                fprom = New frmPromitheftis
                fprom.MdiParent = PubFrmMain
                fprom.StartPosition = FormStartPosition.CenterScreen
                fprom.NewRecord = False
                fprom.Show()
                fprom.LoadPromithefti(IDPromithefti)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
            If Not fprom Is Nothing Then
                fprom.Dispose()
            End If
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Epilegei stin combo to item me to id pou dinetai
    ''' </summary>
    Public Function SelectItemInCombo(ByVal id As String, ByVal combo As DevExpress.XtraEditors.ComboBoxEdit) As Boolean
        ' Items are treated as cGeneralObject and matched on Id as a string; the first match
        ' becomes SelectedItem. With no match the current selection is left unchanged and False is
        ' returned.
        For Each obj In combo.Properties.Items
            If TryCast(obj, cGeneralObject).Id = id Then
                combo.SelectedItem = obj
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Same lookup over a repository combo's items, but the selection is made by setting the bar
    ''' item's EditValue, since a BarEditItem shows its own EditValue rather than a selection held
    ''' by the repository item.
    ''' </summary>
    Public Function SelectItemInCombo(ByVal id As String, ByVal oBarEditItem As DevExpress.XtraBars.BarEditItem, ByVal oRepositoryCombo As DevExpress.XtraEditors.Repository.RepositoryItemComboBox) As Boolean
        For Each obj In oRepositoryCombo.Items
            If TryCast(obj, cGeneralObject).Id = id Then
                oBarEditItem.EditValue = obj
                Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Diagrafei ton provider me to dosmeno ID
    ''' </summary>
    ''' <param name="ID">Kleidi tis eggrafis</param>
    Public Function DeleteProvider(ByVal ID As Integer) As Boolean
        Dim objProvider As cProvider
        Try

            ' Refuses non-administrators. It also refuses when roles are enabled but no provider
            ' is active. Both cases show NO_PERMISSION and return False.
            If Not PubActiveUserRole.IsAdministrator OrElse (PubActiveProvider Is Nothing AndAlso PubPracticeInfo.RolesEnabled) Then
                MessageBox.Show(rm.GetString("NO_PERMISSION"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' An administrator cannot delete the provider record they are currently working as.
            If PubActiveUserRole.IsAdministrator AndAlso Not PubActiveProvider Is Nothing AndAlso PubActiveProvider.ID = ID Then
                DevExpress.XtraEditors.XtraMessageBox.Show(rm.GetString("CANNOT_DELETE_ADMIN_USER"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            ' The default button is No (Button2), so pressing Enter does not delete.
            If MessageBox.Show(rm.GetString("Q_DELETE"), rm.GetString("DELETE"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                objProvider = New cProvider()
                objProvider.objDB = PubObjDB
                objProvider.ID = ID
                objProvider.Delete(True)
                ' After the delete, an open appointments form reloads its scheduler resources on
                ' the next line so the removed provider is no longer offered.
                objProvider = Nothing
                'kane anagenwsi twn resources sto randevou
                If Not PubFrmAsthenisRandevou Is Nothing Then PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.Resources, True)
                Return True
            End If
            Return False
        Catch ex As Exception
            ' Errors open the frmError dialog with the full exception text. The function then ends
            ' without a Return, which yields False.
            ShowError(rm.GetString("CANNOT_DELETE"), rm.GetString("CANNOT_DELETE_PROVIDER"), ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Fortwnei tous providers stin combo
    ''' </summary>
    ''' <param name="combo">Combo pou tha fortwsw</param>
    ''' <param name="KeepSelectedItem">Otan to True tote apothikeuei to 
    ''' provider pou einai epilegmeno k meta to load to epanaferei</param>
    Public Function LoadProvidersInCombo(ByVal combo As DevExpress.XtraEditors.ComboBoxEdit, Optional ByVal KeepSelectedItem As Boolean = False, Optional ByVal OnlyActiveProviders As Boolean = False) As Integer
        ' Reloads providers from the database on every call, then rebuilds the combo: first a
        ' placeholder with ID -1 and the WITHOUT_SELECTION text, then the qualifying providers.
        ' The returned count includes the placeholder, so 1 means no providers were listed.
        Dim objGenChk As GenLib.cGeneralObject
        Dim objCollProviders As New cCollProviders
        Dim objProvider As cProvider
        ' -2 matches no item. It stays in place when KeepSelectedItem is set but the combo was
        ' empty, so the final SelectItemInCombo changes nothing and the default selection stands.
        Dim SelectedProviderID As String = "-2"

        objCollProviders.oDB = PubObjDB
        objCollProviders.LoadObjectsInCollection()

        ' The selected ID has to be read before Items.Clear discards the objects.
        If KeepSelectedItem AndAlso combo.Properties.Items.Count > 0 Then
            SelectedProviderID = CType(combo.SelectedItem, GenLib.cGeneralObject).Id
        End If

        combo.Properties.Items.Clear()

        objProvider = New cProvider
        objProvider.ID = -1
        objProvider.Name = rm.GetString("WITHOUT_SELECTION")
        objGenChk = New cGeneralObject(objProvider.ID, objProvider.GetFullName())
        objGenChk.Obj = objProvider
        ' Add returns the new index (0 here), so the placeholder starts out selected.
        combo.SelectedIndex = combo.Properties.Items.Add(objGenChk)

        'Fortwse ta Provider kanonika
        For Each objProvider In objCollProviders
            ' Only provider types Iatros and DentistIatros are listed; no other type ever appears.
            If objProvider.ProviderType = modEnums.Provider.Iatros OrElse objProvider.ProviderType = modEnums.Provider.DentistIatros Then
                ' With OnlyActiveProviders False, every such provider is added. When it is True,
                ' providers flagged NotInAppointment or HideProvider are skipped.
                If Not OnlyActiveProviders Or (Not objProvider.NotInAppointment And Not objProvider.HideProvider) Then
                    objGenChk = New cGeneralObject(objProvider.ID, objProvider.GetFullName())
                    objGenChk.Obj = objProvider
                    Dim index As Integer = combo.Properties.Items.Add(objGenChk)
                    ' A provider marked DefaultProvider replaces the placeholder as the selection,
                    ' and if several are marked, the last one added wins. With KeepSelectedItem, a
                    ' kept ID that is found afterwards overrides both.
                    If objProvider.DefaultProvider Then combo.SelectedIndex = index
                End If
            End If
        Next
        'Prospathei na kanei select ayto pou itan epilegmeno
        If KeepSelectedItem Then SelectItemInCombo(SelectedProviderID, combo)
        Return combo.Properties.Items.Count
    End Function

    ''' <summary>
    ''' Vlepei an oi provider einai Available tin hmeromhnia pou dinetai
    ''' kai allazei tin perigrafi tous stin combo
    ''' </summary>
    ''' <param name="combo">Combo pou exei tous providers</param>
    ''' <param name="odate">Me vasi tin hmeromhnia kanei elegxo ama einai Available o Provider</param>
    Public Sub ChangeProviderDescription(ByVal combo As DevExpress.XtraEditors.ComboBoxEdit, _
                                         ByVal odate As Date)

        ' Items are expected to be cGeneralObject instances wrapping a cProvider in Obj, as
        ' LoadProvidersInCombo builds them.
        For Each objGenChk As cGeneralObject In combo.Properties.Items
            Dim objProvider As cProvider = CType(objGenChk.Obj, cProvider)
            ' IDs below 1 skip the -1 placeholder, which has no availability.
            If objProvider.ID < 1 Then Continue For
            ' An unavailable provider's text becomes "[<UNAVAIL text>] <Name>", and an available
            ' one gets the plain Name back. Repeated calls with different dates therefore toggle
            ' the prefix instead of stacking it. This uses Name, not the GetFullName text the
            ' combo was loaded with.
            If Not objProvider.IsAvaillable(odate) Then
                objGenChk.Description = String.Format("[{0}] {1}", rm.GetString("UNAVAIL"), objProvider.Name)
                If combo.SelectedItem Is objGenChk Then
                    ' Setting SelectedItem to Nothing and back makes the combo take the item anew,
                    ' so the edit box shows the changed Description; assigning the same object
                    ' alone would not register as a change.
                    combo.SelectedItem = Nothing
                    combo.SelectedItem = objGenChk
                End If
            Else
                objGenChk.Description = objProvider.Name
                If combo.SelectedItem Is objGenChk Then
                    combo.SelectedItem = Nothing
                    combo.SelectedItem = objGenChk
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Epilegei arxeia kai epistrefei
    ''' mia lista apo Arxeia
    ''' </summary>
    Public Function SelectFiles(Optional ByVal AcceptOnlyImages As Boolean = False) As List(Of FileInfo)
        Dim OpenFileDialog As New OpenFileDialog
        Try
            With OpenFileDialog
                .Title = rm.GetString("SELECT_IMAGE")
                .Filter = rm.GetString("IMAGE_FILE_TYPES")
                .Multiselect = True
                ' The filter index is remembered in Settings (default 2) and written back after
                ' the dialog, so the next dialog opens on the last filter used.
                .FilterIndex = PubObjNINI.Configs("Settings").GetInt("OpenFileDialogFilterIndex", 2)
                ' On cancel FileNames is empty, so the loop adds nothing and an empty list is
                ' returned.
                .ShowDialog()
                Dim arrFiles As New List(Of FileInfo)
                For Each strFile As String In .FileNames
                    ' Names whose files no longer exist are skipped silently.
                    If System.IO.File.Exists(strFile) Then
                        If AcceptOnlyImages Then 'An to accept only image einai true
                            Dim f = New FileInfo(strFile)

                            If Not IsValidImage(f) Then
                                MessageBox.Show(rm.GetString("FILE_TYPE_NOT_AN_IMAGE"), rm.GetString("SELECT_IMAGE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' The first non-image stops the scan. The user is told, and only
                                ' the files accepted before it are returned; the filter index is
                                ' not saved on this path.
                                Return arrFiles
                            End If
                        End If
                        arrFiles.Add(New FileInfo(strFile))
                    End If
                Next
                PubObjNINI.Configs("Settings").Set("OpenFileDialogFilterIndex", .FilterIndex)
                Return arrFiles
            End With
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
            ' Nothing comes back on error, in contrast to the empty list on cancel, so callers
            ' must handle both.
            Return Nothing
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Prospathei na dimiourgisei ena image apo to file. An i diadikasia 
    ''' epistrepsei exception tote to arxeio den einai eikona ara false alliws true
    ''' </summary>
    ''' <param name="File">To Arxeio pou prepei na elegxei</param>
    Public Function IsValidImage(ByRef File As FileInfo) As Boolean
        ' Decoding the file into a Bitmap is the test, and Using disposes it at once so the file
        ' is not left locked. Any exception, including a missing or unreadable file, counts as not
        ' an image.
        Try
            Using img As New System.Drawing.Bitmap(File.FullName)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Diagrafei to treatment kai an vrei sxetiki xreosi 
    ''' rwtaei ton xristi ti na kanei
    ''' </summary>
    ''' <param name="mobjPatientTreatment">Antikeimeno pou prepei na diagrafei</param>
    Public Function DeletePatientTreatment(ByVal mobjPatientTreatment As cPatientTreatment, ByVal CallerFrmAsthenis As frmAsthenis) As DialogResult
        ' The first confirmation defaults to No. After that, TreatmentWork-category items and
        ' items with no related charge are deleted at once. Otherwise a second question decides
        ' whether the charge is deleted, kept but detached, or the whole operation is cancelled.
        Dim mresponse As MsgBoxResult
        mresponse = MsgBox(rm.GetString("Q_DELETE_ACTIVITY"), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical, rm.GetString("DELETE_TREATMENT_WORK"))
        If mresponse = MsgBoxResult.No Then Return DialogResult.No

        If mobjPatientTreatment.TreatmentCategory = modEnums.TreatmentCategory.TreatmentWork Then
            Cursor.Current = Cursors.WaitCursor
            mobjPatientTreatment.Delete()
            If Not CallerFrmAsthenis Is Nothing Then CallerFrmAsthenis.TreatmentInit()
            Return DialogResult.Yes
        End If
        ' hasRelatedChargeInPatient returns a string, and "0" means there is no related charge.
        If mobjPatientTreatment.hasRelatedChargeInPatient(mobjPatientTreatment.ID) = "0" Then
            Cursor.Current = Cursors.WaitCursor
            mobjPatientTreatment.Delete()
            If Not CallerFrmAsthenis Is Nothing Then CallerFrmAsthenis.TreatmentInit()
            Return DialogResult.Yes
        End If
        ' Style arithmetic: OkCancel (1) + AbortRetryIgnore (2) = 3, the YesNoCancel button set;
        ' Critical adds 16 and DefaultButton2 adds 256. The user therefore sees Yes, No and
        ' Cancel, with No as the default.
        mresponse = MsgBox(rm.GetString("Q_DELETE_RELATED_CHARGE_WITH_TREATMENT"), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.AbortRetryIgnore, rm.GetString("DELETE_RELATED_CHARGE"))
        ' Cancel keeps both the treatment and its charge.
        If mresponse = MsgBoxResult.Cancel Then Return DialogResult.Cancel
        ' The treatment is deleted before the charge is dealt with. Yes then deletes the charge by
        ' treatment ID, and No keeps it.
        mobjPatientTreatment.Delete()
        Cursor.Current = Cursors.WaitCursor
        If mresponse = MsgBoxResult.Yes Then 'Diagrafw kai tin xreosi
            Dim mobjCharge As New cCharge(mobjPatientTreatment.oDB)
            mobjCharge.DeleteFromTreatmentID(mobjPatientTreatment.ID)
            mobjCharge = Nothing
        Else 'Aposindew tin xreosi apo to treatment kai to shmeiwnw stin xreosi
            ' The kept charge is looked up by the deleted treatment's ID, its RelatedTreatmentID
            ' is set to "0", and a timestamped note naming the treatment work is placed in front
            ' of its existing Notes.
            Dim objTreatmentWork As New cTreatmentWork(PubObjDB)
            Dim mobjCharge As New cCharge(mobjPatientTreatment.oDB)
            Dim strNote As String = Now.ToString & " : " & rm.GetString("TREATMENT_DELETED_BUT") & objTreatmentWork.LipsiMonoDescription(mobjPatientTreatment.TreatmentWork) & rm.GetString("BUT_KEEP_CHARGE")
            mobjCharge.LipsiStoixeiwnVasiPatientTreatmentID(mobjPatientTreatment.ID)
            mobjCharge.RelatedTreatmentID = "0"
            mobjCharge.Notes = strNote & vbNewLine & vbNewLine & mobjCharge.Notes
            mobjCharge.Modify()
        End If
        ' Charges are reloaded as well as treatments, since a charge was deleted or changed on
        ' this path.
        If Not CallerFrmAsthenis Is Nothing Then
            CallerFrmAsthenis.LoadCharges()
            CallerFrmAsthenis.TreatmentInit()
        End If
        Return DialogResult.Yes
    End Function

#Region "Bridge"
    ''' <summary>
    ''' Load bridge buttons in main form's toolstrip.
    ''' </summary>
    Public Function LoadBridgeButtons() As Integer
        ' Rebuilds the bridge buttons from the database. Old items named "Bridge" are removed,
        ' BarTool3 is shown only when at least one bridge exists, and one button is inserted per
        ' bridge.
        Dim objBridges As New Bridges.cBridgesCollection
        objBridges.oDB = PubObjDB
        objBridges.LoadObjectsInCollection()

        'diagrafw ola ta button me onoma "Bridge"
        Dim olistButtons As New List(Of BarItem)
        ' Items are collected first and disposed in a second loop, because disposing them while
        ' enumerating BarManager1.Items would change the collection being walked.
        For Each bar As BarItem In PubFrmMain.BarManager1.Items
            If bar.Name = "Bridge" Then olistButtons.Add(bar)
        Next
        For Each Rbutton As BarItem In olistButtons
            Rbutton.Dispose()
        Next

        'Mono an exw bridges kanw visible tin bar
        If objBridges.Count > 0 Then
            PubFrmMain.BarTool3.Visible = True
        Else
            PubFrmMain.BarTool3.Visible = False
        End If

        For Each objBridge As Bridges.cBridge In objBridges
            'Dimiourgw cGeneralObject gia to BarButtonItem
            'kai ton vazw stin Button.Tag
            Dim objGenObj As New cGeneralObject(objBridge.ID.ToString, String.Format("{0} ({1})", objBridge.ButtonTitle, objBridge.BridgeApplication))
            ' The button's Tag holds the cBridge inside a cGeneralObject whose text is
            ' "<ButtonTitle> (<BridgeApplication>)", so a click handler can recover the bridge
            ' from Tag.
            objGenObj.Obj = objBridge

            'Dimiourgw neo bar button with the bridge button description
            Dim bb As New BarButtonItem(PubFrmMain.BarManager1, objBridge.ButtonTitle)
            ' The Name "Bridge" is the marker the cleanup loop above looks for on the next call.
            bb.Name = "Bridge"
            bb.Tag = objGenObj
            bb.Alignment = BarItemLinkAlignment.Left
            ' Each button is inserted at index 0, which reverses the order: bridges A, B, C loaded
            ' in that order appear on the bar as C, B, A.
            PubFrmMain.BarTool3.ItemLinks.Insert(0, bb)
        Next
    End Function
#End Region

    ''' <summary>
    ''' A single shared appointments form is created, shown and initialised on the first call; later
    ''' calls only activate it, and only when ActivateForm is True.
    ''' </summary>
    Public Sub LoadAppointments(ByVal ParentForm As Form, Optional ByVal ActivateForm As Boolean = True, Optional ByVal StartDate As Date = Nothing)
        Cursor.Current = Cursors.WaitCursor
        If PubFrmAsthenisRandevou Is Nothing Then
            PubFrmAsthenisRandevou = New frmAppointments
            PubFrmAsthenisRandevou.MdiParent = ParentForm
            PubFrmAsthenisRandevou.StartPosition = FormStartPosition.CenterScreen
            PubFrmAsthenisRandevou.Show()
            ' StartDate defaults to Nothing, which for Date is the zero date, and in that case Now
            ' is used.
            PubFrmAsthenisRandevou.CtlAppointments1.InitControl(IIf(StartDate = Nothing, Now, StartDate))
            PubFrmAsthenisRandevou.CtlAppointments1.AllowFetchDataEvent = PubObjNINI.Configs("Randevou").GetBoolean("ShowAllAppointments", True)
            ' On the first appointments load, the options dialog opens on the sync tab with the
            ' refresh-token box focused. This happens only if the user's role shows sync settings,
            ' no frmEpiloges is open, and the database is on a local drive.
            If PubObjNINI.Configs("Randevou").GetBoolean("GoogleCalendarFirstTimeSync", True) AndAlso _
                PubActiveUserRole.DisplayGoogleCalendarSyncSettings AndAlso _
                PubFrmEpiloges Is Nothing AndAlso IsDatabaseInALocalDrive() Then

                PubFrmEpiloges = New frmEpiloges
                PubFrmEpiloges.LoadSettings()
                PubFrmEpiloges.StartPosition = FormStartPosition.CenterParent
                PubFrmEpiloges.XtraTabControl1.SelectedTabPage = PubFrmEpiloges.TabSync
                PubFrmEpiloges.ActiveControl = PubFrmEpiloges.txtGoogleRefreshToken
                PubFrmEpiloges.ShowDialog()
                ' The first-time flag is cleared and saved after the dialog closes, so once shown,
                ' the prompt does not appear again.
                PubObjNINI.Configs("Randevou").Set("GoogleCalendarFirstTimeSync", False)
                PubObjNINI.Save()
            End If
        Else
            If ActivateForm Then PubFrmAsthenisRandevou.Activate()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub LoadListAstheneis(ByVal ParentForm As Form)
        Cursor.Current = Cursors.WaitCursor
        If PubFrmLstAstheneis Is Nothing Then
            PubFrmLstAstheneis = New frmListAstheneis
            PubFrmLstAstheneis.MdiParent = ParentForm
            PubFrmLstAstheneis.StartPosition = FormStartPosition.CenterScreen
            PubFrmLstAstheneis.Show()
            ' DoEvents lets the newly shown form paint before the longer InitControl. The wait
            ' cursor is set again afterwards because message processing resets Cursor.Current.
            Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor
            PubFrmLstAstheneis.CtlListAstheneis1.InitControl(modEnums.ListType.PatientList)
        Else
            PubFrmLstAstheneis.Activate()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same single-instance pattern as the other list loaders, without changing the cursor.
    ''' </summary>
    Public Sub LoadInvoiceList(ByVal ParentForm As Form)
        If PubFrmListInvoices Is Nothing Then
            PubFrmListInvoices = New frmListInvoices
            PubFrmListInvoices.MdiParent = ParentForm
            PubFrmListInvoices.StartPosition = FormStartPosition.CenterScreen
            PubFrmListInvoices.Show()
            PubFrmListInvoices.CtlListInvoices.InitControl()
        Else
            PubFrmListInvoices.Activate()
        End If
    End Sub

    ''' <summary>
    ''' fortwnei thn forma frmSubscriptionActivate
    ''' </summary>
    ''' <param name="frmParent">goneas, an einai Nothing anoigei xwris owner</param>
    Public Sub LoadFrmSubscriptionActivate(ByVal frmParent As Form)
        ' Creates a new modal instance on each call. CenterParent needs an owner, so the owner
        ' overload is used when a parent is given.
        Dim frmSubsAct = New frmSubscriptionActivate()
        frmSubsAct.StartPosition = FormStartPosition.CenterParent
        If frmParent IsNot Nothing Then
            frmSubsAct.ShowDialog(frmParent)
        Else
            frmSubsAct.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' emfanizei to alert gia ti syndromi i to trial
    ''' </summary>
    Public Sub SubscriptionAlert(ByVal frmParent As Form, ByVal ForceShowSubsrcriptionAlert As Boolean)
        ' ForceShowSubsrcriptionAlert bypasses the stored opt-out; without it, the
        ' DoNotShowSubsrcriptionAlert setting suppresses every licence branch below.
        Dim bln_DoNotShowSub As Boolean = Not ForceShowSubsrcriptionAlert AndAlso PubObjNINI.Configs("Settings").GetBoolean("DoNotShowSubsrcriptionAlert", False)
        ' The warning window in days, 20 by default.
        Dim int_SubscriptionAlertDaysBefore = PubObjNINI.Configs("Settings").GetInt("SubscriptionAlertDaysBefore", 20)

        Dim info As New AlertInfo("", "")
        info.Caption = rm.GetString("SUBSCRIPTION_REMINDER_TITLE")
        info.Image = CType(rm.GetObject("history_light_a_32_h"), System.Drawing.Image)

        Dim alertControl As New AlertControl
        alertControl.AutoHeight = True
        alertControl.FormLocation = AlertFormLocation.BottomRight
        ' AutoFormDelay is in milliseconds, so the alert stays 30 seconds.
        alertControl.AutoFormDelay = 30000

        Dim button As New AlertButton
        ' A check-style "do not show again" button; its Name routes the press in
        ' alertControl_ButtonDownChanged.
        button.Style = AlertButtonStyle.CheckButton
        button.Hint = rm.GetString("DO_NOT_SHOW_AGAIN")
        button.Name = "TrialAndSubsrcriptionAlert"
        button.Image = CType(rm.GetObject("history_light_b_16"), System.Drawing.Image)
        alertControl.Buttons.Add(button)
        ' The three handlers are shared with ShowNewVersionAlert and tell alerts apart by Info.Tag
        ' or by button Name.
        AddHandler alertControl.ButtonDownChanged, AddressOf alertControl_ButtonDownChanged
        AddHandler alertControl.AlertClick, AddressOf alertControl_AlertClick
        AddHandler alertControl.BeforeFormShow, AddressOf alertControl_BeforeShow
        ' Only one licence branch runs, tested in the order trial, subscription, registered. The
        ' control is built before these tests, so on the opt-out path it is created but never
        ' shown.
        If PubLicense.isTrial Then 'An einai trial
            If bln_DoNotShowSub Then Exit Sub
            ' Days is the whole-day part of Liksi minus now, truncated toward zero: 5.9 days left
            ' gives 5, and half a day past expiry gives 0, not -1.
            Dim IntDaysDiff As Integer = PubLicense.Liksi.Subtract(Now).Days
            ' Shown only while 0 <= days < threshold. With the default 20, 19 days left shows the
            ' alert, 20 does not, and a past expiry of -1 or less does not either.
            If IntDaysDiff < int_SubscriptionAlertDaysBefore And IntDaysDiff > -1 Then
                info.Tag = "Trial"
                info.Text = String.Format(rm.GetString("SUBSCRIPTION_ALERT_TRIAL"), IntDaysDiff, PubAppName)
                info.Caption = rm.GetString("SUBSCRIPTION_ALERT_TRIAL_HEADER")
                alertControl.Show(PubFrmMain, info)
            End If
        ElseIf PubLicense.isSubscriptionVersion Then
            If bln_DoNotShowSub Then Exit Sub
            Dim IntDaysDiff As Integer = PubLicense.Liksi.Subtract(Now).Days
            info.Tag = "RegisteredSubscription"
            Dim subsrcriptionString As String = "{0}" & vbCrLf & vbCrLf & "{1}"
            ' The updates paragraph formats SUBSCRIPTION_WILL_EXPIRE_UPDATES with the
            ' USE_APPLICATION phrase and the app name; the registered branch passes an empty
            ' string there instead.
            Dim Updates As String = String.Format(rm.GetString("SUBSCRIPTION_WILL_EXPIRE_UPDATES"), String.Format(rm.GetString("USE_APPLICATION") & " ", PubAppName))
            If IntDaysDiff < int_SubscriptionAlertDaysBefore And IntDaysDiff > -1 Then
                Dim SabscriptionRemain As String = String.Format(rm.GetString("SUBSCRIPTION_WILL_EXPIRE"), IntDaysDiff.ToString, PubAppName)
                info.Text = String.Format(subsrcriptionString, SabscriptionRemain, Updates)
                alertControl.Show(PubFrmMain, info)
            End If

        ElseIf PubLicense.isRegistered_ Then
            If bln_DoNotShowSub Then Exit Sub
            Dim IntDaysDiff As Integer = PubLicense.Liksi.Subtract(Now).Days
            info.Tag = "RegisteredFlashDisk"
            ' Registered licences get three paragraphs: the remaining-time or expired text, the
            ' extra-features text and the updates text.
            Dim subsrcriptionString As String = "{0}" & vbCrLf & vbCrLf & "{1}" & vbCrLf & vbCrLf & "{2}"
            Dim Updates As String = String.Format(rm.GetString("SUBSCRIPTION_WILL_EXPIRE_UPDATES"), "")
            'To alert liksis den emfanizetai an einai hdh kleidomeni h efarmogi
            If IntDaysDiff < int_SubscriptionAlertDaysBefore And IntDaysDiff > -1 AndAlso Not PubLicense.isLocked Then
                Dim SabscriptionRemain As String = String.Format(rm.GetString("SUBSCRIPTION_WILL_EXPIRE"), IntDaysDiff.ToString, PubAppName)
                info.Text = String.Format(subsrcriptionString, SabscriptionRemain, rm.GetString("SUBSCRIPTION_WILL_EXPIRE_EXTRA_FEATURES"), Updates)
                alertControl.Show(PubFrmMain, info)
            ElseIf IntDaysDiff < 0 OrElse PubLicense.isLocked Then
                Dim subscriptExpired As String = String.Format(rm.GetString("SUBSCRIPTION_EXPIRED"), PubAppName)
                info.Text = String.Format(subsrcriptionString, subscriptExpired, rm.GetString("SUBSCRIPTION_WILL_EXPIRE_EXTRA_FEATURES"), Updates)
                alertControl.Show(PubFrmMain, info)
                'Kleidwnei to license an den einai hdh kleidomeno
                If Not PubLicense.isLocked Then PubLicense.LockLicense()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns at once without a parent, but the alert itself is shown over PubFrmMain. It uses tag
    ''' UpdateAvailable and no AutoHeight, so alertControl_BeforeShow's fixed size for that tag
    ''' decides its height.
    ''' </summary>
    Public Sub ShowNewVersionAlert(ByVal frmParent As Form)
        If frmParent Is Nothing Then Exit Sub
        Dim bln_DoNotShowSub = PubObjNINI.Configs("Settings").GetBoolean("DoNotShowSubsrcriptionAlert", False)

        Dim info As New AlertInfo("", "")
        info.Caption = rm.GetString("ALERT_UPDATE_AVAILABLE")
        info.Image = CType(rm.GetObject("history_light_a_32_h"), System.Drawing.Image)
        info.Tag = "UpdateAvailable"
        info.Text = rm.GetString("ALERT_UPDATE_AVAILABLE_CLICK_HERE")

        Dim alertControl As New AlertControl
        alertControl.FormLocation = AlertFormLocation.BottomRight
        alertControl.AutoFormDelay = 30000

        Dim button As New AlertButton
        button.Style = AlertButtonStyle.CheckButton
        button.Hint = rm.GetString("DO_NOT_SHOW_AGAIN")
        button.Name = "CheckNewVersionAlertBtn"
        button.Image = CType(rm.GetObject("history_light_b_16"), System.Drawing.Image)
        alertControl.Buttons.Add(button)
        AddHandler alertControl.ButtonDownChanged, AddressOf alertControl_ButtonDownChanged
        AddHandler alertControl.AlertClick, AddressOf alertControl_AlertClick
        AddHandler alertControl.BeforeFormShow, AddressOf alertControl_BeforeShow

        alertControl.Show(PubFrmMain, info)
    End Sub

    Public Sub alertControl_ButtonDownChanged(ByVal sender As Object, ByVal e As AlertButtonDownChangedEventArgs)
        Select Case e.Button.Name
            Case "TrialAndSubsrcriptionAlert"
                ' The check button's Down state becomes the opt-out flag, so unpressing it
                ' re-enables the alerts.
                PubObjNINI.Configs("Settings").[Set]("DoNotShowSubsrcriptionAlert", e.Button.Down)
                e.AlertForm.Close()
            Case "CheckNewVersionAlertBtn"
                ' The update alert's button resets UpdateCheckCount to 0 instead of setting an
                ' opt-out flag.
                PubObjNINI.Configs("Settings").[Set]("UpdateCheckCount", 0)
                e.AlertForm.Close()
        End Select
    End Sub

    Public Sub alertControl_AlertClick(ByVal sender As Object, ByVal e As AlertClickEventArgs)
        Try
            ' Info.Tag picks the action. The three licence tags open a web page in the default
            ' browser through Process.Start, passing the UI culture name as the lang query value.
            ' UpdateAvailable runs CheckForUpdate as a modeless child of PubFrmMain with the
            ' pending-update test on. Errors are shown and leave the alert open.
            Dim alertTag As String = e.Info.Tag.ToString()
            If alertTag = "RegisteredFlashDisk" Then
                'apofasizei an einai topiki i client-server
                If Not IsClientServerDatabase() Then
                    Process.Start("http://www.vendor.example/custom/subscription-flash-redirect.php?lang=" & My.Application.UICulture.Name)
                Else
                    Process.Start("http://www.vendor.example/custom/subscription-clientserver-redirect.php?lang=" & My.Application.UICulture.Name)
                End If
            ElseIf alertTag = "RegisteredSubscription" Then
                Process.Start("http://www.vendor.example/custom/subscription-redirect.php?lang=" & My.Application.UICulture.Name)
            ElseIf alertTag = "Trial" Then
                Process.Start("http://www.vendor.example/custom/buy-redirect.php?lang=" & My.Application.UICulture.Name)
            ElseIf alertTag = "UpdateAvailable" Then
                If Not PubFrmMain Is Nothing Then CheckForUpdate(False, PubFrmMain, True, False)
            End If
            e.AlertForm.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
        End Try
    End Sub

    Public Sub alertControl_BeforeShow(ByVal sender As Object, ByVal e As AlertFormEventArgs)
        ' Fixed sizes per tag: 350x170 for the registered and subscription alerts, 350x140 for
        ' trial and 350x100 for the update alert. Any other tag keeps the default size.
        Dim alertTag As String = e.AlertForm.Info.Tag.ToString()
        'Alert gia registered version
        If alertTag = "RegisteredFlashDisk" OrElse alertTag = "RegisteredSubscription" Then
            e.AlertForm.Size = New Size(350, 170)
            'Alert gia trial version
        ElseIf alertTag = "Trial" Then
            e.AlertForm.Size = New Size(350, 140)
            'Alert gia new Version
        ElseIf alertTag = "UpdateAvailable" Then
            e.AlertForm.Size = New Size(350, 100)
        End If
    End Sub

    ''' <summary>
    ''' Kanei to backup tis vasis se zip arxeio
    ''' </summary>
    Public Sub DoBackup(ByVal DestinationFile As String, ByRef ProgressBar As System.Windows.Forms.ProgressBar, ByRef CdZipNET As CDZipNET, ByVal ShowSuccessMsgBox As Boolean)
        'Dhmiourgw to DataVersion arxeio ston katalogo ths vasis
        Dim StrVersionFileName As String = My.Computer.FileSystem.CombinePath(PubDatabasePath, "DataVersion.txt")
        ' DataVersion.txt records the running app version in the database folder and goes into the
        ' zip, so the archive carries the version that produced it.
        My.Computer.FileSystem.WriteAllText(StrVersionFileName, My.Application.Info.Version.ToString, False, System.Text.Encoding.UTF8)
        'Prepei na dimiourgisw to temp
        Dim FileInfo As FileInfo

        ' BackupFbkDrive "Local" puts the temporary .fbk in the database folder; any other value,
        ' including the default "HardDisk", puts it in the all-users application data folder.
        If PubObjNINI.Configs("Database").GetString("BackupFbkDrive", "HardDisk") = "Local" Then
            FileInfo = New FileInfo(My.Computer.FileSystem.CombinePath(PubDatabasePath, "Database.fbk"))
        Else
            FileInfo = New FileInfo(My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, "Database.fbk"))
        End If
        ' The database is first backed up into that .fbk, and the zip is built from it.
        PubObjDB.DBFace.BackupDatabase(PubObjDB, FileInfo)
        ' An existing destination is deleted so the archive is created fresh rather than added to.
        If File.Exists(DestinationFile) Then My.Computer.FileSystem.DeleteFile(DestinationFile)

        Cursor.Current = Cursors.WaitCursor   ' cursor to 'Wait'
        'Ftiaxe to backup zip file
        CdZipNET.ExcludeFollowingFlag = True
        ' ItemList is a single string of space-separated, double-quoted paths; the quotes keep
        ' paths with spaces intact. It lists the .fbk, DataVersion.txt, both Eortologio xml files
        ' and Settings.xml.
        CdZipNET.ItemList = """" & FileInfo.FullName & """ """ & Path.Combine(PubDatabasePath, "DataVersion.txt") & _
                            """ """ & Path.Combine(PubDatabasePath, "Eortologio.el.xml") & """ """ & _
                            Path.Combine(PubDatabasePath, "Eortologio.en.xml") & """ """ & Path.Combine(PubDatabasePath, "Settings.xml") & """"
        CdZipNET.ZIPFile = DestinationFile
        ' Highest compression (9), with directory names dropped so every entry sits at the archive
        ' root.
        CdZipNET.CompressionFactor = 9
        CdZipNET.NoDirectoryNamesFlag = True
        CdZipNET.LargeZIPFilesFlag = True
        CdZipNET.MajorStatusFlag = True
        CdZipNET.MessageCallbackFlag = True

        ProgressBar.Value = 0

        ' Assigning ActionDZ performs the add; ErrorCode is read only after it returns.
        CdZipNET.ActionDZ = CDZipNET.DZACTION.ADDALL                    ' do the ADD

        If CdZipNET.ErrorCode = CDZipNET.ZIPRESPONSE.ZR_OK Then
            If ShowSuccessMsgBox Then MessageBox.Show(rm.GetString("BACKUP_SUCCESS"), rm.GetString("BACKUP"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' A failure is reported with the numeric ErrorCode in a message box; no exception is
            ' raised.
            MessageBox.Show(rm.GetString("BACKUP_FAILED") & vbNewLine & rm.GetString("ERROR_CODE") & CStr(CdZipNET.ErrorCode), rm.GetString("BACKUP"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' The temporary .fbk is deleted whether the zip succeeded or not.
        FileInfo.Delete()

        ProgressBar.Value = 0
    End Sub

    Public Sub ShowFrmAboutDialog()
        ' A single shared instance is filled and shown modally; an existing instance is only
        ' activated.
        If PubFrmAbout Is Nothing Then
            PubFrmAbout = New frmAbout
            PubFrmAbout.StartPosition = FormStartPosition.CenterScreen
            PubFrmAbout.FillFormFields()
            PubFrmAbout.ShowDialog()
        Else
            PubFrmAbout.Activate()
        End If
    End Sub

    ''' <summary>
    ''' stelnei ton xrhsth sti selida gia na ginei syndromitis
    ''' </summary>
    Public Sub DoSubscriptionRedirect()
        If PubLicense.isRegistered_ Then
            'apofasizei an einai topiki i client-server
            If Not IsClientServerDatabase() Then
                Process.Start("http://www.vendor.example/custom/subscription-flash-redirect.php?lang=" & My.Application.UICulture.Name)
            Else
                Process.Start("http://www.vendor.example/custom/subscription-clientserver-redirect.php?lang=" & My.Application.UICulture.Name)
            End If
        ElseIf PubLicense.isSubscriptionVersion Then
            Process.Start("http://www.vendor.example/custom/subscription-redirect.php?lang=" & My.Application.UICulture.Name)
        End If
    End Sub

    ''' <summary>
    ''' Loads up an instance of Proteinomeno and applies preselection
    ''' of same person.
    ''' </summary>
    ''' <param name="Asthenis">The patient to preselect</param>
    Public Sub ShowFrmProteinomenoSxedioTherapeias(ByVal Asthenis As cAsthenis, ByVal AltTreatDescription As String)
        ' Always creates a new MDI child. Init runs after Show, and DoEvents lets the form finish
        ' drawing before the preselection. A given cAsthenis is assigned through
        ' EpilegmenosAsthenis with Source.External; without one, the selection click handler runs
        ' so the user picks.
        Cursor.Current = Cursors.WaitCursor

        ' start new instance of frmProteinomenoSxedio..
        Dim frmProteinomeno As New frmReportProteinomenoSxedioTherapeias
        frmProteinomeno.SelectedAltTreatDescription = AltTreatDescription
        frmProteinomeno.MdiParent = PubFrmMain
        frmProteinomeno.StartPosition = FormStartPosition.CenterScreen
        frmProteinomeno.Show()
        frmProteinomeno.Init()
        Application.DoEvents()

        ' apply preselection patient
        If Not Asthenis Is Nothing Then
            frmProteinomeno.EpilegmenosAsthenis(Source.External) = Asthenis
        Else
            frmProteinomeno.txtProepilegmenosAsthenisClick()
        End If
    End Sub

#Region "GridLayouts"
    Public Sub LoadGridLayout(ByVal GridView As DevExpress.XtraGrid.Views.Grid.GridView)
        ' Does nothing before the settings object exists or when no layout is stored. The key is
        ' "<GridControl name>_<view name>", the same one SaveGridLayout writes.
        If PubObjNINI Is Nothing Then Exit Sub
        Dim LayoutName = String.Format("{0}_{1}", GridView.GridControl.Name, GridView.Name)
        Dim StrLayout = PubObjNINI.Configs("Settings").GetString(LayoutName, "")
        If StrLayout <> "" Then
            Dim xmlMemStream = New MemoryStream
            Dim xmlWriter = New StreamWriter(xmlMemStream)
            ' AutoFlush pushes the written text into the memory stream at once; without it the
            ' stream could still be empty when rewound.
            xmlWriter.AutoFlush = True
            xmlWriter.Write(StrLayout)
            ' Rewinding makes RestoreLayoutFromStream read the layout from its first byte.
            xmlMemStream.Position = 0
            GridView.RestoreLayoutFromStream(xmlMemStream)
        End If
    End Sub

    Public Sub SaveGridLayout(ByVal GridView As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim xmlMemStream As New MemoryStream
        GridView.SaveLayoutToStream(xmlMemStream)
        Dim xmlReader As New StreamReader(xmlMemStream)
        ' The layout XML is stored as one string in Settings. The stream must be rewound after
        ' saving, or ReadToEnd would start at the end and return an empty string.
        xmlMemStream.Position = 0
        PubObjNINI.Configs("Settings").[Set](String.Format("{0}_{1}", GridView.GridControl.Name, GridView.Name), xmlReader.ReadToEnd)
    End Sub
#End Region

#Region "Forms : AddNewPatient, LoadPatient"
    ''' <summary>
    ''' anoigei ti forma frmAsthenis adeia gia na grapsw kainourgio astheni
    ''' </summary>
    ''' <param name="AsModalWindow">If the patient form should be shown as modal window</param>
    ''' <param name="ReturnPatient">If not null the caller gets the newly created patient</param>
    Public Sub AddNewPatient(Optional ByVal AsModalWindow As Boolean = False, Optional ByVal ReturnPatient As IEpilogiAstheni = Nothing)
        ' CheckRandevouTimer is disabled while the form is built and shown, and Finally re-enables
        ' it even on error. For a modal window it comes back only after the dialog closes, because
        ' ShowDialog blocks.
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim frm As New frmAsthenis
            PubFrmMain.CheckRandevouTimer.Enabled = False
            frm.StartPosition = FormStartPosition.CenterScreen

            ' The combo data is loaded before InitControlValues sets the starting values.
            frm.LoadCboAsfalistikaTameia()
            frm.InitControlValues()
            frm.NewRecord = True
            ' When given, CallerReturnPatient is how the caller receives the newly created record.
            If Not ReturnPatient Is Nothing Then frm.CallerReturnPatient = ReturnPatient
            If AsModalWindow Then
                frm.ShowDialog()
            Else
                frm.MdiParent = PubFrmMain
                frm.Show()
            End If
            frm.LookUpEponimo.Focus()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
        Finally
            Cursor.Current = Cursors.Default
            PubFrmMain.CheckRandevouTimer.Enabled = True
        End Try
    End Sub


    ''' <summary>
    ''' vriskei an i forma me to Astheni auto einai hdh anoixti tote kanei apla focus
    ''' alliws to fortwnei
    ''' </summary>
    ''' <param name="IDAstheni">To ID tou patient pou theloume na fortosoume</param>
    ''' <param name="SteFocusIdLoaded">An einai hdh anoixtos o patient tote kanei focus</param>
    Public Sub LoadPatient(ByVal IDAstheni As String, ByVal SteFocusIdLoaded As Boolean, Optional ByVal AsModalWindow As Boolean = False, Optional ByVal ReturnPatient As IEpilogiAstheni = Nothing)
        ' If a form for this ID is already in PubFormsCollection, the lookup activates it and
        ' nothing else happens; the modal and ReturnPatient options then have no effect.
        Dim frmFrmAsthenis As frmAsthenis
        Try
            Cursor.Current = Cursors.WaitCursor
            PubFrmMain.CheckRandevouTimer.Enabled = False
            If Not IsfrmAsthenisLoaded(IDAstheni, True) Then
                frmFrmAsthenis = New frmAsthenis
                frmFrmAsthenis.StartPosition = FormStartPosition.CenterScreen
                frmFrmAsthenis.NewRecord = False
                If Not ReturnPatient Is Nothing Then frmFrmAsthenis.CallerReturnPatient = ReturnPatient
                frmFrmAsthenis.LoadCboAsfalistikaTameia()
                ' Data is loaded before the form is shown, so a failure while loading leaves no
                ' visible form.
                frmFrmAsthenis.LoadPatient(IDAstheni)

                If AsModalWindow Then
                    frmFrmAsthenis.ShowDialog()

                Else
                    frmFrmAsthenis.MdiParent = PubFrmMain
                    frmFrmAsthenis.Show()
                End If

            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
            If Not frmFrmAsthenis Is Nothing Then
                ' The failed form is removed from PubFormsCollection and disposed, so
                ' IsfrmAsthenisLoaded will not later find a dead instance for this ID.
                PubFormsCollection.Remove(frmFrmAsthenis)
                frmFrmAsthenis.Dispose()
            End If
        Finally
            Cursor.Current = Cursors.Default
            PubFrmMain.CheckRandevouTimer.Enabled = True
        End Try
    End Sub

    Public Sub CreateInvoice(ByVal CallerForm As System.Windows.Forms.Form, ByRef PatientID As Integer?)
        ' With a locked licence the subscription alert is forced past any opt-out, a beep sounds,
        ' and no invoice form opens.
        If PubLicense.isLocked Then
            SubscriptionAlert(PubFrmMain, True)
            Beep()
        Else
            Dim frmInvoice As frmInvoice = New frmInvoice
            ' PatientID is nullable and passed by reference into InitAsNewRecord.
            frmInvoice.CtlInvoice.InitAsNewRecord(PatientID)
            frmInvoice.StartPosition = FormStartPosition.CenterScreen
            frmInvoice.ShowDialog()
        End If
    End Sub
    Public Sub LoadInvoice(ByVal CallerForm As System.Windows.Forms.Form, ByVal InvoiceID As Integer)
        ' Unlike CreateInvoice, there is no licence check here; a new modal invoice form opens on
        ' the existing record.
        Dim frmInvoice As frmInvoice = New frmInvoice
        frmInvoice.CtlInvoice.InitAsExistingRecord(InvoiceID)
        frmInvoice.StartPosition = FormStartPosition.CenterScreen
        frmInvoice.ShowDialog()
    End Sub

#End Region

#Region "User Info"

    ''' <summary>
    ''' Anoigei tin forma gia neo provider
    ''' </summary>
    ''' <param name="CallerForm"></param>
    ''' <param name="NotInAppointment"></param>
    Public Sub AddNewProvider2(ByVal CallerForm As System.Windows.Forms.Form, Optional ByVal NotInAppointment As Boolean = False)
        ' Administrators only; others get NO_PERMISSION and no form.
        If Not PubActiveUserRole.IsAdministrator Then
            MessageBox.Show(rm.GetString("NO_PERMISSION"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmUserInfo = New frmUserInfo
        Dim objProvider = New cProvider
        objProvider.objDB = PubObjDB

        frmUserInfo.StartPosition = FormStartPosition.CenterScreen
        frmUserInfo.CtlUserInfo.objProvider = objProvider
        frmUserInfo.CtlUserInfo.CallerForm = CallerForm
        frmUserInfo.CtlUserInfo.InitControls()
        frmUserInfo.CtlUserInfo.chNotInAppointment.Checked = NotInAppointment
        ' The control is marked as a new record and flagged as saved before display.
        frmUserInfo.CtlUserInfo.NewRecord = True
        frmUserInfo.CtlUserInfo.mblnDataSaved = True
        frmUserInfo.ShowDialog()
    End Sub
    ''' <summary>
    ''' Load user info forma ana provider
    ''' </summary>
    ''' <param name="CallerForm"></param>
    ''' <param name="UserID">To ID tou xristi pou tha kanei load</param>
    Public Sub ShowUserInfo(ByVal CallerForm As System.Windows.Forms.Form, ByVal UserID As String)
        Try
            ' Non-administrators may open only their own record: UserID is converted with CInt and
            ' compared with PubActiveProvider.ID. A non-numeric UserID throws here and is reported
            ' by the Catch.
            If Not PubActiveUserRole.IsAdministrator AndAlso Not PubActiveProvider.ID = CInt(UserID) Then
                MessageBox.Show(rm.GetString("NO_PERMISSION"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor
            Dim mfrmUserInfo As New frmUserInfo
            Dim objProvider As New cProvider
            objProvider.objDB = PubObjDB
            objProvider.LoadObjectWithData(UserID)
            mfrmUserInfo.StartPosition = FormStartPosition.CenterScreen
            ' Controls are initialised first. The loaded provider and caller are assigned before
            ' FillFormWithObjectData copies the provider into the controls, and DataSaved True
            ' then marks that loaded state.
            mfrmUserInfo.CtlUserInfo.InitControls()
            mfrmUserInfo.CtlUserInfo.NewRecord = False
            mfrmUserInfo.CtlUserInfo.objProvider = objProvider
            mfrmUserInfo.CtlUserInfo.CallerForm = CallerForm
            mfrmUserInfo.CtlUserInfo.FillFormWithObjectData()
            mfrmUserInfo.CtlUserInfo.DataSaved = True
            mfrmUserInfo.ShowDialog()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Emfanizei to parathiro sfalmatos me to minima
    ''' kai tis leptomereies tou error
    ''' </summary>
    ''' <param name="WindowTitle">O titlos pou tha exei to Window pou tha anoiksi</param>
    ''' <param name="Message">To minima pou tha emfanistei</param>
    ''' <param name="ErrorDetails">Ta details tou error</param>
    Public Sub ShowError(ByVal WindowTitle As String, ByVal Message As String, ByVal ErrorDetails As String)
        ' A modal frmError showing the given title, message and details, for example an
        ' exception's ToString.
        Dim m_frmError As New frmError

        m_frmError.Text = WindowTitle 'sets the frmError title 
        m_frmError.lblMessage.Text = Message
        m_frmError.txtErrorDetails.Text = ErrorDetails
        m_frmError.StartPosition = FormStartPosition.CenterParent

        m_frmError.ShowDialog()
    End Sub

#End Region

#Region "General Lists : Lists form type modEnums.ListType"

    ''' <summary>
    ''' First show of appointment labels list
    ''' </summary>
    ''' <param name="ParentForm">Parent Window</param>
    Public Sub LoadListAppointmentLabels(ByVal ParentForm As Form)
        Cursor.Current = Cursors.WaitCursor
        ' Same single-instance pattern: created and initialised on the first call, activated
        ' afterwards.
        If PubFrmLstAppointmentLabels Is Nothing Then
            PubFrmLstAppointmentLabels = New frmListAppointmentLabels
            PubFrmLstAppointmentLabels.MdiParent = ParentForm
            PubFrmLstAppointmentLabels.StartPosition = FormStartPosition.CenterScreen
            PubFrmLstAppointmentLabels.Show()
            Cursor.Current = Cursors.WaitCursor
            PubFrmLstAppointmentLabels.CtlListAppointmentLabels.InitControl()
        Else
            PubFrmLstAppointmentLabels.Activate()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' First show of contacts list
    ''' </summary>
    ''' <param name="ParentForm">Parent Window</param>
    Public Sub LoadListContacts(ByVal ParentForm As Form)
        Cursor.Current = Cursors.WaitCursor
        ' Same single-instance pattern as the appointment labels list.
        If PubfrmListContacts Is Nothing Then
            PubfrmListContacts = New frmListContacts()
            PubfrmListContacts.MdiParent = ParentForm
            PubfrmListContacts.StartPosition = FormStartPosition.CenterScreen
            PubfrmListContacts.Show()
            Cursor.Current = Cursors.WaitCursor
            PubfrmListContacts.CtlListContacts.InitControl()
        Else
            PubfrmListContacts.Activate()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub LoadEsodaEksoda(ByVal ParentForm As Form)
        Cursor.Current = Cursors.WaitCursor
        ' Unlike the other list loaders, no InitControl call follows Show.
        If PubfrmEsodaEksoda Is Nothing Then
            PubfrmEsodaEksoda = New frmEsodaEksoda()
            PubfrmEsodaEksoda.MdiParent = ParentForm
            PubfrmEsodaEksoda.StartPosition = FormStartPosition.CenterScreen
            PubfrmEsodaEksoda.Show()
            Cursor.Current = Cursors.WaitCursor
        Else
            PubfrmEsodaEksoda.Activate()
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' First show of treatment categories list
    ''' </summary>
    ''' <param name="ParentForm">Parent Window</param>
    Public Sub LoadListTreatmentCategories(ByVal ParentForm As Form)
        ' Exceptions are rethrown to the caller; Finally resets the cursor either way.
        Try
            Cursor.Current = Cursors.WaitCursor
            If PubFrmLstTreatmentCategories Is Nothing Then
                PubFrmLstTreatmentCategories = New frmListTreatmentCategories()
                PubFrmLstTreatmentCategories.MdiParent = ParentForm
                PubFrmLstTreatmentCategories.StartPosition = FormStartPosition.CenterScreen
                PubFrmLstTreatmentCategories.Show()
                Cursor.Current = Cursors.WaitCursor
                PubFrmLstTreatmentCategories.CtlTreatmentCategories1.InitControl()
            Else
                PubFrmLstTreatmentCategories.Activate()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' First show of treatments list
    ''' </summary>
    ''' <param name="ParentForm">Parent Window</param>
    Public Sub LoadListTreatmentWorks(ByVal ParentForm As Form)
        Try
            Cursor.Current = Cursors.WaitCursor
            If PubFrmLstTreatmentWorks Is Nothing Then
                PubFrmLstTreatmentWorks = New frmListTreatmentWorks
                PubFrmLstTreatmentWorks.MdiParent = ParentForm
                PubFrmLstTreatmentWorks.StartPosition = FormStartPosition.CenterScreen
                ' TreatmentWorkList mode, as opposed to TreatmentWorkSelector in the selector
                ' loader below.
                PubFrmLstTreatmentWorks.FormListType = modEnums.ListType.TreatmentWorkList
                PubFrmLstTreatmentWorks.Show()
            Else
                PubFrmLstTreatmentWorks.Activate()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fortwnei th lista twn treatments gia na epilexete ena 
    ''' </summary>
    Public Sub LoadListTreatmentWorksSelector(ByVal ParentForm As Form, ByVal caller As MainWrk.IEpilogiApoLista(Of MainWrk.cTreatmentWork))
        ' Unlike LoadListTreatmentWorks, this creates a new modal form on every call and leaves
        ' PubFrmLstTreatmentWorks alone; the user's choice goes back through ICaller.
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim frmTreatmentWorks = New frmListTreatmentWorks
            frmTreatmentWorks.StartPosition = FormStartPosition.CenterScreen
            frmTreatmentWorks.FormListType = modEnums.ListType.TreatmentWorkSelector
            frmTreatmentWorks.ICaller = caller
            frmTreatmentWorks.ShowDialog()
        Catch ex As Exception
            Throw ex
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Grid Validation"
    

    ''' <summary>
    ''' vriskei se poio column iparxi error kai tou kanei focus.
    ''' An dothei column kanei focus se auto, alliws vriskei
    ''' to prwto column opou iparxei error k tou kanei focus
    ''' </summary>
    ''' <param name="oGridView">To Grid apo to opoio pairnei ta 
    ''' columns kai to focus</param>
    ''' <param name="focusedColumn">An einai dothi tote kanei focus
    ''' se auto to column</param>
    Public Sub SetFocusOnColumnError(ByVal oGridView As GridView, Optional ByVal focusedColumn As DevExpress.XtraGrid.Columns.GridColumn = Nothing)
        ' A given column is focused and its editor opened directly, without checking it for an
        ' error. Otherwise columns are scanned in collection order, and the first with a non-empty
        ' GetColumnError gets focus; if none has an error, nothing changes.
        If focusedColumn IsNot Nothing Then
            oGridView.FocusedColumn = focusedColumn
            oGridView.ShowEditor()
        Else
            For Each colView As DevExpress.XtraGrid.Columns.GridColumn In oGridView.Columns
                If oGridView.GetColumnError(colView) <> "" Then 'an iparxei error
                    oGridView.FocusedColumn = colView 'setare focus
                    oGridView.ShowEditor()
                    Exit For
                End If
            Next
        End If
    End Sub

#End Region

#Region "Group functions"
    ''' <summary>
    ''' Enonei to provider kai to Operatory
    ''' P.x Σ/ΑΚ
    ''' </summary>
    ''' <returns>string</returns>
    Public Function GetProvAndOperAbbrString(ByRef ProviderAbbreviation As Object, ByRef OperatoryAbbreviation As Object) As String
        ' When both values are present (not Nothing and not DBNull), "Σ" and "ΑΚ" give "Σ/ΑΚ". If
        ' one is missing, the other is returned alone, so "Σ" with DBNull gives "Σ". When both are
        ' missing the result is an empty string.
        If Not ProviderAbbreviation Is Nothing AndAlso Not OperatoryAbbreviation Is Nothing AndAlso _
            ProviderAbbreviation IsNot DBNull.Value AndAlso OperatoryAbbreviation IsNot DBNull.Value Then
            Return String.Format("{0}/{1}", ProviderAbbreviation, OperatoryAbbreviation)
        Else
            Return GenLib.modShared.ConvertDBNull(Of String)(ProviderAbbreviation, "") & GenLib.modShared.ConvertDBNull(Of String)(OperatoryAbbreviation, "")
        End If
    End Function

#End Region

#Region "Get Scrollbars"
    Public Function GetXtraGirdVScrollBar(ByRef grid As DevExpress.XtraGrid.GridControl) As DevExpress.XtraEditors.VScrollBar
        ' Returns the first VScrollBar among the grid's direct child controls, or Nothing when
        ' there is none.
        For Each c As Control In grid.Controls
            If TypeOf c Is DevExpress.XtraEditors.VScrollBar Then
                Return TryCast(c, DevExpress.XtraEditors.VScrollBar)
            End If
        Next
        Return Nothing
    End Function

    Public Function GetPivotGirdVScrollBar(ByRef grid As DevExpress.XtraPivotGrid.PivotGridControl) As DevExpress.XtraEditors.VScrollBar
        ' Same search as GetXtraGirdVScrollBar, over a pivot grid's child controls.
        For Each c As Control In grid.Controls
            If TypeOf c Is DevExpress.XtraEditors.VScrollBar Then
                Return TryCast(c, DevExpress.XtraEditors.VScrollBar)
            End If
        Next
        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' diavazei apo to settings file to DatabaseLocation kai epistrefei true an i vasi den einai topiki
    ''' </summary>
    Public Function IsClientServerDatabase() As Boolean
        ' Any DatabaseLocation other than "local" counts as client-server; a missing key defaults
        ' to local.
        Return PubObjNINI.Configs("Database").GetString("DatabaseLocation", "local") <> "local"
    End Function

    ''' <summary>
    ''' Kanei elegxo gia to ama einai kenh mia column apo ena Grid
    ''' </summary>
    ''' <param name="view">To grid pou exei ta stoixeia</param>
    ''' <param name="RowHandle">To index tou row pou tha kanei elegxo</param>
    ''' <param name="col">H stili pou tha kanei elegxo an einai keni</param>
    ''' <returns>True an einai kenh an oxi false</returns>
    Public Function IsGridColumnNullOrEmpty(ByRef view As GridView, ByVal RowHandle As Integer, ByRef col As GridColumn) As Boolean
        ' A cell counts as empty when its value is DBNull or its display text is blank after
        ' trimming. The display text is tested, not the raw value, so the column's formatting
        ' decides.
        If view.GetRowCellValue(RowHandle, col) Is System.DBNull.Value OrElse view.GetRowCellDisplayText(RowHandle, col).Trim = "" Then
            Return True
        End If
        Return False
    End Function

#Region "Workers"

    ''' <summary>
    ''' An i vasi einai se topiko disko prosthetei to FirebirdBackupWorker
    ''' </summary>
    Public Sub AddBackupWorker()
        ' The worker is added only when the connected database file sits on a fixed or removable
        ' drive of this machine.
        If Not IsDatabaseInALocalDrive() Then
            Exit Sub
        End If
        Dim mfileDatabase As IO.FileInfo

        ' The file is PubDatabaseLocation for local setups and DatabaseRemotePath otherwise.
        If PubObjNINI.Configs("Database").GetString("DatabaseLocation", "local") = "local" Then
            'An einai local vasi
            mfileDatabase = New IO.FileInfo(PubDatabaseLocation)
        Else
            'read from settings
            mfileDatabase = New IO.FileInfo(PubObjNINI.Configs("Database").GetString("DatabaseRemotePath", ""))
        End If

        ' The worker receives the file and the PubStrConnectionstring set by CreateDBConnection,
        ' so that call must come first. The interval is 180000.
        Dim bw As New FirebirdBackupWorker(mfileDatabase, PubStrConnectionstring)
        bw.Interval = 180000
        ' Each call adds another worker, while RemoveBackupWorker takes out only the first one it
        ' finds.
        AsyncServiceProvider.Workers.Add(bw)

    End Sub

#Region "Gcal"
    ''' <summary>
    ''' Start or stop google sync workers.
    ''' </summary>
    Public Sub StartOrStopGoogleSyncWorkers(ByVal practiceInfo As cPracticeInfo)
        Try
            ' Nothing happens before AsyncServiceProvider exists.
            If AsyncServiceProvider Is Nothing Then
                Return
            End If
            Dim worker = AsyncServiceProvider.GetFirstWorker(Of GoogleCalendarSyncWorker)()
            ' Sync runs only with GoogleCalendarSyncFlag set and a non-blank GooglePassword. The
            ' worker is disabled while MultiUserSync is changed, then re-enabled and scheduled for
            ' the next tick. MultiUserSync is True for client-server databases.
            If practiceInfo.GoogleCalendarSyncFlag AndAlso practiceInfo.GooglePassword.Trim <> "" Then
                worker.Disable()
                worker.GCalSync.MultiUserSync = IsClientServerDatabase()
                worker.Enable()
                AsyncServiceProvider.RunOnNextTick(Of GoogleCalendarSyncWorker)()
            Else
                ' Otherwise every GoogleCalendarSyncWorker is disabled.
                AsyncServiceProvider.DisableWorkers(Of GoogleCalendarSyncWorker)()
            End If

            ' The sync button on the open appointments form is then shown or hidden to match the
            ' new worker state.
            If Not PubFrmAsthenisRandevou Is Nothing Then
                SetGoogleCalendarSyncUI(PubFrmAsthenisRandevou.CtlAppointments1)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
        End Try
    End Sub

    Public Sub RemoveBackupWorker()
        Dim bw As Elvovex.Async.Worker = Nothing
        ' The worker is found first and removed after the loop, because removing it from Workers
        ' mid-enumeration would change the collection being walked.
        For Each worker In AsyncServiceProvider.Workers
            If TypeOf worker Is FirebirdBackupWorker Then
                bw = worker : Exit For
            End If
        Next
        If bw IsNot Nothing Then AsyncServiceProvider.Workers.Remove(bw)
    End Sub

#End Region

#End Region

    Public Function IsDatabaseInALocalDrive() As Boolean
        Try
            ' Connection.Database is treated as a file path. It counts as local only when the file
            ' exists, the path is rooted, and its drive is Fixed or Removable. A server alias,
            ' remote path or network drive gives False, and errors are shown and also give False.
            If IO.File.Exists(PubObjDB.Connection.Database) Then
                Dim mfileDatabase = New IO.FileInfo(PubObjDB.Connection.Database)
                If IO.Path.IsPathRooted(mfileDatabase.FullName) Then
                    Dim mDriveInfo = New DriveInfo(mfileDatabase.Directory.Root.Name)
                    If mDriveInfo.DriveType = DriveType.Fixed _
                        Or mDriveInfo.DriveType = DriveType.Removable Then
                        Return True
                    End If
                End If
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Handle Google Calendar Sync exceptions.
    ''' </summary>
    Public Sub HangleGoogleCalendarSyncExceptions(ByVal ex As Exception, ByVal displayErrorMessagebox As Boolean)
        Dim caption As String = ""
        Dim errorDescription As String
        Dim description As String = ""
        errorDescription = rm.GetString("ERROR_GOOGLE_CALENDAR_SYNC")

        ' Classifies by text in ex.ToString, tested in order. Name-resolution or connect failures
        ' mean "check the internet connection". 400 or 401 means the refresh token is missing. A
        ' GoogleApiRequestException mentioning maxResults means the calendar is missing. Anything
        ' else gets the generic caption with the full exception text.
        If ex.ToString.Contains("The remote name could not be resolved") OrElse _
         ex.ToString.Contains("Unable to connect to the remote server") Then
            caption = String.Format("{0}: {1}", errorDescription, rm.GetString("CHECK_INTERNET_CONNECTION"))
            description = rm.GetString("CHECK_INTERNET_CONNECTION")
        ElseIf ex.ToString.Contains("The remote server returned an error: (400) Bad Request") OrElse _
            ex.ToString.Contains("(401) Unauthorized") Then
            caption = String.Format("{0}: {1}", errorDescription, rm.GetString("GOOGLE_REFRESH_TOKEN_NOT_EXIST"))
            description = rm.GetString("GOOGLE_REFRESH_TOKEN_NOT_EXIST")
        ElseIf TypeOf ex Is Google.GoogleApiRequestException AndAlso _
           ex.ToString.Contains("maxResults") Then
            caption = String.Format("{0}: {1}", errorDescription, rm.GetString("CALENDAR_NOT_EXIST"))
            description = rm.GetString("CALENDAR_NOT_EXIST")
        Else
            caption = errorDescription
            description = ex.ToString
        End If

        ' On the open appointments form the sync button turns red, with the category as its
        ' caption and the full exception as its hint, even when no message box is shown.
        If Not PubFrmAsthenisRandevou Is Nothing Then
            PubFrmAsthenisRandevou.CtlAppointments1.BarButtonCalendarSync.Hint = ex.ToString
            PubFrmAsthenisRandevou.CtlAppointments1.BarButtonCalendarSync.Caption = caption
            PubFrmAsthenisRandevou.CtlAppointments1.BarButtonCalendarSync.Appearance.ForeColor = Color.Red
        End If

        ' The box shows only the short description for the known categories and the full exception
        ' text otherwise.
        If displayErrorMessagebox Then MessageBox.Show(description, "Google")
    End Sub


    Public Sub SetGoogleCalendarSyncUI(ByVal ctlApt As ctlAppointments)
        ' The button is visible only when a sync worker exists and is not disabled; otherwise it
        ' is hidden, including before AsyncServiceProvider exists.
        If Not AsyncServiceProvider Is Nothing Then
            Dim worker = AsyncServiceProvider.GetFirstWorker(Of GoogleCalendarSyncWorker)()
            If worker IsNot Nothing AndAlso Not worker.Disabled Then
                ctlApt.BarButtonCalendarSync.Visibility = BarItemVisibility.Always
                Exit Sub
            End If
        End If
        ctlApt.BarButtonCalendarSync.Visibility = BarItemVisibility.Never
    End Sub

#Region "Layout Items"


    ''' <summary>
    ''' Allazei to visible tou ControlItem analoga me
    ''' to Condition pou pernetai
    ''' </summary>
    ''' <param name="ControlItem"></param>
    ''' <param name="VisibleCondition"></param>
    Public Sub SetLayoutItemVisibility(ByVal ControlItem As DevExpress.XtraLayout.LayoutControlItem, ByVal VisibleCondition As Boolean)
        ' True maps to Always and False to Never, so a hidden item also gives up its space in the
        ' layout.
        If VisibleCondition Then
            ControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Else
            ControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End If
    End Sub

#End Region

#Region "enum"

    Public Function HasPermission(ByVal value As Int16, _
                                      ByVal permission As modEnums.Permission) As Boolean
        ' Bit test requiring every bit of permission to be set in value. Example: value 5 (binary
        ' 101) with permission 4 gives 5 And 4 = 4, so True; with permission 2 it gives 0, so
        ' False. A zero permission always yields True.
        Return ((value And permission) = permission)
    End Function

    Public Function HasNoPermission(ByVal value As Int16, _
                                    ByVal permission As modEnums.Permission) As Boolean
        ' Exact negation of HasPermission, so a zero permission always gives False here.
        Return Not HasPermission(value, permission)
    End Function

#End Region

    Public Sub HandleWebException(ByVal e As WebException)
        ' Using disposes the response when done. With no response at all (for example a DNS or
        ' connect failure) a connectivity message with the exception text is shown instead.
        Using response As WebResponse = e.Response
            If response Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show(rm.GetString("OPERATION_COULD_NOT_BE_COMPLETED") & vbNewLine & _
                                rm.GetString("PLEASE_CHECK_FOR_ACTIVE_CONNECTION") & _
                                vbNewLine & vbNewLine & _
                                e.ToString, PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim httpResponse As HttpWebResponse = CType(response, HttpWebResponse)

            Using data As Stream = response.GetResponseStream()
                Using reader = New StreamReader(data)
                    ' The response body is read as text and shown with e.Status. That number is
                    ' the WebExceptionStatus value, not the HTTP status code: a server error reply
                    ' gives ProtocolError, shown as 7.
                    Dim text As String = reader.ReadToEnd()
                    DevExpress.XtraEditors.XtraMessageBox.Show(rm.GetString("OPERATION_COULD_NOT_BE_COMPLETED") & vbNewLine & vbNewLine & _
                    "Status Code: " & CInt(e.Status) & ",     Status Message: " & e.Status.ToString() & vbNewLine & _
                    "Server Response: " & text, PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Using
            End Using
        End Using
    End Sub
End Module
