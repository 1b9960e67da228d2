' Drives the patient record form's tabs, patient-detail helpers, and its appointment, recall and
' charge lists. Switching tabs loads each tab's data the first time through one-time flags, and
' new records are blocked from every tab but the first. The Load* methods clear a bound dataset,
' refill it by patient ID and enable or disable that grid's delete button. Grid double-clicks and
' buttons open recall, appointment or report windows and pass this form in so they can call those
' loaders back. The form registers itself in PubFormsCollection on load and removes itself on
' close.
Imports DevExpress.XtraEditors.Controls
Imports MainWrk.modEnums
Imports MainWrk.cGlobals
Imports EnDecDb
Imports GenLib.modShared
Imports DataWrk
Imports MainWrk
Imports MainWrk.cErrorHandler
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Resources
Imports DevExpress.XtraVerticalGrid.Rows
Imports FirebirdSql.Data.FirebirdClient
Imports DevExpress.XtraScheduler
Imports System.Net.Mail
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Drawing.Imaging

Partial Public Class frmAsthenis
    Inherits System.Windows.Forms.Form
    Implements IRecalls
    Implements IChargesAndPatientTreatment
    Implements IPayments
    Implements ITreatmentWork
    Implements IRandevou


    ''' <summary>
    ''' Asks only when DataSaved is false. Yes lets the close go ahead without saving anything here.
    ''' No sets e.Cancel and keeps the form open. DefaultButton2 makes No the answer if Enter is
    ''' pressed.
    ''' </summary>
    Private Sub frmAsthenis_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim p1 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.YesNo Or _
        MsgBoxStyle.Question Or _
        MsgBoxStyle.DefaultButton2
        If Not DataSaved Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), p1, PubAppName)
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads a tab's data lazily, once per tab, on its first selection, and keeps the save state
    ''' unchanged while it does so.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim blnOldDataSaved As Boolean
        Dim objSerEx As System.Runtime.Serialization.SerializationException
        Dim objEx As Exception

        Try
            ' This flag lets code change the selected tab without triggering any loading.
            If ByPassTabIndexEvent Then Exit Sub
            Cursor.Current = Cursors.WaitCursor

            ' The delete button is shown only while the first tab is selected. This line runs even
            ' for new records, before the early exit below.
            btnDelete.Visible = TabControl1.SelectedIndex = 0

            If NewRecord Then Exit Sub

            ' DataSaved is captured here and restored after the Select. Filling controls on a tab
            ' must not change whether the form counts as unsaved.
            blnOldDataSaved = DataSaved

            Select Case TabControl1.TabPages(TabControl1.SelectedIndex).Name
                Case "TabPage1"

                Case "TabPage2"  'Ραντεβού - Ειδοποιήσησεις

                    ' The appointments/recalls tab loads both lists together. True also refreshes
                    ' the global recall window if it is open.
                    If tabRandevouEidopoiiseis = False Then
                        LoadRecalls(True)
                        LoadRandevou(True)
                        tabRandevouEidopoiiseis = True
                    End If

                Case "TabPage4"  'Λογαριασμοί
                    If Not tabLogariasmoi Then
                        LoadCharges()
                        LoadPayments(True)
                        tabLogariasmoi = True
                    End If

                Case "TabPage6"

                    ' The treatment tab is rebuilt the first time it opens, or again whenever the
                    ' perio designer was modified and the patient shows perio data.
                    If tabPlano = False Or (objTreat.PerioDesigner.Modified And objAsthenis.ShowPerio) Then
                        If (Not objTreat.PerioDesigner.Modified) Or Not tabPlano Then
                            'Διαβάζω από τα config Τις προηγούμενες ρυθμίσεις που υπολόγισα το TreatmentCategory
                            objTreat.SelectedTreatmentCategory = CType(pubObjNINI.Configs("Settings").GetInt(Me.Name & "-" & "SelectedTreatmentCategory", TreatmentCategory.General), TreatmentCategory)
                        Else
                            If NewRecord Then
                                objTreat.PerioDesigner.LoadData()
                            End If
                        End If

                        ' Runs for both the first load and a reload after perio changes. tabPlano
                        ' is set only once this call has finished without throwing.
                        TreatmentInit(True, True)
                        tabPlano = True
                    End If

                Case TabPageEikonesSimeioseis.Name
                    If tabEikones = False Then
                        ' The image control gets this patient as its selection. Its own patient
                        ' bar is hidden because the patient cannot change from here.
                        CtlImageScanAndBrowse1.EpilegmenosAsthenis(Source.Asthenis) = objAsthenis
                        CtlImageScanAndBrowse1.BarSelectedPatient.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                        tabEikones = True
                    End If

            End Select
            DataSaved = blnOldDataSaved

        Catch objSerEx
            ' A serialization failure disables the treatment tab so it is not retried. Any other
            ' exception is only reported.
            pubObjErr.ShowBadError(objSerEx, "")
            TabPage6.Enabled = False
        Catch objEx
            pubObjErr.ShowBadError(objEx, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Sets the display formats for the grid columns. "d" is the short date pattern and "C" is
    ''' currency, both from the current culture. The appointment start and end columns take their
    ''' format string from the resources.
    ''' </summary>
    Private Sub LocalizeControls()

        colChragesTransactionDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        colChragesTransactionDate.DisplayFormat.FormatString = "d"
        colChragesTheValue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        colChragesTheValue.DisplayFormat.FormatString = "C"

        colPaymentsTransactionDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        colPaymentsTransactionDate.DisplayFormat.FormatString = "d"
        colPaymentsTheValue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        colPaymentsTheValue.DisplayFormat.FormatString = "C"

        colAptEnarksi.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        colAptEnarksi.DisplayFormat.FormatString = rm.GetString("APPOINTMENT_DATE_FORMAT")
        colAptLiksi.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        colAptLiksi.DisplayFormat.FormatString = rm.GetString("APPOINTMENT_DATE_FORMAT")   '096

        colRecallsRecallDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        colRecallsRecallDate.DisplayFormat.FormatString = "d"

    End Sub
    ''' <summary>
    ''' Mirror of the Load handler. It stores the window position and removes the form from the
    ''' shared collection it joined on load.
    ''' </summary>
    Private Sub frmAsthenis_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
        PubFormsCollection.Remove(Me)
    End Sub

    ''' <summary>
    ''' Publishes this patient as the globally selected one each time the form gets focus. A patient
    ''' with an empty ID is not yet saved and is skipped.
    ''' </summary>
    Private Sub frmAsthenis_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If objAsthenis.ID <> "" Then
            PubEpilegmenosAsthenis = objAsthenis
        End If

    End Sub

    ''' <summary>
    ''' Restores the saved window position, registers the form in PubFormsCollection and hands the
    ''' patient object to the history control.
    ''' </summary>
    Private Sub frmAsthenis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)

        PubFormsCollection.Add(Me)

        ' Άνοιγμα εικόνας ασθενή
        CtlPicPatient.AcceptOnlyImages = True

        Me.CtlIstorikoAstheni1.Asthenis = Me.objAsthenis
    End Sub

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' το NewRRecord σε αντίθεση με το newPatient refreshάρεται εδώ άρα πρέπει οι διαδικασείς που καλούνται από TabControl1.SelectedIndexChanged
        ' να είναι οι ίδιες
        If NewRecord And e.TabPageIndex > 0 Then
            ' A record that is not saved yet has no ID to load related data by, so any tab past
            ' the first is refused with a message.
            e.Cancel = True
            MessageBox.Show(rm.GetString("SAVE_RECORD_FIRST_P1") & vbCrLf & rm.GetString("SAVE_RECORD_FIRST_P2"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The perio control gets the current patient just before its tab is shown.
        If e.TabPage Is TabPagePerio Then
            CtlPerio1.oAsthenis = objAsthenis
        End If
    End Sub

    ' Παρουσιάζει την ημερομηνία γέννησης και την ηλικία του ασθενή
    Private Sub txtGenisi_textChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGenisi.TextChanged
        ' Both tooltips show the birth date in long format. The age box uses the corrected
        ' whole-year count worked out below.
        If IsDate(txtGenisi.Text) Then
            ' Tooltip για την ημ/νία γέννησης
            ToolTip.SetToolTip(txtGenisi, CDate(txtGenisi.Text).ToLongDateString())
            ' Tooltip για την ηλικία
            ToolTip.SetToolTip(txtHlikiaAstheni, CDate(txtGenisi.Text).ToLongDateString())
            Dim lngHlikiaAstheni As Long
            ' DateDiff with DateInterval.Year counts calendar year boundaries crossed, not
            ' completed years, so one year is taken off while this year's birthday is still ahead.
            lngHlikiaAstheni = DateDiff(DateInterval.Year, CDate(txtGenisi.Text), Now())
            If CDate(txtGenisi.Text).AddYears(CInt(lngHlikiaAstheni)) > Now() Then
                lngHlikiaAstheni -= 1
            End If
            ' More than one year uses the plural suffix and exactly one uses the singular. Under
            ' one year, which includes a birth date in the future, the box is left empty.
            If lngHlikiaAstheni > 1 Then
                txtHlikiaAstheni.Text = CStr(lngHlikiaAstheni) & rm.GetString("YEAR_OLD_MORE")   'ετών"
            End If
            If lngHlikiaAstheni = 1 Then
                txtHlikiaAstheni.Text = CStr(lngHlikiaAstheni) & rm.GetString("YEAR_OLD_1")   'ετών"
            End If

            If lngHlikiaAstheni < 1 Then
                txtHlikiaAstheni.Text = ""
            End If

        Else
            txtHlikiaAstheni.Text = ""
            ' Αν δεν είναι ημ/νία άνοιξε το Tooltip για κενό text
            ToolTip.SetToolTip(txtGenisi, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Either name field changing refreshes the window title.
    ''' </summary>
    Private Sub OnomaEponimo_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookUpEponimo.TextChanged, LookUpOnoma.TextChanged
        UpdateFormTitle()
    End Sub

    ''' <summary>
    ''' Redraws the patient picture to fit the picture box. It copies the current image into a new
    ''' bitmap and computes a destination rectangle from the bitmap's size and the box's bounds. It
    ''' then replaces the image with a centred, bicubic-resampled version.
    ''' </summary>
    Private Sub ProsthikiEikonas()
        Dim oldBmp As Bitmap
        Dim rctDest As New Rectangle
        Dim rctSource As New Rectangle
        Try
            Cursor = Cursors.WaitCursor
            'Ανοιγμα εικόνας σε εντολή Rotation
            oldBmp = New Bitmap(CtlPicPatient.picDocument.Image)
            rctSource = New Rectangle(0, 0, oldBmp.Width, oldBmp.Height)

            rctDest = GetScaledRectangle(rctSource, New Rectangle(0, 0, CtlPicPatient.picDocument.Width, CtlPicPatient.picDocument.Height))
            CtlPicPatient.picDocument.Image = GetCenteredImage(oldBmp, New Rectangle(0, 0, CtlPicPatient.picDocument.Width, CtlPicPatient.picDocument.Height), rctDest, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic, GraphicsUnit.Pixel, 1, 1)


        Catch ex As Exception
            ' Any exception, for instance from an image that cannot be copied, is reported. The
            ' Finally block always restores the cursor.
            pubObjErr.ShowBadError(ex, "")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub picPatient_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ProsthikiEikonas()

    End Sub

    ''' <summary>
    ''' Fills the gender combo in a fixed order: no selection (Hidden), male, then female.
    ''' BeginUpdate and EndUpdate stop the list from redrawing after each Add.
    ''' </summary>
    Private Sub LoadcboFylo()
        Dim cfl As cFylo

        With cboFylo
            .BeginUpdate()

            cfl = New cFylo
            cfl.FyloDescription = rm.GetString("WITHOUT_SELECTION")
            cfl.Fylo = Fylo.Hidden
            .Items.Add(cfl)

            cfl = New cFylo
            cfl.FyloDescription = rm.GetString("MALE")
            cfl.Fylo = Fylo.Male
            .Items.Add(cfl)

            cfl = New cFylo
            cfl.FyloDescription = rm.GetString("FEMALE")
            cfl.Fylo = Fylo.Female
            .Items.Add(cfl)

            .EndUpdate()
        End With
    End Sub

    ' Επιστρέφει το Text του επιλεγμένου Fylo
    Private Function GetFyloText() As String
        ' Walks the combo items for the one whose Fylo matches the patient. It selects that item
        ' as a side effect and returns its localized description.
        Dim cfl As cFylo
        For Each cfl In cboFylo.Items
            If cfl.Fylo = CType(objAsthenis, cPerson).Fylo Then
                cboFylo.SelectedItem = cfl
                Return cfl.FyloDescription
            End If
        Next
    End Function

    ' 092
    Private Sub lblTheraponIatros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTheraponIatros.Click
        ' DirectCast assumes the selected item is a cGeneralObject. An ID of 0 or less means no
        ' doctor is chosen, so the click only beeps.
        Dim intTheraponIatros As Integer = DirectCast(cboTheraponIatros.SelectedItem, GenLib.cGeneralObject).GetIDAsInteger

        If intTheraponIatros > 0 Then
            ShowUserInfo(Me, intTheraponIatros)
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Reloads this patient's appointments into Randevou1, newest start first. It refreshes the
    ''' first, last and next appointment labels and the button states, then puts the grid focus back
    ''' on the same appointment ID.
    ''' </summary>
    Public Sub LoadRandevou(ByVal ReloadAllRecalls As Boolean) Implements IRandevou.LoadRandevou
        Dim strSQL As String
        Dim dsTemp As DataSet
        Dim oAstheniRandevou As cAstheniRandevou
        Dim PatientID As String = objAsthenis.ID
        Dim idRow As Integer = 0

        ' Αν είναι νέο record δεν το διαβάζουμε
        If PatientID = "" Then
            Exit Sub
        End If

        ' BeginUpdate holds back grid redraws while the data is cleared and merged, and EndUpdate
        ' at the end repaints once.
        GridRandevouV2.BeginUpdate()

        ' Keeps the ID of the focused appointment before the clear, so focus can return to it
        ' after the reload.
        If GridRandevouViewV2.GetFocusedRowCellValue(colID) IsNot Nothing Then
            idRow = CInt(GridRandevouViewV2.GetFocusedRowCellValue(colID))
        End If

        Randevou1.Clear()


        ' The WHERE clause inserts the patient ID as a number, unquoted.
        strSQL = "SELECT ID, Enarksi, Liksi, Simioseis,IDAstheni,Katastasi,AR_VIVLIOU_ASTHENWN FROM AsthenwnRandevou WHERE IDAstheni=" & objAsthenis.ID & _
        " ORDER BY Enarksi Desc"
        dsTemp = PubObjDB.GetDataSet(strSQL)
        ' The table is renamed so Merge lands the rows in the typed dataset's AsthenwnRandevou
        ' table and not in a new one.
        dsTemp.Tables(0).TableName = "AsthenwnRandevou"
        Randevou1.Merge(dsTemp.Tables(0))
        dsTemp.Dispose()
        dsTemp = Nothing

        ' Εμφανίζει το πρώτο, το τελευταίο και το επόμενο ραντεβού
        oAstheniRandevou = New cAstheniRandevou
        oAstheniRandevou.oObjDB = PubObjDB
        lblFirstRandevou.Text = oAstheniRandevou.FirstRandevou(PatientID)
        lblLastRandevou.Text = oAstheniRandevou.LastRandevou(PatientID)
        lblNextRandevou.Text = oAstheniRandevou.NextRandevou(PatientID)
        oAstheniRandevou = Nothing

        ' Delete and print are enabled only when the patient has at least one appointment.
        If GridRandevouViewV2.RowCount > 0 Then
            btnDeleteRandevou.Enabled = True
            btnPrintRandevou.Enabled = True
        Else
            btnDeleteRandevou.Enabled = False
            btnPrintRandevou.Enabled = False
        End If

        ' Ξαναφορτώνει τα Recalls γιατί μπορεί να έχουν προστεθεί νέα ραντεβού ή να έχουν 
        ' διαγραφεί και να καθαριστούν από το Frmrecall
        If ReloadAllRecalls AndAlso objAsthenis.Remind Then

            If PubFrmRecalls IsNot Nothing Then
                PubFrmRecalls.UpdateGridData(False)
            End If

        End If

        ' κοιτάζω την στήλη ID με μια τιμή Φ(interger) και αν δεν είναι 0 απλώς xαίνω τον δείκτη. Έτσι παραμένει όλη η αρχική φίλτρα χωρίς να αλλάζει και το inint filter
        If idRow > 0 Then
            ' LocateByValue searches from row 0 for the saved ID. If that appointment is gone, no
            ' row matches and the row focused after the reload stays.
            GridRandevouViewV2.FocusedRowHandle = GridRandevouViewV2.LocateByValue(0, colID, idRow)
        End If


        GridRandevouV2.EndUpdate()
    End Sub

    ''' <summary>
    ''' Reloads the patient's recalls, newest RecallDate first, into RecallsDataSet21. It then sets
    ''' the recall delete button from the row count.
    ''' </summary>
    Public Sub LoadRecalls(ByVal ReloadAllRecalls As Boolean) Implements IRecalls.LoadRecalls
        Dim strSQL As String
        Dim dsTemp As DataSet

        RecallsDataSet21.Clear()

        ' The HOST column name goes through UseReservedKeywordForSQL so the database layer can
        ' adapt it, since HOST may be a reserved word. Rows are filtered to patient-type hosts
        ' with this patient's ID.
        strSQL = "SELECT * FROM Recalls WHERE " & _
        PubObjDB.DBFace.UseReservedKeywordForSQL("HOST") & "=" & _
        CStr(Hosts.Patient) & " AND HostID=" & CType(objAsthenis, cPerson).ID & " ORDER BY RecallDate Desc"
        dsTemp = PubObjDB.GetDataSet(strSQL)
        dsTemp.Tables(0).TableName = "Recalls"
        RecallsDataSet21.Merge(dsTemp.Tables(0))


        ' The delete button is enabled only when there is at least one recall to delete.
        If GridRecallsViewV2.RowCount > 0 Then
            btnDeleteRecall.Enabled = True
        Else
            btnDeleteRecall.Enabled = False
        End If

        ' Ξαναφορτώνει τα Recalls γιατί μπορεί να έχουν προστεθεί νέα recall ή να έχουν διαγραφεί και να καθαριστούν από το Frmrecall
        If ReloadAllRecalls AndAlso (PubFrmRecalls IsNot Nothing) Then
            PubFrmRecalls.UpdateGridData(False)
        End If

    End Sub

    ''' <summary>
    ''' Draws the appointment status column as coloured text, using localized text per
    ''' KatastasiRandevou value. Values not listed keep the grid's default look.
    ''' </summary>
    Private Sub GridRandevouViewV2_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridRandevouViewV2.CustomDrawCell

        If e.Column Is colAptKatastasi Then

            Select Case CInt(e.CellValue)

                Case KatastasiRandevou.Completed

                    e.Appearance.ForeColor = System.Drawing.Color.Green
                    e.DisplayText = rm.GetString("COMPLETED")  '5. Συντελεσμένα

                Case KatastasiRandevou.Pending

                    e.Appearance.ForeColor = System.Drawing.Color.Red
                    e.DisplayText = rm.GetString("PENDING")  '4. Εκκρεμή

                Case KatastasiRandevou.NoArrive

                    e.Appearance.ForeColor = System.Drawing.Color.Orange
                    e.DisplayText = rm.GetString("NO_ARRIVE")  '1. Μη Προσέλευση
                    ' Exit Sub here has the same effect as leaving the Select normally, because
                    ' nothing follows it.
                    Exit Sub

                Case KatastasiRandevou.Note 'Μη Ασθενή - 3  
                    e.Appearance.ForeColor = System.Drawing.Color.Gray
                    e.DisplayText = rm.GetString("NOTE")  '3. Σημείωση

                Case KatastasiRandevou.Outlook 'apo Outlook - 4

                    e.Appearance.ForeColor = System.Drawing.Color.CornflowerBlue
                    e.DisplayText = rm.GetString("APO_OUTLOOK") '115 Απο Outlook

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Grid column layouts are saved when the tab loses focus and loaded again when its handle is
    ''' created, so user changes to the layout persist.
    ''' </summary>
    Private Sub TabPage2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Leave
        SaveGridLayout(Me.GridRandevouViewV2)
        SaveGridLayout(Me.GridRecallsViewV2)
    End Sub

    Private Sub TabPage2_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.HandleCreated
        LoadGridLayout(Me.GridRecallsViewV2)
        LoadGridLayout(Me.GridRandevouViewV2)
    End Sub

    ''' <summary>
    ''' Opens the double-clicked recall in a modal frmRecall. A hit test first makes sure the click
    ''' landed on a data row and not on a header or empty space.
    ''' </summary>
    Private Sub GridRecallsViewV2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRecallsViewV2.DoubleClick
        Dim objRecall As cRecall
        Dim CurRowIndex As Integer

        Try
            Cursor.Current = Cursors.WaitCursor

            Dim view As GridView = TryCast(sender, GridView)
            'Return The currently clicked row index 
            CurRowIndex = getClickedRow(view, GridRecallsV2.PointToClient(Cursor.Position))
            If view.IsDataRow(CurRowIndex) Then 'make sure the clicked row's index is within the range of the rows in the GridControl 
                ' The recall ID is read from the focused row, which a double-click on a data row
                ' has just focused.
                If GridRecallsViewV2.SelectedRowsCount > 0 Then
                    Dim frmRecall As New frmRecall
                    objRecall = New cRecall(PubObjDB)

                    Dim intTemp As String = GridRecallsViewV2.GetFocusedRowCellValue(colRecallsID)

                    objRecall.LoadObjectWithData(intTemp)

                    frmRecall.objRecall = objRecall
                    frmRecall.FillFormWithObjectData()
                    ' The recall is loaded from the database and shown as unchanged. CallerForm is
                    ' this form, whose IRecalls.LoadRecalls can refresh the list. The dialog is
                    ' disposed once it closes.
                    frmRecall.DataSaved = True
                    frmRecall.CallerForm = Me
                    frmRecall.StartPosition = FormStartPosition.CenterScreen
                    frmRecall.ShowDialog()
                    frmRecall.Dispose()
                End If
            End If

        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Creates an empty recall already tied to this patient, as host type Patient with the
    ''' patient's ID. It opens it in frmRecall as a new record, with this form as the caller.
    ''' </summary>
    Private Sub btnNewRecall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewRecall.Click
        Dim frmRecall As New frmRecall
        Dim objRecall As cRecall = New cRecall(PubObjDB)

        objRecall.Host = Hosts.Patient
        objRecall.HostID = CType(objAsthenis, cPerson).ID
        frmRecall.StartPosition = FormStartPosition.CenterScreen
        frmRecall.NewRecord = True
        frmRecall.objRecall = objRecall
        frmRecall.CallerForm = Me
        frmRecall.ShowDialog()
        frmRecall.Dispose()

    End Sub

    Private Sub btnDeleteRecall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteRecall.Click
        Dim objRecall As New cRecall(PubObjDB)
        Dim strTemp As String
        Dim p1 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.YesNo Or _
            MsgBoxStyle.Question Or _
            MsgBoxStyle.DefaultButton2

        ' No is the default button. Answering No returns before anything is deleted.
        If MsgBox(rm.GetString("Q_DELETE_RECALL"), p1, rm.GetString("DELETE_RECALL")) = MsgBoxResult.No Then Exit Sub

        Try
            ' Deletes the focused recall, then reloads with True so the global recall window drops
            ' it too. Errors are reported and the list is left as it was.
            strTemp = GridRecallsViewV2.GetFocusedRowCellValue(colRecallsID)
            objRecall.Delete(strTemp)
            LoadRecalls(True)
        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the focused appointment after confirmation. It then reloads this list and, if the
    ''' appointments window is open, its scheduler data.
    ''' </summary>
    Private Sub btnDeleteRandevou_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteRandevou.Click
        Dim objAstheniRandevou As New cAstheniRandevou
        Try
            Dim strTemp As String
            Dim p1 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.YesNo Or _
                        MsgBoxStyle.Question Or _
                        MsgBoxStyle.DefaultButton2

            strTemp = CType(GridRandevouViewV2.GetFocusedRowCellValue(colID), String)

            ' The appointment-check timer is paused for the whole operation. Finally turns it back
            ' on on every path, including the No answer, because that Exit Sub is inside the Try.
            PubFrmMain.CheckRandevouTimer.Enabled = False
            If MsgBox(rm.GetString("Q_DEL_APPOINT_SURE"), p1, rm.GetString("DEL_APPOINT")) = MsgBoxResult.No Then Exit Sub


            objAstheniRandevou.oObjDB = PubObjDB
            ' After the delete, LoadRandevou(True) refreshes the labels and recall list. The
            ' scheduler reload keeps the appointments window in step.
            objAstheniRandevou.Delete(strTemp, True)
            LoadRandevou(True)

            If Not PubFrmAsthenisRandevou Is Nothing Then
                PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.Appointments, True, False)
            End If

        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        Finally
            PubFrmMain.CheckRandevouTimer.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' The recall-days field and its labels are usable only while the recall box is checked. The
    ''' payment recall handler below follows the same rule for its own controls.
    ''' </summary>
    Private Sub ChRecall_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChRecall.CheckStateChanged
        Me.NumRecallDays.Enabled = ChRecall.Checked
        lblRecall1.Enabled = ChRecall.Checked 'endeiksi κατά την επανάκληση του ασθενή από την γραμματεία
        lblRecall2.Enabled = ChRecall.Checked
    End Sub

    Private Sub ChPaymentRecall_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chPaymentRecall.CheckStateChanged
        Me.NumPaymentRecallDays.Enabled = Me.chPaymentRecall.Checked
        lblPaymentRecall1.Enabled = chPaymentRecall.Checked 'endeiksi κατά την επανάκληση του ασθενη για είσπραξη
        lblPaymentRecall2.Enabled = chPaymentRecall.Checked
    End Sub

    ''' <summary>
    ''' Opens the double-clicked appointment in the scheduler's edit form, after the same data-row
    ''' hit test used for recalls.
    ''' </summary>
    Private Sub GridRandevouViewV2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRandevouViewV2.DoubleClick
        Dim intID As Integer
        Dim CurRowIndex As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            Dim view As GridView = TryCast(sender, GridView)
            'Return The currently clicked row index 
            CurRowIndex = getClickedRow(view, GridRandevouV2.PointToClient(Cursor.Position))
            If view.IsDataRow(CurRowIndex) Then
                If GridRandevouViewV2.SelectedRowsCount > 0 Then
                    ' Must run before PubFrmAsthenisRandevou is used below. The next call depends
                    ' on that form existing once LoadAppointments returns.
                    LoadAppointments(PubFrmMain, False, DateTime.MinValue)
                    Me.Focus()

                    ' The appointment ID and its start time from the focused row are passed to the
                    ' scheduler so it can find the appointment to edit.
                    intID = CType(GridRandevouViewV2.GetFocusedRowCellValue(colID), Integer)

                    'Αν υπάρχει ήδη ανοιχτό το Frmandevou, "πιάσε" το κάνε να λάμψει
                    PubFrmAsthenisRandevou.CtlAppointments1.LoadAppointmentInEditForm(intID, CDate(GridRandevouViewV2.GetFocusedRowCellValue(colAptEnarksi)))
                End If
            End If
        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Converts a point in grid client coordinates into a row handle through DevExpress
    ''' hit-testing. Callers pass the handle to IsDataRow, which rejects group rows and positions
    ''' that are not rows.
    ''' </summary>
    Private Function getClickedRow(ByVal view As GridView, ByVal pt As Point) As Integer
        Dim hitInfo As GridHitInfo = view.CalcHitInfo(pt)
        Return hitInfo.RowHandle
    End Function

    ''' <summary>
    ''' Opens the appointments window with its second argument set to True. It then fixes this
    ''' patient as the selected patient there, so the new appointment belongs to them.
    ''' </summary>
    Private Sub btnNewRandevou_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewRandevou.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            LoadAppointments(PubFrmMain, True, DateTime.MinValue)
            ' Ο ασθενής δεν μπορεί να αλλάξει
            PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis(Source.Asthenis) = Me.objAsthenis

        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Plain get and set over m_RandevouLocked. Nothing in this file reads it.
    ''' </summary>
    Public Property RandevouLocked() As Boolean Implements IRandevou.RandevouLocked
        Get
            Return m_RandevouLocked
        End Get
        Set(ByVal Value As Boolean)
            m_RandevouLocked = Value
        End Set
    End Property
    ''' <summary>
    ''' Opens the patient appointment list report as an MDI child of the main form, centred, with
    ''' this patient preselected.
    ''' </summary>
    Private Sub btnPrintRandevou_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintRandevou.Click
        Dim frmReportListAstheniRandevouX As frmReportListAstheniRandevouX

        Try
            Cursor.Current = Cursors.WaitCursor

            frmReportListAstheniRandevouX = New frmReportListAstheniRandevouX

            frmReportListAstheniRandevouX.EpilegmenosAsthenis(Source.Asthenis) = Me.objAsthenis

            ' Το MdiParent της Ημερησίας κράτησης είναι άλλο και το EpilegmenosAsthenis(Source.Asthenis) == nullo!!!
            frmReportListAstheniRandevouX.MdiParent = PubFrmMain

            frmReportListAstheniRandevouX.StartPosition = FormStartPosition.CenterScreen
            frmReportListAstheniRandevouX.Show()

            frmReportListAstheniRandevouX.Init()

        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the charges grid and two totals for this patient. The charge total and the
    ''' combined charges-payments figure come from cCharge and are formatted as currency in the
    ''' current culture.
    ''' </summary>
    Public Sub LoadCharges() Implements IChargesAndPatientTreatment.LoadCharges
        Dim objCharge As cCharge = New cCharge(PubObjDB)

        ChargesDataSet1.Clear()

        txtChargesSum.Text = Format(CDbl(objCharge.Sum(Hosts.Patient, CType(objAsthenis, cPerson).ID)), "C")
        txtChargesPaymentsSum.Text = Format(CDbl(objCharge.GetChargesPaymentsTotal(Hosts.Patient, CType(objAsthenis, cPerson).ID)), "C")

        ' Same host filter as the recalls query, with rows ordered by TransactionDate, newest
        ' first.
        Dim strSQL As String = "SELECT * FROM Charges WHERE " & _
        PubObjDB.DBFace.UseReservedKeywordForSQL("HOST") & "=" & _
        CStr(Hosts.Patient) & " AND HostID=" & CType(objAsthenis, cPerson).ID & " ORDER BY TransactionDate Desc"
        Dim dsTemp As DataSet
        dsTemp = PubObjDB.GetDataSet(strSQL)
        ' The table is renamed to Charges so Merge fills the typed dataset's table.
        dsTemp.Tables(0).TableName = "Charges"
        ChargesDataSet1.Merge(dsTemp.Tables(0))

        ' The charge delete button is enabled only when at least one charge row is loaded.
        If GridChargesView.RowCount > 0 Then
            btnDeleteCharge.Enabled = True
        Else
            btnDeleteCharge.Enabled = False
        End If

    End Sub
End Class
