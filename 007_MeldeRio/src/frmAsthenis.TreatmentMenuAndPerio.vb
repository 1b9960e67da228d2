' Handles the treatment and periodontal tabs of the patient form, and feeds the name lookup
' editors on the details tab. The treatment designer objTreat raises events that open a treatment
' dialog. The right-click popup menu switches objTreat.EpilegmenosFragmos or writes tooth records
' through cPatientTreatment, and then redraws the chart with TreatmentInit. Perio exams load into
' cboPerioExams only while LoadPerioExams is set. flagAsthenisObjectLoaded is cleared during that
' load, which keeps the selection handler from reacting to it. The lookup editors build their
' columns on first focus and start a query on AsyncDataReciever; the results come back through
' onDatasetReturn, keyed by the control's name.
Imports MainWrk.cAsthenis
Imports DataWrk.clsCustomPatientSearch
Imports System.Data.SqlClient
Imports MainWrk
Imports MainWrk.modEnums
Imports MainWrk.cTooth
Imports DataWrk
Imports DataWrk.clsDbAction
Imports GenLib

Partial Public Class frmAsthenis
    Inherits System.Windows.Forms.Form
    Implements IChargesAndPatientTreatment, ITreatmentWork, IPayments, IRecalls, IRandevou

#Region " Treatment tab "
    ''' <summary>
    ''' Only CantAddTreatment produces a message; any other error value passes through without
    ''' feedback.
    ''' </summary>
    Private Sub objTreat_Err(ByVal err As MainWrk.modEnums.TreatDesignErr) Handles objTreat.Err
        Select Case err
            Case Is = MainWrk.modEnums.TreatDesignErr.CantAddTreatment
                MessageBox.Show(rm.GetString("CANNOT_ADD_TREATMENT"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub
    ''' <summary>
    ''' Opens frmPatientTreatment2 modally as a new record for the given tooth. The treatment object
    ''' is handed to the details control, so edits made in the dialog land on the caller's instance.
    ''' </summary>
    Private Sub objTreat_PatientTreatmentAdd(ByRef PatientTreatment As MainWrk.cPatientTreatment, ByVal Tooth As MainWrk.cTooth) Handles objTreat.PatientTreatmentAdd
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim oFrm As New frmPatientTreatment2
            oFrm.CtlPatientTreatmentDetails1.CallerFrmAsthenis = Me
            oFrm.CtlPatientTreatmentDetails1.mobjPatientTreatment = PatientTreatment
            oFrm.CtlPatientTreatmentDetails1.SelectedTooth = Tooth
            oFrm.CtlPatientTreatmentDetails1.NewRecord = True
            oFrm.CtlPatientTreatmentDetails1.FillFormWithObjPatientTreatmentData()
            ' Set after the fill, so whatever FillFormWithObjPatientTreatmentData did to this flag
            ' is overridden.
            oFrm.CtlPatientTreatmentDetails1.mblnDataSaved = True
            oFrm.StartPosition = FormStartPosition.CenterScreen
            oFrm.ShowDialog()
            ' ShowDialog does not dispose the form when it closes, so it is disposed here
            ' explicitly.
            oFrm.Dispose()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
            ' Processes pending messages after the dialog closes, so the form can repaint before
            ' control returns to the designer.
            Application.DoEvents()
        End Try
    End Sub
#End Region
#Region " Resizing control inside Treatement TabPage "
    Private Sub TabPage6_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage6.Resize
        ResizeTreatmentTabControls()
    End Sub
    ''' <summary>
    ''' Places both panels to the right of PicCanvas with a 16 px gap, and stretches them to the
    ''' page's right side less 8 px. Example: page width 1000 and canvas width 600 give left 616 and
    ''' width 1000-600-24 = 376, so the right edge sits at 992.
    ''' </summary>
    Private Sub ResizeTreatmentTabControls()
        ' The resize event can arrive before the tab page exists; there is nothing to lay out
        ' then.
        If TabPage6 Is Nothing Then Exit Sub
        ' Keeps the panels above the canvas in case the two overlap.
        GroupBox5.BringToFront()
        Dim Point As New Point(PicCanvas.Width + 16, GroupBox5.Top)
        GroupBox5.Location = Point
        GroupBox5.Width = TabPage6.Width - PicCanvas.Width - 24

        TabControlTreatAndPerio.BringToFront()
        Dim Point2 As New Point(PicCanvas.Width + 16, TabControlTreatAndPerio.Top)
        TabControlTreatAndPerio.Location = Point2
        TabControlTreatAndPerio.Width = TabPage6.Width - PicCanvas.Width - 24
    End Sub
#End Region
#Region " PopUp Menu Treatment "
    ''' <summary>
    ''' Single handler for every item of the bar manager, dispatched by item name. The display mode
    ''' is captured first, so _DataChanged_ is raised only when a branch actually changed
    ''' objTreat.EpilegmenosFragmos.
    ''' </summary>
    Private Sub BarManager_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarManager.ItemClick
        Try
            Dim FragmosState As MainWrk.modEnums.Fragmos
            Dim PatientTrearment As cPatientTreatment
            Dim Tooth As cTooth
            Cursor.Current = Cursors.WaitCursor
            FragmosState = objTreat.EpilegmenosFragmos
            Select Case e.Item.Name
                ' The three check items differ only in which Fragmos value they set; each one
                ' redraws the chart afterwards.
                Case BarCheckItemNeogilosFragmos.Name
                    objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType2
                    TreatmentInit(False, False)
                Case BarCheckItemMonimosFragmos.Name
                    objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType0
                    TreatmentInit(False, False)
                Case BarCheckItemMeiktosFragmos.Name
                    objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType1
                    TreatmentInit(False, False)
                Case BarCheckItemFreezeTreatment.Name
                    ' Replays the right-click stored in TreatmentCanvaRightClickLocation on the
                    ' designer, the same way a click on the canvas would reach it.
                    objTreat.MouseRightClick(TreatmentCanvaRightClickLocation.X, TreatmentCanvaRightClickLocation.Y)
                Case BarButtonItemApoptosiAnatoli.Name
                    ' This is the same test BeforePopup uses to choose the ANATOLI caption, so the
                    ' item's caption always matches its action here. A hidden tooth, or a
                    ' non-primary tooth in Type2 mode, has its record of code "50" deleted. Any
                    ' other tooth gets a hidden-tooth record inserted.
                    If objTreat.IsToothHiden(objTreat.GetActiveTooth.ToothID) OrElse (objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType2 And Not MainWrk.cTooth.IsPrimary(CInt(objTreat.GetActiveTooth.ToothID))) Then
                        ' In Type2 mode with a non-primary tooth, InsertNeogiloFragmo is written
                        ' with "-1" first. The mode then drops to Type1 before the delete.
                        If objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType2 AndAlso Not MainWrk.cTooth.IsPrimary(CInt(objTreat.GetActiveTooth.ToothID)) Then
                            Dim oPatientTreatment As New MainWrk.cPatientTreatment
                            oPatientTreatment.oDB = PubObjDB
                            oPatientTreatment.InsertNeogiloFragmo(objAsthenis.ID, objTreat.HiddenTeethHash, PubToothCollection, "-1")
                            oPatientTreatment = Nothing
                            objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType1
                        End If
                        PatientTrearment = New MainWrk.cPatientTreatment
                        PatientTrearment.oDB = PubObjDB
                        PatientTrearment.Delete(objAsthenis.ID, "50", objTreat.GetActiveTooth.ToothID)
                        PatientTrearment = Nothing
                    Else
                        Dim NewPatientTreatment As New MainWrk.cPatientTreatment
                        NewPatientTreatment.oDB = PubObjDB
                        ' Adds the active tooth to the hidden set for this patient;
                        ' HiddenTeethHash is passed along with it.
                        NewPatientTreatment.InsertHiddenTooth(objTreat.GetActiveTooth.ToothID, objAsthenis.ID, objTreat.HiddenTeethHash)
                        NewPatientTreatment = Nothing
                    End If
                    ' Redraws the chart from the changed records.
                    TreatmentInit(False, False)
                Case BarButtonItemDontiAllagiSe.Name
                    ' The Tag was filled in BeforePopup with the counterpart tooth, not the active
                    ' one. IsPrimary below is therefore tested on the tooth being switched to.
                    Tooth = CType(BarButtonItemDontiAllagiSe.Tag, cTooth)
                    If cTooth.IsPrimary(CInt(Tooth.ToothID)) Then
                        ' Skips the insert when the counterpart is already in NeogilaTeethHash, so
                        ' a second click adds no duplicate record.
                        If Not objTreat.NeogilaTeethHash.ContainsKey(Tooth.ToothID) Then
                            Dim NewPatientTreatment As New MainWrk.cPatientTreatment
                            NewPatientTreatment.oDB = PubObjDB
                            NewPatientTreatment.InsertPrimaryTooth(Tooth.ToothID, objAsthenis.ID)
                            NewPatientTreatment = Nothing
                        End If
                    Else
                        PatientTrearment = New MainWrk.cPatientTreatment
                        PatientTrearment.oDB = PubObjDB
                        ' Switching to a non-primary tooth deletes the code "51" record of the
                        ' matching primary number for this patient.
                        PatientTrearment.Delete(objAsthenis.ID, "51", GetNeogiloToothNumber(CInt(Tooth.ToothID)))
                        ' In Type2 mode with no teeth left in NeogilaTeethHash,
                        ' InsertNeogiloFragmo is written with the target tooth ID.
                        If objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType2 AndAlso objTreat.NeogilaTeethHash.Count = 0 Then
                            Dim oPatientTreatment As New MainWrk.cPatientTreatment
                            oPatientTreatment.oDB = PubObjDB
                            oPatientTreatment.InsertNeogiloFragmo(objAsthenis.ID, objTreat.HiddenTeethHash, PubToothCollection, Tooth.ToothID)
                            oPatientTreatment = Nothing
                        End If
                    End If
                    ' Every path through this item ends in Type1 mode.
                    objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType1
                    TreatmentInit(False, False)
                Case BarButtonProteinomenoSxedioThrerapeias.Name
                    ShowFrmProteinomenoSxedioTherapeias(objAsthenis, objTreat.SelectedAltTreatDescription)
            End Select
            If FragmosState <> objTreat.EpilegmenosFragmos Then
                _DataChanged_(sender, e)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Cancels the menu when no tooth is active. It then adjusts the items to the current mode and
    ''' tooth before the menu appears.
    ''' </summary>
    Private Sub PopupMenuTreatment_BeforePopup(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PopupMenuTreatment.BeforePopup
        If objTreat.GetActiveTooth.ToothID Is Nothing Then
            e.Cancel = True
        Else
            ' With NeogilaTeethHash empty, Type1 is not offered: a current Type1 falls back to
            ' Type0 and its item is hidden. This change to the mode does not raise _DataChanged_.
            If objTreat.NeogilaTeethHash.Count = 0 Then
                If objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType1 Then
                    objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType0
                End If
                BarCheckItemMeiktosFragmos.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            Else
                BarCheckItemMeiktosFragmos.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            End If
            ' Checks the item that matches the mode as adjusted above.
            Select Case objTreat.EpilegmenosFragmos
                Case MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType2 : BarCheckItemNeogilosFragmos.Checked = True
                Case MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType1 : BarCheckItemMeiktosFragmos.Checked = True
                Case MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType0 : BarCheckItemMonimosFragmos.Checked = True
            End Select
            If objTreat.IsToothHiden(objTreat.GetActiveTooth.ToothID) OrElse (objTreat.EpilegmenosFragmos = MainWrk.modEnums.Fragmos.FragmosNeoPerBaseToType2 And Not MainWrk.cTooth.IsPrimary(CInt(objTreat.GetActiveTooth.ToothID))) Then
                BarButtonItemApoptosiAnatoli.Caption = String.Format(rm.GetString("ANATOLI"), objTreat.GetActiveTooth.ToothNumber)
            Else
                BarButtonItemApoptosiAnatoli.Caption = String.Format(rm.GetString("APOPTOSI"), objTreat.GetActiveTooth.ToothNumber)
            End If
            ' The switch item is shown only for teeth with a counterpart. Its Tag carries the
            ' target tooth from PubToothCollection, which ItemClick reads back.
            If cTooth.ExeiAntistoixoNeogiloOrMonimo(objTreat.GetActiveTooth.ToothID) Then
                BarButtonItemDontiAllagiSe.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Dim strCaption As String
                If cTooth.IsPrimary(objTreat.GetActiveTooth.ToothID) Then
                    ' A primary tooth maps to its GetPermamentToothID entry; any other tooth maps
                    ' to its GetNeogiloToothNumber entry.
                    strCaption = PubToothCollection(GetPermamentToothID(CInt(objTreat.GetActiveTooth.ToothID))).ToothDescription
                    BarButtonItemDontiAllagiSe.Tag = PubToothCollection(GetPermamentToothID(CInt(objTreat.GetActiveTooth.ToothID)))
                Else
                    strCaption = PubToothCollection(GetNeogiloToothNumber(CInt(objTreat.GetActiveTooth.ToothID))).ToothDescription
                    BarButtonItemDontiAllagiSe.Tag = PubToothCollection(GetNeogiloToothNumber(CInt(objTreat.GetActiveTooth.ToothID)))
                End If
                ' The caption reads as the CHANGE_TO text followed by the target tooth's
                ' description in guillemets.
                BarButtonItemDontiAllagiSe.Caption = String.Format("{0}: «{1}»", rm.GetString("CHANGE_TO"), strCaption)
            Else
                BarButtonItemDontiAllagiSe.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Shared by modify, add and delete. It forces a reload by raising LoadPerioExams around the
    ''' call and lowering it again, then pushes the resulting selection into the designer.
    ''' </summary>
    Private Sub CtlPerio1_PerioExamDeleted_OR_Added_OR_Modified(ByVal PerioExam As MainWrk.cPerioExam, ByVal ExamsCount As Integer) Handles CtlPerio1.PerioExamModified, CtlPerio1.PerioExamAdded, CtlPerio1.PerioExamDeleted
        LoadPerioExams = True
        LoadPerioExamsInCombo()
        LoadPerioExams = False
        CboPerioSelectedIndexChanged()
    End Sub
    Private Sub CtlPerio1_PerioExamAdded(ByVal PerioExam As MainWrk.cPerioExam, ByVal ExamsCount As Integer) Handles CtlPerio1.PerioExamAdded
        ' The first exam added turns chShowPerio on; that fires its CheckedChanged handler, which
        ' can redraw the chart.
        If ExamsCount = 1 AndAlso Not chShowPerio.Checked Then chShowPerio.Checked = True
    End Sub
    Private Sub CtlPerio1_PerioGridModified() Handles CtlPerio1.PerioGridModified
        ' Flags the perio designer so it knows the grid data no longer matches what it holds.
        objTreat.PerioDesigner.Modified = True
    End Sub
    ''' <summary>
    ''' Returns the currently selected exam. The combo is rebuilt only when LoadPerioExams is set
    ''' and the form is not in design mode. On rebuild the previous selection is kept by ID,
    ''' otherwise the first exam is chosen, and with no exams the selection is Nothing.
    ''' </summary>
    Public Function LoadPerioExamsInCombo() As MainWrk.cPerioExam
        Dim SelectedPerioExam As MainWrk.cPerioExam = Nothing
        Dim p As cPerioExam
        Try
            If Not cboPerioExams.SelectedItem Is Nothing Then
                SelectedPerioExam = CType(CType(cboPerioExams.SelectedItem, cGeneralObject).Obj, cPerioExam)
            End If
            If DesignMode Or Not LoadPerioExams Then Return SelectedPerioExam
            ' Cleared while items change, so cboPerioExams_SelectedIndexChanged ignores the
            ' intermediate index changes.
            flagAsthenisObjectLoaded = False
            Dim collPerioExamsCollection As New cPerioExamsCollection
            cboPerioExams.Properties.Items.Clear()
            collPerioExamsCollection.oDB = PubObjDB
            collPerioExamsCollection.LoadObjectsInCollection(objAsthenis.ID)
            For Each p In collPerioExamsCollection
                Dim nIndex As Integer
                ' Item text is the long date, plus " - " and the notes only when notes are
                ' non-empty. An exam without notes shows just the date.
                Dim strDate As String = String.Format("{0}{1}", p.ExamDate.ToLongDateString, CStr(IIf(p.Notes <> "", " - " & p.Notes, "")))
                Dim go As New cGeneralObject(p.ID, strDate)
                go.Obj = p
                nIndex = cboPerioExams.Properties.Items.Add(go)
                ' Matched by ID because the collection holds freshly loaded objects, not the
                ' instance that was previously selected.
                If Not SelectedPerioExam Is Nothing AndAlso SelectedPerioExam.ID = p.ID Then cboPerioExams.SelectedIndex = nIndex
            Next
            ' Index still -1 after the loop means the old exam is gone, or nothing was selected
            ' before.
            If cboPerioExams.SelectedIndex < 0 AndAlso cboPerioExams.Properties.Items.Count > 0 Then
                cboPerioExams.SelectedIndex = 0
                SelectedPerioExam = CType(CType(cboPerioExams.SelectedItem, cGeneralObject).Obj, cPerioExam)
            ElseIf cboPerioExams.SelectedIndex < 0 Then
                SelectedPerioExam = Nothing
                cboPerioExams.SelectedItem = Nothing
            End If
            Return SelectedPerioExam
        Catch ex As Exception
            Throw ex
        Finally
            ' Restored in Finally, so a failed load does not leave the combo's change handler
            ' disabled.
            flagAsthenisObjectLoaded = True
        End Try
    End Function
    ''' <summary>
    ''' True means the combo's contents are stale and must be reloaded the next time it is needed.
    ''' </summary>
    Public Property LoadPerioExams() As Boolean
        Get
            Return m_LoadPerioExams
        End Get
        Set(ByVal value As Boolean)
            m_LoadPerioExams = value
        End Set
    End Property
    ''' <summary>
    ''' Exams load lazily, the first time the perio tab is shown after the flag was raised, and not
    ''' again until it is raised once more.
    ''' </summary>
    Private Sub TabControlTreatAndPerio_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControlTreatAndPerio.Selected
        If e.TabPage Is tabPeriodontogramma Then
            If LoadPerioExams Then LoadPerioExamsInCombo()
            LoadPerioExams = False
        End If
    End Sub
    Private Sub cboPerioExams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPerioExams.SelectedIndexChanged
        Try
            ' Ignores index changes made by LoadPerioExamsInCombo itself.
            If Not flagAsthenisObjectLoaded Then Exit Sub
            CboPerioSelectedIndexChanged()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Hands the combo's exam, or Nothing, to the perio designer. The chart is redrawn only when
    ''' tabPlano is True.
    ''' </summary>
    Private Sub CboPerioSelectedIndexChanged()
        Try
            If Not cboPerioExams.SelectedItem Is Nothing Then
                objTreat.PerioDesigner.SelectedPerioExam = CType(CType(cboPerioExams.SelectedItem, cGeneralObject).Obj, cPerioExam)
            Else
                objTreat.PerioDesigner.SelectedPerioExam = Nothing
            End If
            ' Lets pending paint messages run before the wait cursor is shown for the redraw.
            Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor

            If tabPlano Then TreatmentInit(True, True)
        Catch ex As Exception
            Throw ex
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub chShowPerio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chShowPerio.CheckedChanged
        Try
            ' ShowPerio is stored on the patient before the checks, so the setting changes even
            ' when no redraw follows.
            objAsthenis.ShowPerio = chShowPerio.Checked
            If tabPlano Then
                Cursor.Current = Cursors.WaitCursor
                ' No redraw while the patient object is still loading.
                If Not flagAsthenisObjectLoaded Then Exit Sub
                TreatmentInit(True, True)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub chShowTreatmentWorks_CheckedChanged(sender As Object, e As EventArgs) Handles chShowTreatmentWorks.CheckedChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Unlike chShowPerio, ShowTreatmentWorks is left unchanged while the patient is
            ' loading.
            If Not flagAsthenisObjectLoaded Then Exit Sub
            objAsthenis.ShowTreatmentWorks = chShowTreatmentWorks.Checked
            TreatmentInit(True, True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Exceptions from the background query are reported here.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatabaseException(ByVal ex As System.Exception) Handles AsyncDataReciever.onDatabaseException
        PubObjErr.ShowBadError(ex, "")
    End Sub
    ''' <summary>
    ''' Binds a query result to the lookup editor whose name equals the table name. DataSaved and
    ''' NewRecord are captured first and written back to their fields at the end, so any change to
    ''' them during the rebind is undone.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatasetReturn(ByVal oDataset As System.Data.DataSet) Handles AsyncDataReciever.onDatasetReturn
        Dim bDataSaved As Boolean = DataSaved
        Dim bNewRecord As Boolean = NewRecord

        Dim bIsPopupOpen As Boolean = False
        Dim nSelectionStart As Integer = 0
        Select Case oDataset.Tables.Item(0).TableName
            Case LookUpEponimo.Name, LookUpOnoma.Name, LookUpPatronimo.Name, LookUpDieftinsi.Name, LookUpNomosPerioxi.Name, LookUpPoli.Name, LookUpTK.Name, LookUpEpagelma.Name, LookUpSistisas.Name, LookUpMitronimo.Name
                Dim objLookUpEdit As DevExpress.XtraEditors.LookUpEdit
                Dim strText As String
                Dim newRow As System.Data.DataRow
                ' Resolved by name among TabPage1's direct controls, so each lookup editor must
                ' sit directly on that page.
                objLookUpEdit = TabPage1.Controls.Item(oDataset.Tables.Item(0).TableName)
                bIsPopupOpen = objLookUpEdit.IsPopupOpen
                objLookUpEdit.Properties.BeginUpdate()
                nSelectionStart = objLookUpEdit.SelectionStart
                strText = objLookUpEdit.Text
                ' Text the user already typed is appended as a row, in ValueMember or else the
                ' first column. That puts the typed value in the new data source, so it can be
                ' restored as EditValue below.
                If Not objLookUpEdit.Text Is Nothing AndAlso objLookUpEdit.Text <> "" Then
                    newRow = oDataset.Tables.Item(0).NewRow()
                    If objLookUpEdit.Properties.ValueMember <> "" Then
                        newRow.Item(objLookUpEdit.Properties.ValueMember) = objLookUpEdit.Text
                    Else
                        newRow.Item(0) = objLookUpEdit.Text
                    End If
                    oDataset.Tables.Item(0).Rows.Add(newRow)
                End If
                objLookUpEdit.Properties.DataSource = oDataset.Tables.Item(0)
                objLookUpEdit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
                objLookUpEdit.Properties.BestFit()
                objLookUpEdit.Properties.EndUpdate()
                ' With no value and no text, EditValue is left as the binding set it; in every
                ' other case the typed text is put back.
                If objLookUpEdit.EditValue Is Nothing And strText = "" Then
                Else
                    objLookUpEdit.EditValue = strText
                End If
                ' Restores the caret position that the rebind would otherwise move.
                objLookUpEdit.SelectionStart = nSelectionStart
                ' Reopens the dropdown only if it was open before and the editor still has focus.
                If objLookUpEdit.IsEditorActive Then
                    If bIsPopupOpen Then
                        objLookUpEdit.ShowPopup()
                    End If
                End If
        End Select
        mvarDataSaved = bDataSaved
        mvarNewRecord = bNewRecord
    End Sub
    ''' <summary>
    ''' Runs on every focus, but Columns.Count = 0 means the editor is set up only once. The three
    ''' editors share the same name-frequency query; the table is named after the control so the
    ''' result returns to it.
    ''' </summary>
    Private Sub LookUp_Onoma_Patronimo_Mitronimo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookUpOnoma.GotFocus, LookUpPatronimo.GotFocus, LookUpMitronimo.GotFocus
        Dim thisCtrl As DevExpress.XtraEditors.LookUpEdit = sender
        If thisCtrl.Properties.Columns.Count = 0 Then
            Dim strSQL As String
            Dim column As DevExpress.XtraEditors.Controls.LookUpColumnInfo
            thisCtrl.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

            column = thisCtrl.Properties.Columns.CreateColumn()
            column.Caption = rm.GetString("DG_ONOMA")
            column.FieldName = "ONOMA"
            column.Alignment = DevExpress.Utils.HorzAlignment.Near
            thisCtrl.Properties.Columns.Add(column)

            column = thisCtrl.Properties.Columns.CreateColumn()
            column.Caption = rm.GetString("COUNT")
            column.FieldName = "CNT"
            column.Alignment = DevExpress.Utils.HorzAlignment.Near
            thisCtrl.Properties.Columns.Add(column)

            InitLookUpEditor(thisCtrl, thisCtrl.Text)

            AsyncDataReciever.Ctl = Me
            AsyncDataReciever.objDB = PubObjDB
            Dim oDataset As New System.Data.DataSet
            Dim oDatatableDistinctOnoma As New System.Data.DataTable(thisCtrl.Name)
            oDataset.Tables.Add(oDatatableDistinctOnoma)

            ' One row per distinct non-empty name, with how many patients have it, most frequent
            ' first.
            strSQL = "SELECT DISTINCT ASTHENEIS.ONOMA, COUNT(ASTHENEIS.ONOMA) AS CNT FROM ASTHENEIS WHERE ASTHENEIS.ONOMA <> '' GROUP BY ASTHENEIS.ONOMA ORDER BY CNT DESC"
            ' The result arrives later, on AsyncDataReciever_onDatasetReturn.
            AsyncDataReciever.GetDatasetInNewThread(strSQL, oDataset, thisCtrl.Name, False, 0, False)
        End If
    End Sub
    ''' <summary>
    ''' Same lazy, one-time setup as the name editors, but with six columns drawn from each
    ''' patient's row.
    ''' </summary>
    Private Sub LookUpEponimo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookUpEponimo.GotFocus
        Dim thisCtrl As DevExpress.XtraEditors.LookUpEdit = sender
        Dim strSQL As String
        If thisCtrl.Properties.Columns.Count = 0 Then
            Dim oDatatableDistinctEponimo As System.Data.DataTable
            thisCtrl.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

            Dim column As DevExpress.XtraEditors.Controls.LookUpColumnInfo
            column = thisCtrl.Properties.Columns.CreateColumn()
            column.Caption = rm.GetString("DG_EPONYMO")
            column.FieldName = "EPONIMO"
            thisCtrl.Properties.Columns.Add(column)

            column = thisCtrl.Properties.Columns.CreateColumn()
            column.Caption = rm.GetString("DG_ONOMA")
            column.FieldName = "ONOMA"
            thisCtrl.Properties.Columns.Add(column)

            column = thisCtrl.Properties.Columns.CreateColumn()
            column.Caption = rm.GetString("DG_PATRONIMO")
            column.FieldName = "PATRONIMO"
            column.Alignment = DevExpress.Utils.HorzAlignment.Near
            thisCtrl.Properties.Columns.Add(column)

            column = thisCtrl.Properties.Columns.CreateColumn()
            column.Caption = rm.GetString("DG_NOMOSPERIOXI")
            column.FieldName = "NOMOSPERIOXI"
            column.Alignment = DevExpress.Utils.HorzAlignment.Near
            thisCtrl.Properties.Columns.Add(column)

            column = thisCtrl.Properties.Columns.CreateColumn()
            column.Caption = rm.GetString("DG_POLI")
            column.FieldName = "POLI"
            column.Alignment = DevExpress.Utils.HorzAlignment.Near
            thisCtrl.Properties.Columns.Add(column)

            column = thisCtrl.Properties.Columns.CreateColumn()
            column.Caption = rm.GetString("COUNT")
            column.FieldName = "CNT"
            column.Alignment = DevExpress.Utils.HorzAlignment.Near
            thisCtrl.Properties.Columns.Add(column)

            InitLookUpEditor(thisCtrl, thisCtrl.Text)

            AsyncDataReciever.Ctl = Me
            AsyncDataReciever.objDB = PubObjDB
            Dim oDataset As New System.Data.DataSet
            oDatatableDistinctEponimo = New System.Data.DataTable(thisCtrl.Name)
            oDataset.Tables.Add(oDatatableDistinctEponimo)

            ' The subquery counts patients per non-empty EPONIMO. Joining it back yields one row
            ' per such patient, each with its surname's total, ordered so that common surnames
            ' come first.
            strSQL = "SELECT ASTHENEIS.EPONIMO,ASTHENEIS.ONOMA,ASTHENEIS.PATRONIMO,ASTHENEIS.NOMOSPERIOXI,ASTHENEIS.POLI,CNT_EPONIMA.CNT " & _
                     "FROM ASTHENEIS RIGHT JOIN (SELECT ASTHENEIS.EPONIMO,COUNT(ASTHENEIS.EPONIMO) AS CNT FROM ASTHENEIS WHERE ASTHENEIS.EPONIMO <> '' GROUP BY ASTHENEIS.EPONIMO ORDER BY ASTHENEIS.EPONIMO DESC) CNT_EPONIMA ON ASTHENEIS.EPONIMO=CNT_EPONIMA.EPONIMO " & _
                     "ORDER BY CNT_EPONIMA.CNT DESC"
            AsyncDataReciever.GetDatasetInNewThread(strSQL, oDataset, thisCtrl.Name, False, 0, False)
        End If
    End Sub
End Class
