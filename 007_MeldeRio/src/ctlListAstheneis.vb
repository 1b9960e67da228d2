' Lists patient records in a DevExpress grid, either for editing (add, show, delete) or as a
' picker that hands the chosen patient back to a caller. InitControl sets the list mode and
' restores the saved grid layout, then calls LoadGridData. LoadGridData either copies the rows
' already held by the shared list form's control or runs a SQL query on a background thread
' through cAsyncDataReceiver. The result arrives in AsyncDataReciever_onDatasetReturn, which
' refills the bound table, refocuses the previous patient and clears the LoadingData flag that
' blocks overlapping loads. Grid events keep the buttons and the parent form's title in step with
' the rows. Enter, double click and the Show button lead to ShowAstheni, which either opens the
' patient or, in select mode, fills EpilegmenosAsthenis and closes the form.
Imports MainWrk
Imports DataWrk
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base

Public Class ctlListAstheneis
    ''' <summary>
    ''' The receiver raises onDatasetReturn, onConnectionRetry and onDatabaseException, all handled
    ''' below; LoadGridData sets its objDB and Ctl again before every query.
    ''' </summary>
    Private WithEvents AsyncDataReciever As New cAsyncDataReceiver
    ''' <summary>
    ''' Set True at the end of InitControl and switched off briefly in GridAndReposiroty_KeyDown
    ''' around Application.DoEvents.
    ''' </summary>
    Private _CtlReady As Boolean = False
    Public Property CtlReady() As Boolean
        Get
            Return _CtlReady
        End Get
        Set(ByVal value As Boolean)
            _CtlReady = value
        End Set
    End Property

    ''' <summary>
    ''' Guard flag for LoadGridData. It is set when a load starts and cleared only in the Finally of
    ''' AsyncDataReciever_onDatasetReturn or in onDatabaseException, so a load requested in between
    ''' is dropped. The setter also shows or hides the loading label.
    ''' </summary>
    Private _LoadingData As Boolean = False
    Public Property LoadingData() As Boolean
        Get
            Return _LoadingData
        End Get
        Set(ByVal value As Boolean)
            _LoadingData = value
            lblLoadingData.Visible = value
        End Set
    End Property


    ''' <summary>
    ''' Called once by the host after the control is created. The list type is assigned before
    ''' LoadGridData because it picks the data source. The whole setup runs between BeginUpdate and
    ''' EndUpdate, so the grid repaints only once.
    ''' </summary>
    Public Sub InitControl(ByVal ListType As modEnums.ListType)
        GridCtlListAstheneis.ForceInitialize()
        GridCtlListAstheneis.BeginUpdate()

        Me.AstheneisListType = ListType
        LoadControlLayout()
        LoadGridData(False)

        Dim VScroll As DevExpress.XtraEditors.VScrollBar = modPublicMethods.GetXtraGirdVScrollBar(GridCtlListAstheneis)
        AddHandler VScroll.VisibleChanged, AddressOf VScrollBar_VisibleChanged
        ' Called once by hand because VisibleChanged fires only on later changes, so PanelTop is
        ' placed for the scroll bar's current state.
        VScrollBar_VisibleChanged(VScroll, Nothing)

        Me.CtlReady = True
        GridCtlListAstheneis.EndUpdate()
    End Sub

    ''' <summary>
    ''' Keeps PanelTop right-aligned inside the grid and clear of the vertical scroll bar. Example:
    ''' grid Right 800, PanelTop width 200 and a visible bar 17 wide give Left = 800 - 200 - 22 =
    ''' 578; with the bar hidden it is 800 - 200 - 5 = 595.
    ''' </summary>
    Private Sub VScrollBar_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim VScrollBar As DevExpress.XtraEditors.VScrollBar = DirectCast(sender, DevExpress.XtraEditors.VScrollBar)
        PanelTop.Left = GridCtlListAstheneis.Right - PanelTop.Width - CInt(IIf(VScrollBar.Visible, VScrollBar.Width + 5, 5))
    End Sub

    ''' <summary>
    ''' Starts a refresh of the list and returns at once when a load is still running. It beeps in
    ''' that case only if BeepIfStillLoading is True: the Refresh button passes True, and the other
    ''' calls pass False.
    ''' </summary>
    Public Sub LoadGridData(ByVal BeepIfStillLoading As Boolean)
        Try
            If LoadingData Then
                If BeepIfStillLoading Then Beep()
                Exit Sub
            End If

            LoadingData = True

            ' In select mode with the shared list form open, its table is copied and passed
            ' straight to the return handler. No query runs, and the handler finishes
            ' synchronously, clearing LoadingData before this method returns.
            If Me.AstheneisListType = modEnums.ListType.SelectList AndAlso PubFrmLstAstheneis IsNot Nothing Then
                'ta dedommena tou epilogika menoyn idia
                AsyncDataReciever_onDatasetReturn(PubFrmLstAstheneis.CtlListAstheneis1.BaseListAstheneis.Copy)
            Else
                ' The left joins keep patients that have no insurance fund or no provider; for
                ' those patients ASFAL_DESCRIPTION and PROVIDER_NAME come back null.
                Dim sSQL As String = "SELECT ASTHENEIS.ID, ASTHENEIS.ONOMA, ASTHENEIS.EPONIMO, ASTHENEIS.PATRONIMO, ASTHENEIS.DIEFTINSI, ASTHENEIS.NOMOSPERIOXI, ASTHENEIS.POLI, ASTHENEIS.TK, " & _
                                            "ASTHENEIS.FYLO, ASTHENEIS.EPAGELMA, ASTHENEIS.TAFTOTITA, ASTHENEIS.GENISI, ASTHENEIS.PERTIL1,ASTHENEIS.PERTIL2, ASTHENEIS.PERTIL3, ASTHENEIS.PERTIL4, " & _
                                            "ASTHENEIS.TIL1, ASTHENEIS.TIL2, ASTHENEIS.TIL3, ASTHENEIS.TIL4,ASTHENEIS.EMAIL, ASTHENEIS.ISTOSELIDA, ASTHENEIS.SISTISAS, ASTHENEIS.IMEROMINIAKATAXORISIS, ASTHENEIS.SIMIOSEIS," & _
                                            "ASTHENEIS.REMIND, ASTHENEIS.REMINDDAYS, ASTHENEIS.AFM, ASFALISTIKATAMEIA.DESCRIPTION AS ASFAL_DESCRIPTION, ASTHENEIS.MITRONIMO, ASTHENEIS.PROVIDERID,PROVIDERS.NAME AS PROVIDER_NAME,ASTHENEIS.AMKA, ASTHENEIS.PAYMENT_REMIND " & _
                                        "FROM ASTHENEIS " & _
                                        "LEFT OUTER JOIN ASFALISTIKATAMEIA ON ASFALISTIKATAMEIA.ID = ASTHENEIS.ASFALISTIKOTAMEIOID " & _
                                        "LEFT JOIN PROVIDERS ON PROVIDERS.ID = ASTHENEIS.PROVIDERID"


                AsyncDataReciever.objDB = PubObjDB
                AsyncDataReciever.Ctl = Me
                ' The result is handed back through this control's window, which a picker that is loaded
                ' before its ShowDialog does not have yet.
                If Not Me.IsHandleCreated Then Me.CreateHandle()
                Dim oDataset As New BaseListAstheneis
                ' A fresh typed dataset is filled under the ASTHENEIS_LIST table name, so the
                ' return handler can cast it and merge that table.
                AsyncDataReciever.GetDatasetInNewThread(sSQL, oDataset, oDataset.ASTHENEIS_LIST.TableName, True, 0, False)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Runs both for the async query result and for the copied dataset in select mode. The focused
    ''' patient's ID is read before the table is cleared, then used to refocus the same patient
    ''' among the new rows.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatasetReturn(ByVal oDataset As System.Data.DataSet) Handles AsyncDataReciever.onDatasetReturn
        Try
            GridCtlListAstheneis.BeginUpdate()
            Dim FocusedPatientID As Integer = 0
            If GridViewListAstheneis.GetFocusedRowCellValue(colID) IsNot Nothing Then FocusedPatientID = CType(GridViewListAstheneis.GetFocusedRowCellValue(colID), Integer)

            ' Clearing and merging into the existing table, instead of binding a new one, keeps
            ' the grid bound to the same DataTable object.
            Me.BaseListAstheneis.ASTHENEIS_LIST.Clear()
            Me.BaseListAstheneis.ASTHENEIS_LIST.Merge(TryCast(oDataset, BaseListAstheneis).ASTHENEIS_LIST)

            If FocusedPatientID > 0 Then
                SelectRowByPatientID(FocusedPatientID)
            Else
                ' When no patient was focused, focus moves to row handle -999997 on the surname
                ' column. The editor opens only when the parent form holds the focus, so a list
                ' refreshed in the background does not start editing.
                If GridViewListAstheneis.FocusedRowHandle <> -999997 Then
                    GridViewListAstheneis.FocusedRowHandle = -999997
                    GridViewListAstheneis.FocusedColumn = colEPONIMO
                    If Me.ParentForm.ContainsFocus Then GridViewListAstheneis.ShowEditor()
                End If
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' Both steps sit in Finally so they also run after an error; otherwise LoadingData
            ' would stay True and every later LoadGridData call would be dropped.
            GridCtlListAstheneis.EndUpdate()
            Me.LoadingData = False
        End Try
    End Sub

    Private Sub AsyncDataReciever_onConnectionRetry(ByVal ex As System.Exception, ByVal sSQL As String, ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry
        ' Retry is passed ByRef, so the value the shared handler sets goes back to the receiver
        ' that raised the event.
        modPublicVariables.PubObjDB_onConnectionError(ex, sSQL, Retry)
    End Sub

    Private Sub AsyncDataReciever_onDatabaseException(ByVal ex As System.Exception) Handles AsyncDataReciever.onDatabaseException
        ' A failed query never reaches onDatasetReturn, so the loading flag is cleared here to let
        ' the next refresh run.
        Me.LoadingData = False
        PubObjErr.ShowBadError(ex, "")
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ShowAstheni()
    End Sub

    Private Sub ShowAstheni()
        ' Does nothing when no row is selected. In select mode it selects the patient instead of
        ' opening the patient window; otherwise the focused row's ID goes to LoadPatient as a
        ' string.
        If GridViewListAstheneis.SelectedRowsCount <= 0 Then
        ElseIf Me.AstheneisListType = modEnums.ListType.SelectList Then 'inhibit show patient window during select
            SelectAstheni()
        Else
            Try
                Cursor.Current = Cursors.WaitCursor
                LoadPatient(CType(GridViewListAstheneis.GetFocusedRowCellValue(colID), String), True, False, Nothing)
            Catch ex As Exception
                PubObjErr.ShowBadError(ex, "")
            Finally
                Cursor.Current = Cursors.Default
            End Try
        End If
    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        modPublicMethods.AddNewPatient(False, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the two unbound columns from the table row at ListSourceRowIndex, which indexes the
    ''' data source and not the sorted or filtered view.
    ''' </summary>
    Private Sub GridViewListAstheneis_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GridViewListAstheneis.CustomUnboundColumnData

        If e.Column Is colUBColumnPhone AndAlso e.IsGetData Then
            ' The four PerTil and four Til values are taken with ToString, so null fields become
            ' empty strings. Both arrays then go to MakeSearatedString with " , " as the
            ' separator.
            Dim strPerTil() As String = New String() { _
            Me.BaseListAstheneis.ASTHENEIS_LIST.Rows(e.ListSourceRowIndex).Item("PerTil1").ToString, _
            Me.BaseListAstheneis.ASTHENEIS_LIST.Rows(e.ListSourceRowIndex).Item("PerTil2").ToString, _
            Me.BaseListAstheneis.ASTHENEIS_LIST.Rows(e.ListSourceRowIndex).Item("PerTil3").ToString, _
            Me.BaseListAstheneis.ASTHENEIS_LIST.Rows(e.ListSourceRowIndex).Item("PerTil4").ToString}

            Dim strTil() As String = New String() { _
            Me.BaseListAstheneis.ASTHENEIS_LIST.Rows(e.ListSourceRowIndex).Item("Til1").ToString, _
            Me.BaseListAstheneis.ASTHENEIS_LIST.Rows(e.ListSourceRowIndex).Item("Til2").ToString, _
            Me.BaseListAstheneis.ASTHENEIS_LIST.Rows(e.ListSourceRowIndex).Item("Til3").ToString, _
            Me.BaseListAstheneis.ASTHENEIS_LIST.Rows(e.ListSourceRowIndex).Item("Til4").ToString}

            e.Value = MakeSearatedString(strTil, strPerTil, "", " , ")

        ElseIf e.Column Is colUBColumnFylo AndAlso e.IsGetData Then
            ' FYLO is cast with CInt and mapped to a localized label; a value other than the three
            ' enum members leaves e.Value unset.
            Select Case CInt(Me.BaseListAstheneis.ASTHENEIS_LIST.Rows(e.ListSourceRowIndex).Item("FYLO"))
                Case modEnums.ENUM_FYLO.NA
                    e.Value = modPublicVariables.rm.GetString("WITHOUT_SELECTION")
                Case modEnums.ENUM_FYLO.FEMALE
                    e.Value = modPublicVariables.rm.GetString("FEMALE")
                Case modEnums.ENUM_FYLO.MALE
                    e.Value = modPublicVariables.rm.GetString("MALE")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The cursor position is hit-tested so that only a double click on a data row opens or selects
    ''' a patient; clicks on headers or on empty space do nothing.
    ''' </summary>
    Private Sub GridViewListAstheneis_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewListAstheneis.DoubleClick
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView
        view = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim RowHandle As Integer = getClickedRow(view, GridCtlListAstheneis.PointToClient(Cursor.Position))

        If view.IsDataRow(RowHandle) Then ShowAstheni()
    End Sub

    ''' <summary>
    ''' Returns the row handle under a point given in the grid control's client coordinates.
    ''' </summary>
    Private Function getClickedRow(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal pt As System.Drawing.Point) As Integer
        Dim hitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        hitInfo = view.CalcHitInfo(pt)
        getClickedRow = hitInfo.RowHandle
    End Function

    ''' <summary>
    ''' Works in this order: it refuses when HasRelatedInvoice returns a date, and it continues only
    ''' when IsfrmAsthenisLoaded returns False for this ID. It then asks for confirmation listing
    ''' the related records, deletes, and refreshes the open lists.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If GridViewListAstheneis.SelectedRowsCount <= 0 Then
                Exit Sub
            Else
                Dim PatientID As String = CType(GridViewListAstheneis.GetFocusedRowCellValue(colID), String)
                Dim dtRelatedInvoiceCreate As Date? = MainWrk.cAsthenis.HasRelatedInvoice(PatientID, PubObjDB)
                If dtRelatedInvoiceCreate IsNot Nothing Then
                    ' The related invoice's creation date is formatted into the localized warning
                    ' text.
                    MessageBox.Show(String.Format(rm.GetString("CANNOT_DELETE_PATIENT_RELATED_INVOICE"), dtRelatedInvoiceCreate), rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                If Not modPublicMethods.IsfrmAsthenisLoaded(PatientID, True) Then
                    If MessageBox.Show(rm.GetString("Q_SURE_DELETE_PATIENT") & vbCrLf & vbCrLf & rm.GetString("DELETE_PATIENT_AND_RELATED") & vbCrLf & rm.GetString("1_APPOINTMENTS") & vbCrLf & rm.GetString("2_RECALLS") & vbCrLf & rm.GetString("3_CHARGES") & vbCrLf & rm.GetString("4_PAYMENTS") & vbCrLf & rm.GetString("5_PATIENT_TREATMENT") & vbCrLf & rm.GetString("IMAGES_6"), rm.GetString("DELETE_PATIENT") & CType(GridViewListAstheneis.GetFocusedRowCellValue(colONOMA), String) & " " & CType(GridViewListAstheneis.GetFocusedRowCellValue(colEPONIMO), String), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then Exit Sub
                    Cursor.Current = Cursors.WaitCursor

                    Dim aPatient As New MainWrk.cAsthenis(PubObjDB)
                    aPatient.DiagrafiAstheniKaiSxetikwnEgrafwn(PatientID)

                    ' Refreshes without a beep; if a load is already running, this refresh is
                    ' skipped.
                    LoadGridData(False)
                    If PubFrmRecalls IsNot Nothing Then PubFrmRecalls.UpdateGridData(False)

                    If PubFrmAsthenisRandevou IsNot Nothing Then
                        PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.Appointments, True, False)

                        ' If the appointments control still holds the deleted patient as its list
                        ' selection, that selection is cleared so it no longer points at a removed
                        ' record.
                        If PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis(modEnums.Source.List) IsNot Nothing AndAlso CType(PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis(modEnums.Source.List), MainWrk.cPerson).ID = PatientID Then PubFrmAsthenisRandevou.CtlAppointments1.EpilegmenosAsthenis(modEnums.Source.List) = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Public Sub SelectRowByPatientID(ByVal PatientID As Integer)
        ' LocateByValue searches the ID column starting at row 0, and the handle it returns
        ' becomes the focused row.
        Me.GridViewListAstheneis.FocusedRowHandle = Me.GridViewListAstheneis.LocateByValue(0, colID, PatientID)
    End Sub

    Private Sub GridViewListAstheneis_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewListAstheneis.FocusedRowChanged
        UpdateButtonStates()
    End Sub

    Private Sub GridViewListAstheneis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewListAstheneis.KeyDown
        GridAndReposiroty_KeyDown(e)
    End Sub

    Public Sub GridAndReposiroty_KeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            ' Enter and Down are handled only when the view has rows. From row handle -999997,
            ' Down is marked handled and focus is set to row 0 so the grid does not move it again.
            ' Enter also moves to row 0 and then opens or selects the patient.
            If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) AndAlso GridViewListAstheneis.RowCount > 0 Then
                'πάτησε ενταρ και enadikso editor
                If GridViewListAstheneis.FocusedRowHandle = -999997 AndAlso e.KeyCode = Keys.Down Then e.Handled = True
                If GridViewListAstheneis.FocusedRowHandle = -999997 Then GridViewListAstheneis.FocusedRowHandle = 0
                If e.KeyCode = Keys.Enter Then
                    'remember to do it at error waring box.
                    CtlReady = False 'aplovei to lathos oi warning kai kafylaei na ginei click sto vathouli.
                    ' CtlReady is False while DoEvents processes queued messages, so code that
                    ' reads it during that pump sees the control as not ready. It is True again
                    ' before ShowAstheni runs.
                    Application.DoEvents()
                    CtlReady = True
                    ShowAstheni()
                End If
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub GridViewListAstheneis_LayoutUpgrade(ByVal sender As Object, ByVal e As DevExpress.Utils.LayoutUpgadeEventArgs) Handles GridViewListAstheneis.LayoutUpgrade
        ' Runs when a saved layout from version "1.0" is restored. It clears column filters, turns
        ' off the auto filter row and quick column hiding, and stops the surname column from being
        ' hidden.
        If e.PreviousVersion = "1.0" Then
            Me.GridViewListAstheneis.ClearColumnsFilter()
            Me.GridViewListAstheneis.OptionsView.ShowAutoFilterRow = False
            Me.GridViewListAstheneis.OptionsCustomization.AllowQuickHideColumns = False
            Me.colEPONIMO.OptionsColumn.AllowShowHide = False
        End If
    End Sub

    Private Sub GridViewListAstheneis_RowCountChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewListAstheneis.RowCountChanged
        If Me.ParentForm IsNot Nothing Then
            ' The title is the localized PATIENTS text with the visible row count, plus an
            ' asterisk when filtering hides rows. Example: 1,234 rows visible of 1,500 loaded
            ' gives "[1,234]*"; with all 1,500 visible there is no asterisk.
            Me.ParentForm.Text = String.Format("{0} [{1}]{2}", rm.GetString("PATIENTS"), String.Format("{0:n0}", Me.GridViewListAstheneis.RowCount), IIf(GridViewListAstheneis.RowCount <> Me.BaseListAstheneis.ASTHENEIS_LIST.Rows.Count, "*", ""))
            UpdateButtonStates()
        End If
    End Sub

    Private Sub UpdateButtonStates()
        ' Show, Delete and Select are enabled only when the view has rows and the focused handle
        ' is zero or more, so focus on a negative handle such as -999997 disables them.
        If GridViewListAstheneis.RowCount > 0 And GridViewListAstheneis.FocusedRowHandle >= 0 Then
            btnShow.Enabled = True
            btnDelete.Enabled = True
            btnEpilogi.Enabled = True
        Else
            btnShow.Enabled = False
            btnDelete.Enabled = False
            btnEpilogi.Enabled = False
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            LoadGridData(True)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid view to an Excel file the user picks, with Patients.xls as the default
    ''' name; TextExportMode.Text writes cell values as text. Nothing is written when the dialog is
    ''' cancelled or the name is blank.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim xlsOptions As New DevExpress.XtraPrinting.XlsExportOptions
            xlsOptions.ShowGridLines = True

            xlsOptions.TextExportMode = DevExpress.XtraPrinting.TextExportMode.Text
            Dim saveFilDia As New System.Windows.Forms.SaveFileDialog
            saveFilDia.FileName = "Patients.xls"
            If saveFilDia.ShowDialog = Windows.Forms.DialogResult.OK AndAlso saveFilDia.FileName.Trim <> "" Then
                GridViewListAstheneis.ExportToXls(saveFilDia.FileName, xlsOptions)
            End If
            xlsOptions = Nothing
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Prints on A4 landscape with fixed margins and the margin warning turned off. The
        ' document is built into PrintingSystem1 before the ribbon preview opens with the
        ' control's look and feel.
        PrintableComponentLink1.Landscape = True
        PrintableComponentLink1.Margins.Left = 39
        PrintableComponentLink1.Margins.Right = 39
        PrintableComponentLink1.Margins.Top = 59
        PrintableComponentLink1.Margins.Bottom = 59
        PrintableComponentLink1.PaperKind = Printing.PaperKind.A4
        PrintableComponentLink1.PrintingSystem.ShowMarginsWarning = False
        PrintableComponentLink1.CreateDocument(PrintingSystem1)
        PrintableComponentLink1.ShowRibbonPreview(Me.LookAndFeel)
    End Sub

    Public Sub LoadControlLayout()
        ' InitControl calls this before any data arrives, so the restored layout, and any
        ' LayoutUpgrade it triggers, applies to an empty grid.
        LoadGridLayout(GridViewListAstheneis)
    End Sub

    Public Sub SaveControlLayout()
        SaveGridLayout(Me.GridViewListAstheneis)
    End Sub

    Private Sub btnEpilogi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEpilogi.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' On success SelectAstheni closes the parent form, so the cursor reset in Finally runs
            ' after the form has closed.
            SelectAstheni()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private _EpilegmenosAsthenis As cAsthenis
    ''' <summary>
    ''' The setter forwards the value to ICaller with Source.List, which is how a picker hands the
    ''' chosen patient to the code that opened it; with no ICaller, only the field is set.
    ''' </summary>
    Public Property EpilegmenosAsthenis() As cAsthenis
        Get
            Return _EpilegmenosAsthenis
        End Get
        Set(ByVal value As cAsthenis)
            _EpilegmenosAsthenis = value
            If ICaller IsNot Nothing Then ICaller.EpilegmenosAsthenis(modEnums.Source.List) = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a cAsthenis from the focused row's grid values without reading the database again,
    ''' and beeps when no row is selected.
    ''' </summary>
    Private Sub SelectAstheni()
        If GridViewListAstheneis.SelectedRowsCount <= 0 Then
            Beep()
        Else
            Dim EpilegmenosPerson As New MainWrk.cAsthenis(PubObjDB)
            Dim AstheniID As String = CType(GridViewListAstheneis.GetFocusedRowCellValue(colID), String)
            With EpilegmenosPerson
                .ID = AstheniID
                .Onoma = CType(GridViewListAstheneis.GetFocusedRowCellValue(colONOMA), String)
                .Eponimo = CType(GridViewListAstheneis.GetFocusedRowCellValue(colEPONIMO), String)
                .Patronimo = CType(GridViewListAstheneis.GetFocusedRowCellValue(colPATRONIMO), String)
                .Epagelma = CType(GridViewListAstheneis.GetFocusedRowCellValue(colEPAGELMA), String)
                .Dieftinsi = CType(GridViewListAstheneis.GetFocusedRowCellValue(colDIEFTINSI), String)
                .Poli = CType(GridViewListAstheneis.GetFocusedRowCellValue(colPOLI), String)
                .NomosPerioxi = CType(GridViewListAstheneis.GetFocusedRowCellValue(colNOMOSPERIOXI), String)
                .AFM = CType(GridViewListAstheneis.GetFocusedRowCellValue(colAFM), String)
                ' PaymentRemind falls back to False and TheraponIatros to -1 through
                ' ConvertDBNull. PROVIDERID is read from ItemArray by column ordinal rather than
                ' through the typed row property.
                .PaymentRemind = modShared.ConvertDBNull(Of Boolean)(GridViewListAstheneis.GetFocusedRowCellValue(Me.BaseListAstheneis.ASTHENEIS_LIST.PAYMENT_REMINDColumn.ColumnName), False)
                .PerTil1 = CType(GridViewListAstheneis.GetFocusedDataRow, BaseListAstheneis.ASTHENEIS_LISTRow).PERTIL1
                .PerTil2 = CType(GridViewListAstheneis.GetFocusedDataRow, BaseListAstheneis.ASTHENEIS_LISTRow).PERTIL2
                .PerTil3 = CType(GridViewListAstheneis.GetFocusedDataRow, BaseListAstheneis.ASTHENEIS_LISTRow).PERTIL3
                .PerTil4 = CType(GridViewListAstheneis.GetFocusedDataRow, BaseListAstheneis.ASTHENEIS_LISTRow).PERTIL4
                .Til1 = CType(GridViewListAstheneis.GetFocusedDataRow, BaseListAstheneis.ASTHENEIS_LISTRow).TIL1
                .Til2 = CType(GridViewListAstheneis.GetFocusedDataRow, BaseListAstheneis.ASTHENEIS_LISTRow).TIL2
                .Til3 = CType(GridViewListAstheneis.GetFocusedDataRow, BaseListAstheneis.ASTHENEIS_LISTRow).TIL3
                .Til4 = CType(GridViewListAstheneis.GetFocusedDataRow, BaseListAstheneis.ASTHENEIS_LISTRow).TIL4
                .TheraponIatros = modShared.ConvertDBNull(Of Integer)(CType(GridViewListAstheneis.GetFocusedDataRow, BaseListAstheneis.ASTHENEIS_LISTRow).ItemArray(Me.BaseListAstheneis.ASTHENEIS_LIST.PROVIDERIDColumn.Ordinal), -1)
            End With
            ' The selection is stored and forwarded to ICaller before the parent form closes, so
            ' the caller already has it when the dialog returns.
            Me.EpilegmenosAsthenis = EpilegmenosPerson
            EpilegmenosPerson = Nothing
            AstheniID = Nothing
            Me.ParentForm.Close()
        End If
    End Sub

    Private _ListType As modEnums.ListType = modEnums.ListType.DataEdit
    ''' <summary>
    ''' Defaults to DataEdit. Setting the type shows the add/edit/delete panel for DataEdit and the
    ''' select panel for SelectList; any other value hides both panels.
    ''' </summary>
    Public Property AstheneisListType() As modEnums.ListType
        Get
            Return _ListType
        End Get
        Set(ByVal value As modEnums.ListType)
            _ListType = value
            Me.PanelBottomAddEditDelete.Visible = (value = modEnums.ListType.DataEdit)
            Me.PanelBottomSelect.Visible = (value = modEnums.ListType.SelectList)
        End Set
    End Property

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.ParentForm.Close()
    End Sub

    ''' <summary>
    ''' Receives the selected patient through its EpilegmenosAsthenis property; it stays Nothing
    ''' when the list is not used as a picker.
    ''' </summary>
    Private m_ICaller As IEpilogiAstheni
    Public Property ICaller() As IEpilogiAstheni
        Get
            Return m_ICaller
        End Get
        Set(ByVal value As IEpilogiAstheni)
            m_ICaller = value
        End Set
    End Property

    Private Sub ctlListAstheneis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The top panel takes the grid group panel's skin color, but only when the main form
        ' exists.
        If PubFrmMain IsNot Nothing Then

            PanelTop.BackColor = DevExpress.Skins.GridSkins.GetSkin(GridCtlListAstheneis.LookAndFeel)(DevExpress.Skins.GridSkins.SkinGridGroupPanel).Color.BackColor2
        End If
    End Sub

    Private Sub RepositoryItemMemoEditAutoHeight_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemMemoEditAutoHeight.KeyDown
        ' Routes key presses from the memo cell editor to the grid's key handler, so Enter inside
        ' an open editor also opens or selects the patient.
        GridAndReposiroty_KeyDown(e)
    End Sub



End Class
