' Shows one patient's treatments in a DevExpress grid grouped by treatment category, and lets the
' user move treatments between plans. InitControl or LoadGridData sends a query through a
' background receiver. Its onDatasetReturn handler replaces the bound table, adds placeholder
' group rows and restores focus. The LoadingData flag is shared between the request and the result
' handlers, so only one load runs at a time; it is cleared when data or a database error comes
' back. Row clicks record the clicked category and alternate-plan description, which the
' context-menu actions use before reloading and raising events so the host can redraw.
Imports MainWrk
Imports MainWrk.modEnums

Public Class ctlPatientTreatment
    ''' <summary>
    ''' Raised from RowClick only when the clicked row's category differs from the last one
    ''' recorded.
    ''' </summary>
    Public Event SelectedTreatmentCategoryChanged(ByVal TreatmentCategory As TreatmentCategory)
    Public Event SelectedAltTreatDescriptionChanged(ByVal SelectedAltTreatDescription As String)
    Public Event OnBarButtonItemProepiskopisiSxediouTherapeiasItemClick()
    ''' <summary>
    ''' Carries the treatment ID as text; placeholder rows with an ID of 0 or below never raise it.
    ''' </summary>
    Public Event DoubleClickOnPatientTreatment(ByVal PatientTreatmentID As String)
    ''' <summary>
    ''' Raised after converting a recommended treatment has inserted an automatic charge.
    ''' </summary>
    Public Event ChargesModified()
    ''' <summary>
    ''' Raised after either context-menu action has written its changes and requested a reload.
    ''' </summary>
    Public Event DrawPatientTreatments()
#Region "Control Handler Declarations"
    ''' <summary>
    ''' Runs the query off the UI thread and reports back through onDatasetReturn, onConnectionRetry
    ''' and onDatabaseException.
    ''' </summary>
    Private WithEvents AsyncDataReciever As New cAsyncDataReceiver
#End Region
#Region "Public Variables"
    ''' <summary>
    ''' Set once the first load has been requested, not when its data has arrived.
    ''' </summary>
    Public Property CtlReady As Boolean = False
    ''' <summary>
    ''' Category that is focused, expanded and scrolled into view when the first dataset arrives.
    ''' </summary>
    Public Property DefaultTreatmentCategory As modEnums.TreatmentCategory
    ''' <summary>
    ''' True until the first dataset is handled; it makes that result focus DefaultTreatmentCategory
    ''' instead of restoring the previous focus.
    ''' </summary>
    Public Property FirstRun As Boolean = True

    Private mSelectedAltTreatDescription As String
    ''' <summary>
    ''' Set by RowClick from the group value with its leading category digit removed, or Nothing for
    ''' groups without an alternate description; read by the transfer action.
    ''' </summary>
    Public Property SelectedAltTreatDescription As String
        Get
            Return mSelectedAltTreatDescription
        End Get
        Set(ByVal Value As String)
            mSelectedAltTreatDescription = Value
        End Set
    End Property

    Private _LoadingData As Boolean = False
    ''' <summary>
    ''' Guard against overlapping loads; the setter also shows or hides the loading label so the
    ''' user sees that a request is pending.
    ''' </summary>
    Public Property LoadingData As Boolean
        Get
            Return _LoadingData
        End Get
        Set(ByVal Value As Boolean)
            _LoadingData = Value
            Me.lblLoadingData.Visible = Value
        End Set
    End Property
#End Region
#Region "Procedures"
    ''' <summary>
    ''' BeginUpdate and EndUpdate both run before the asynchronous data arrives, so they only
    ''' bracket the request; the result handler does its own update bracketing.
    ''' </summary>
    Public Sub InitControl(ByVal sPatientID As String)
        Me.PatientID = sPatientID
        Me.GridCtlTreat.BeginUpdate()
        Me.LoadGridData(False, PatientID)
        Me.CtlReady = True
        Me.GridCtlTreat.EndUpdate()

    End Sub
    Private _PatientID As String
    Public Property PatientID() As String
        Get
            Return _PatientID
        End Get
        Set(ByVal Value As String)
            _PatientID = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns at once while a previous load is outstanding, beeping if asked, so a second request
    ''' is dropped rather than queued.
    ''' </summary>
    Public Sub LoadGridData(ByVal BeepIfStillLoading As Boolean, ByVal PatientID As String)
        Try
            If LoadingData = True Then
                If BeepIfStillLoading Then
                    Beep()
                End If
                Exit Sub
            End If
            LoadingData = True
            ' Deal with Patient Treatment
            Dim st As String
            Dim nPatientID As Long
            ' A non-numeric ID leaves nPatientID at 0, so the query then filters on PATIENTID = 0;
            ' formatting a Long keeps the value numeric in the SQL text.
            Long.TryParse(PatientID, nPatientID)
            ' CustomTreatCatAndAltTreatDesc joins the category code with the alternate
            ' description: category 1 with description 'Implants' gives '1Implants', while a plain
            ' recommended row gives '1'. This value separates alternate plans from the main plan,
            ' and RowClick strips the first character back off. Rows with negative categories are
            ' excluded, and categories are sorted descending.
            st = String.Format("SELECT   PATIENTTREATMENT.ID,   PATIENTTREATMENT.PATIENTID,   PATIENTTREATMENT.TOOTHNUMBER,   PATIENTTREATMENT.TREATMENTWORK,   PATIENTTREATMENT.PRICE,   PATIENTTREATMENT.DATEADDED,   PATIENTTREATMENT.TREATMENTCATEGORY,   PATIENTTREATMENT.NOTES,   PATIENTTREATMENT.AUTOXREWSI,   PATIENTTREATMENT.XRWMA,   PATIENTTREATMENT.GEFYRAAPO,   PATIENTTREATMENT.GEFYRAEWS,   PATIENTTREATMENT.Z_ORDER,   PATIENTTREATMENT.PANW,   PATIENTTREATMENT.KATW,   PATIENTTREATMENT.ARISTERA,   PATIENTTREATMENT.DEKSIA,   PATIENTTREATMENT.KENTROA,   PATIENTTREATMENT.KENTROD,   PATIENTTREATMENT.AFXENIKA,   PATIENTTREATMENT.EPIFANEIAS,   PATIENTTREATMENT.VOTHRIOU,   PATIENTTREATMENT.PERIOXI_FRAGMOU,   PATIENTTREATMENT.ALT_TREATMENT_DESCRIPTION,   PATIENTTREATMENT.TREATMENTCATEGORY || COALESCE(PATIENTTREATMENT.ALT_TREATMENT_DESCRIPTION, '') AS CustomTreatCatAndAltTreatDesc,   TREATMENTWORKS.DESCRIPTION , TREATMENTWORKS.EPILOGIGEFYRAS, TREATMENTWORKS.ERGASIA_FRAGMOY FROM   PATIENTTREATMENT   INNER JOIN TREATMENTWORKS ON (PATIENTTREATMENT.TREATMENTWORK = TREATMENTWORKS.ID) WHERE PATIENTTREATMENT.PATIENTID = {0} AND PATIENTTREATMENT.TREATMENTCATEGORY > -1 ORDER BY   PATIENTTREATMENT.TREATMENTCATEGORY DESC ", nPatientID)
            ' The receiver needs the database object and this control before the request starts;
            ' the dataset comes back in onDatasetReturn.
            Me.AsyncDataReciever.objDB = PubObjDB
            Me.AsyncDataReciever.Ctl = Me

            Dim o As New MainWrk.dsPatientTreatment
            AsyncDataReciever.GetDatasetInNewThread(st, o, o.PatientTreatment.TableName, True, 0, False)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Focus information is read before the table is cleared, because clearing and merging rebuild
    ''' the grid rows and their handles.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatasetReturn(ByVal oDataset As System.Data.DataSet) Handles AsyncDataReciever.onDatasetReturn
        Dim UpdateEnded As Boolean = False
        Try
            Me.GridCtlTreat.BeginUpdate()
            Dim SelectedRowHandle As Integer
            Dim IsGroupRowSelected As Boolean
            Dim PatientTreatmentIDSelected As Integer = 0
            Dim SelectedTreatmentCategory As TreatmentCategory
            IsGroupRowSelected = Me.GridViewTreat.IsGroupRow(Me.GridViewTreat.FocusedRowHandle)
            SelectedRowHandle = Me.GridViewTreat.FocusedRowHandle
            SelectedTreatmentCategory = CType(Me.GridViewTreat.GetRowCellValue(GridViewTreat.FocusedRowHandle, colTreatmentCategory), TreatmentCategory)
            If Me.GridViewTreat.GetFocusedRowCellValue(colID) IsNot Nothing Then
                PatientTreatmentIDSelected = CType(Me.GridViewTreat.GetFocusedRowCellValue(colID), Integer)
            End If
            Dim oNewPatientTreatmentDataTable As dsPatientTreatment.PatientTreatmentDataTable
            oNewPatientTreatmentDataTable = CType(oDataset, MainWrk.dsPatientTreatment).PatientTreatment
            ' Clear followed by Merge replaces the contents of the bound table in place, so the
            ' grid keeps the same data source object.
            DsPatientTreatment1.PatientTreatment.Clear()
            DsPatientTreatment1.PatientTreatment.Merge(oNewPatientTreatmentDataTable)
            ' Placeholder rows are added after the merge so each category group appears even when
            ' the patient has no treatments in it.
            FixGroupRows()

            ' The flag is set before EndUpdate so the Finally block does not end the update a
            ' second time if a later step throws.
            UpdateEnded = True
            GridCtlTreat.EndUpdate()

            ' The first run selects the default category. A previously focused group row is
            ' restored by its handle, which relies on the group order being unchanged. A focused
            ' data row is found again by its treatment ID, falling back to its category.
            If (IsGroupRowSelected) Or (FirstRun) Then
                If FirstRun Then
                    SelectTreatmentCategory(DefaultTreatmentCategory, True, True)
                Else
                    GridViewTreat.FocusedRowHandle = SelectedRowHandle
                End If
            Else
                SelectRowByPatientID(PatientTreatmentIDSelected, SelectedTreatmentCategory)
            End If
            FirstRun = False
            GridViewTreat.ExpandAllGroups()
        Catch Ex As Exception
            pubObjErr.ShowBadError(Ex, "")
        Finally
            ' LoadingData is cleared here in every outcome so later loads are not blocked.
            If Not UpdateEnded Then GridCtlTreat.EndUpdate()
            LoadingData = False
        End Try
    End Sub
    ''' <summary>
    ''' Group rows use negative handles -1, -2 and so on; this walks down until a handle is invalid
    ''' and returns the last valid one. For example, with -1 to -3 valid and -4 invalid it returns
    ''' -3, and with no group rows it returns 0.
    ''' </summary>
    Private Function GetLastGroupRowHandle() As Integer
        Dim i As Integer = -1
        Do
            If GridViewTreat.IsValidRowHandle(i) = False Then
                Return i + 1
            Else
                i = i - 1
            End If

        Loop While i >= Int32.MinValue
        Return 0
    End Function
    ''' <summary>
    ''' Gives each of the three categories a group by adding a placeholder row with a negative ID
    ''' for any category not seen among the current group rows. The scan only runs when the view has
    ''' fewer than three grouping columns; otherwise all three flags stay False and all three
    ''' placeholders are added.
    ''' </summary>
    Private Sub FixGroupRows()
        Dim ExistingTreatmentFound As Boolean = False
        Dim RecommendedTreatmentFound As Boolean = False
        Dim AltTreatmentFound As Boolean = False
        If (GridViewTreat.GroupCount < 3) Then
            Dim OrigRowHandle As Integer = -1
            ' Walks group-row handles -1, -2 and so on until the first invalid one, reading the
            ' category of the row behind each group.
            While GridViewTreat.IsValidRowHandle(OrigRowHandle)
                Dim NewRow As dsPatientTreatment.PatientTreatmentRow = CType(GridViewTreat.GetDataRow(OrigRowHandle), dsPatientTreatment.PatientTreatmentRow)
                If NewRow.TreatmentCategory = TreatmentCategory.ExistingTreatment Then
                    ExistingTreatmentFound = True
                ElseIf NewRow.TreatmentCategory = TreatmentCategory.RecommendedTreatment Then
                    RecommendedTreatmentFound = True
                ElseIf NewRow.TreatmentCategory = TreatmentCategory.AlternativeTreatment Then
                    AltTreatmentFound = True
                End If
                OrigRowHandle = OrigRowHandle - 1
            End While
        End If

        ' Placeholder IDs -1, -2 and -3 are distinct from one another. The last argument matches
        ' the CustomTreatCatAndAltTreatDesc value of a plain row of that category ('0', '1', '2'),
        ' so each placeholder falls into the same group as the real rows. Display code blanks the
        ' date and tooth of any row with an ID of 0 or below.
        If Not ExistingTreatmentFound Then
            'add a group-line for existing treatments
            DsPatientTreatment1.PatientTreatment.AddPatientTreatmentRow(-1, -1, -1S, -1, -1, Now, 0S, "", Nothing, False, "", -1, -1, -1, False, False, False, False, False, False, False, False, False, "", 0, False, False, Nothing, "0")
        End If
        If Not RecommendedTreatmentFound Then
            'add a group-line for recommended treatments
            DsPatientTreatment1.PatientTreatment.AddPatientTreatmentRow(-2, -1, -1S, -1, -1, Now, 1S, "", Nothing, False, "", -1, -1, -1, False, False, False, False, False, False, False, False, False, "", 0, False, False, Nothing, "1")
        End If
        If Not AltTreatmentFound Then
            'add a group-line for other doctors' treatments
            DsPatientTreatment1.PatientTreatment.AddPatientTreatmentRow(-3, -1, -1S, -1, -1, Now, 2S, "", Nothing, False, "", -1, -1, -1, False, False, False, False, False, False, False, False, False, "", 0, False, False, Nothing, "2")
        End If
    End Sub
    ''' <summary>
    ''' The parameter is matched against colID, the treatment ID, starting at row handle 0. If no
    ''' row matches, for example after the treatment has changed category, focus goes to the group
    ''' of TreatCat without expanding or scrolling.
    ''' </summary>
    Public Sub SelectRowByPatientID(ByVal PatientID As Integer, ByVal TreatCat As TreatmentCategory)
        Dim RowHandle As Integer
        RowHandle = GridViewTreat.LocateByValue(0, Me.colID, PatientID)
        If RowHandle >= 0 Then
            GridViewTreat.FocusedRowHandle = RowHandle
        Else
            Me.SelectTreatmentCategory(TreatCat, False, False)
        End If
    End Sub
    ''' <summary>
    ''' Focuses the first group row whose category equals TreatCat, scanning handles -1, -2 and so
    ''' on; if none matches, focus is left unchanged. ForceExpand and EnsureVisible optionally open
    ''' that group and scroll to it.
    ''' </summary>
    Public Sub SelectTreatmentCategory(ByVal TreatCat As TreatmentCategory, ByVal ForceExpand As Boolean, ByVal EnsureVisible As Boolean)
        Dim RowHandle As Integer = -1
        While GridViewTreat.IsValidRowHandle(RowHandle)
            Dim drv As DataRow = GridViewTreat.GetDataRow(RowHandle)
            Dim NewRow As dsPatientTreatment.PatientTreatmentRow = CType(drv, dsPatientTreatment.PatientTreatmentRow)
            If NewRow.TreatmentCategory = CType(TreatCat, Integer) Then
                GridViewTreat.FocusedRowHandle = RowHandle
                If ForceExpand Then GridViewTreat.ExpandGroupRow(RowHandle)
                If EnsureVisible Then GridViewTreat.MakeRowVisible(RowHandle, False)
                Exit While
            End If
            RowHandle = RowHandle - 1
        End While
    End Sub
    ''' <summary>
    ''' Hands the retry decision to the shared connection-error handler, which sets Retry by
    ''' reference.
    ''' </summary>
    Private Sub AsyncDataReciever_onConnectionRetry(ByVal ex As Exception, ByVal sSQL As String, ByRef Retry As Boolean) Handles AsyncDataReciever.onConnectionRetry
        pubObjDB_onConnectionError(ex, sSQL, Retry)
    End Sub
    ''' <summary>
    ''' LoadingData is cleared here because onDatasetReturn does not run for a failed query, and a
    ''' stuck flag would block every later load.
    ''' </summary>
    Private Sub AsyncDataReciever_onDatabaseException(ByVal ex As Exception) Handles AsyncDataReciever.onDatabaseException
        LoadingData = False
        pubObjErr.ShowBadError(ex, "")
    End Sub
    ''' <summary>
    ''' Only the category, date and tooth columns are rewritten; other columns keep their default
    ''' text.
    ''' </summary>
    Private Sub GridViewTreat_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridViewTreat.CustomColumnDisplayText
        Dim PatTreatRow As dsPatientTreatment.PatientTreatmentRow
        Try
            If (Me.GridViewTreat.IsGroupRow(e.RowHandle)) OrElse (Me.GridViewTreat.IsDataRow(e.RowHandle)) Then
                Dim drv As DataRow
                drv = Me.GridViewTreat.GetDataRow(e.RowHandle)
                PatTreatRow = CType(drv, dsPatientTreatment.PatientTreatmentRow)
                If e.Column Is colCustomTreatCatAndAltTreatDesc Then
                    ' Category 1 with an alternate description shows as the alternate-plan label,
                    ' ' : ' and the description; without a description it is the main recommended
                    ' plan. Codes outside 0 to 2 keep their raw text.
                    Select Case PatTreatRow.TreatmentCategory
                        Case 0 : e.DisplayText = rm.GetString("EXISTING_TREATMENT")
                        Case 1
                            If (PatTreatRow.IsALT_TREATMENT_DESCRIPTIONNull) Then
                                e.DisplayText = rm.GetString("RECOMMENDED_TREATMENT_PLAN")
                            Else
                                e.DisplayText = rm.GetString("ALTERNATE_TREATMENT_PLAN") & " : " & PatTreatRow.ALT_TREATMENT_DESCRIPTION
                            End If
                        Case 2 : e.DisplayText = rm.GetString("OTHER_DOCTOR_TREATMENT")
                    End Select
                ElseIf e.Column Is colDateAdded Then
                    'empty date added if it is a group row
                    If PatTreatRow.ID <= 0 Then
                        e.DisplayText = ""
                    End If
                ElseIf e.Column Is colToothNumber Then
                    'empty toothnumber if it is a group row
                    If PatTreatRow.ID <= 0 Then
                        e.DisplayText = ""
                    Else
                        ' Real rows get tooth text built by cTooth from the tooth number and the
                        ' row's GefyraApo, GefyraEws and PERIOXI_FRAGMOU values.
                        e.DisplayText = cTooth.GetToothDescriptionForPatientTreatment(PubToothCollection, rm, PatTreatRow.ToothNumber, PatTreatRow.GefyraApo, PatTreatRow.GefyraEws, PatTreatRow.PERIOXI_FRAGMOU, modEnums.PerioxiErgasiasFormatting.TooltipWithBackSlash, False, False)
                    End If
                End If
            End If
        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' Colours each group caption by category (blue, red or green); other categories keep the
    ''' default colour.
    ''' </summary>
    Private Sub GridViewTreat_CustomDrawGroupRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs) Handles GridViewTreat.CustomDrawGroupRow
        Dim drv As DataRow
        drv = Me.GridViewTreat.GetDataRow(e.RowHandle)
        Dim PatTreatRow As dsPatientTreatment.PatientTreatmentRow
        PatTreatRow = CType(drv, dsPatientTreatment.PatientTreatmentRow)
        Select Case PatTreatRow.TreatmentCategory
            Case TreatmentCategory.ExistingTreatment : e.Appearance.ForeColor = Color.Blue
            Case TreatmentCategory.RecommendedTreatment : e.Appearance.ForeColor = Color.Red
            Case TreatmentCategory.OtherDoctorTreatment : e.Appearance.ForeColor = Color.Green
        End Select
    End Sub
    ''' <summary>
    ''' The row under the cursor is found by hit-testing rather than by using the focused row;
    ''' placeholder rows have IDs of 0 or below and only beep.
    ''' </summary>
    Private Sub GridViewTreat_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewTreat.DoubleClick
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim pt As Point = Me.GridCtlTreat.PointToClient(Cursor.Position)
        Dim rowHandle As Integer = getClickedRow(view, pt)
        If view.IsDataRow(rowHandle) Then
            Dim TreatID As Integer = CType(GridViewTreat.GetRowCellValue(rowHandle, colID), Integer)
            If TreatID > 0 Then
                RaiseEvent DoubleClickOnPatientTreatment(CStr(TreatID))
            Else
                Beep()
            End If
        End If
    End Sub

    Private Function getClickedRow(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal pt As Point) As Integer
        Dim hitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(pt)
        getClickedRow = hitInfo.RowHandle
    End Function
    Private Sub GridViewTreat_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridViewTreat.PopupMenuShowing
        ' Suppresses the grid's built-in context menu; RowClick shows PopupMenuTreatment itself.
        e.Allow = False
    End Sub
    ''' <summary>
    ''' Runs on every click, recording the category and alternate description before deciding on the
    ''' right-click menu.
    ''' </summary>
    Private Sub GridViewTreat_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridViewTreat.RowClick
        Dim SelectedRowCategory As TreatmentCategory
        SelectedRowCategory = Nothing

        'Notify subscribers about change of selected Treatment Category 
        SelectedRowCategory = CType(CType(Me.GridViewTreat.GetDataRow(e.RowHandle), dsPatientTreatment.PatientTreatmentRow).TreatmentCategory, TreatmentCategory)
        ' The field starts at TreatmentCategory.None, so repeated clicks within one category do
        ' not raise the event again.
        If SelectedRowCategory <> Me.SelectedTreatmentCategory Then
            Me.SelectedTreatmentCategory = SelectedRowCategory
            RaiseEvent SelectedTreatmentCategoryChanged(SelectedRowCategory)
        End If

        'Notify subscribers about change of Alternate Treatment's Description
        Dim GroupRowValue_Str As String = CStr(Me.GridViewTreat.GetGroupRowValue(e.RowHandle))
        ' The group value is the CustomTreatCatAndAltTreatDesc text, so '1Implants' gives
        ' 'Implants'; a one-character value, like '1' for the main plan, means there is no
        ' alternate description. The description event is raised on every click, even when the
        ' value is unchanged.
        If GroupRowValue_Str IsNot Nothing AndAlso GroupRowValue_Str.Length > 1 Then
            'remove Treatment Category from begining
            Me.SelectedAltTreatDescription = GroupRowValue_Str.Substring(1)
        Else
            Me.SelectedAltTreatDescription = Nothing
        End If
        RaiseEvent SelectedAltTreatDescriptionChanged(Me.SelectedAltTreatDescription)


        ' Three menu layouts. A recommended data row, when the focused row's ID is not the -2
        ' placeholder, gets the convert-to-existing item. The main recommended group ('1') gets
        ' neither item. A group whose first data row has an alternate description gets the
        ' transfer item. Other rows show no menu.
        If e.Button = MouseButtons.Right Then
            If GridViewTreat.IsDataRow(e.RowHandle) AndAlso _
                (CType(Me.GridViewTreat.GetRowCellValue(e.RowHandle, Me.colTreatmentCategory), Short) = CType(TreatmentCategory.RecommendedTreatment, Short)) AndAlso _
                (Me.GridViewTreat.GetRowCellValue(Me.GridViewTreat.FocusedRowHandle, colID) IsNot Nothing) AndAlso _
                (Me.GridViewTreat.GetRowCellValue(Me.GridViewTreat.FocusedRowHandle, colID).ToString() <> "-2") Then

                Me.BarButtonItemTransferAltTreatToRecomTreat.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.BarButtonItemAllagiSeYparxousa.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Me.PopupMenuTreatment.ShowPopup(Me.GridCtlTreat.PointToScreen(e.Location))
            ElseIf (Me.GridViewTreat.IsGroupRow(e.RowHandle)) AndAlso (CStr(Me.GridViewTreat.GetRowCellValue(GridViewTreat.GetDataRowHandleByGroupRowHandle(e.RowHandle), colCustomTreatCatAndAltTreatDesc)) = "1") Then

                Me.BarButtonItemTransferAltTreatToRecomTreat.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.BarButtonItemAllagiSeYparxousa.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.PopupMenuTreatment.ShowPopup(Me.GridCtlTreat.PointToScreen(e.Location))
            ElseIf Me.GridViewTreat.IsGroupRow(e.RowHandle) AndAlso (Me.GridViewTreat.GetRowCellValue(GridViewTreat.GetDataRowHandleByGroupRowHandle(e.RowHandle), colALT_TREATMENT_DESCRIPTION) IsNot DBNull.Value) Then

                Me.BarButtonItemTransferAltTreatToRecomTreat.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Me.BarButtonItemAllagiSeYparxousa.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.PopupMenuTreatment.ShowPopup(Me.GridCtlTreat.PointToScreen(e.Location))
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Last category reported through SelectedTreatmentCategoryChanged; RowClick compares against
    ''' it to avoid repeat events.
    ''' </summary>
    Private SelectedTreatmentCategory As TreatmentCategory = TreatmentCategory.None

    ''' <summary>
    ''' Group rows and invalid handles yield 0, the code the display treats as existing treatment,
    ''' so the convert action then does nothing.
    ''' </summary>
    Private Function GetSelectedTreatmentCategory() As TreatmentCategory
        If Me.GridViewTreat.IsDataRow(Me.GridViewTreat.FocusedRowHandle) Then
            Return CType(Me.GridViewTreat.GetRowCellValue(Me.GridViewTreat.FocusedRowHandle, Me.colTreatmentCategory), Short)
        Else
            Return CType(0, Short)
        End If
    End Function
    ''' <summary>
    ''' Converts the focused recommended treatment into an existing one; other categories return
    ''' without changes.
    ''' </summary>
    Private Sub BarButtonItemAllagiSeYparxousa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemAllagiSeYparxousa.ItemClick
        Try
            Dim NewAnalisisSeYparxsoum As cPatientTreatment
            Dim AnalisisSeYparxsouIDCopy As String
            Dim TreatCat As TreatmentCategory
            Dim ComplainText As String
            TreatCat = Me.GetSelectedTreatmentCategory

            Select Case TreatCat
                Case TreatmentCategory.RecommendedTreatment
                    NewAnalisisSeYparxsoum = New cPatientTreatment
                    NewAnalisisSeYparxsoum.oDB = PubObjDB
                    AnalisisSeYparxsouIDCopy = CStr(GridViewTreat.GetRowCellValue(GridViewTreat.FocusedRowHandle, colID))
                    ' The record is loaded by ID, and its original DateAdded goes into the note
                    ' before DateAdded is overwritten, so the note keeps the date the treatment
                    ' was planned.
                    NewAnalisisSeYparxsoum.LipsiStixeiwn(AnalisisSeYparxsouIDCopy)
                    ComplainText = String.Format("{0}: {1}", rm.GetString("TREATMENT_PLAN"), NewAnalisisSeYparxsoum.DateAdded.ToShortDateString)
                    If NewAnalisisSeYparxsoum.Notes = "" Then
                        NewAnalisisSeYparxsoum.Notes = ComplainText
                    Else
                        ' Existing notes are kept below the plan line, separated by a newline.
                        NewAnalisisSeYparxsoum.Notes = String.Format("{0}{1}{2}", ComplainText, vbNewLine, NewAnalisisSeYparxsoum.Notes)
                    End If
                    NewAnalisisSeYparxsoum.DateAdded = Now
                    NewAnalisisSeYparxsoum.TreatmentCategory = TreatmentCategory.ExistingTreatment
                    NewAnalisisSeYparxsoum.AltTreatDescription = Nothing
                    NewAnalisisSeYparxsoum.Modify()
                    ' When the treatment is marked for automatic charging, a charge for its price
                    ' is inserted, linked to the treatment ID and noted with the tooth
                    ' description; PubToothCollection is indexed by the tooth number.
                    If NewAnalisisSeYparxsoum.AutoXrewsiAstheni Then
                        Dim NewCharge As New cCharge(PubObjDB)
                        NewCharge.Host = Hosts.PatientTreatment
                        NewCharge.HostID = NewAnalisisSeYparxsoum.PatientID
                        NewCharge.TransactionDate = Now
                        NewCharge.Value = NewAnalisisSeYparxsoum.Price
                        NewCharge.RelatedTreatmentID = NewAnalisisSeYparxsoum.ID
                        NewCharge.Notes = PubToothCollection(CInt(NewAnalisisSeYparxsoum.ToothNumber)).ToothDescription
                        NewCharge.Insert()
                        RaiseEvent ChargesModified()
                    End If
                    ' Focusing the recommended group first makes the reload's focus restore take
                    ' the group-row path instead of searching for the moved treatment.
                    SelectTreatmentCategory(TreatmentCategory.RecommendedTreatment, False, False)

                    ' Passing True beeps if a load is still pending, in which case this reload is
                    ' skipped.
                    LoadGridData(True, Me.PatientID)
                    RaiseEvent DrawPatientTreatments()
                Case TreatmentCategory.ExistingTreatment
                    Exit Sub
                Case TreatmentCategory.AlternativeTreatment
                    Exit Sub
            End Select
        Catch Ex As Exception
            pubObjErr.ShowBadError(Ex, "")
        End Try
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Passes SelectedAltTreatDescription, set by the RowClick that opened this menu, to
    ''' MoveAlternateTreatToRecommendedTreat for this patient, then focuses the recommended group
    ''' and reloads.
    ''' </summary>
    Private Sub BarButtonItemTransferAltTreatToRecomTreat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemTransferAltTreatToRecomTreat.ItemClick
        Try
            Dim objCtl As New cPatientTreatment
            objCtl.oDB = PubObjDB
            objCtl.MoveAlternateTreatToRecommendedTreat(Me.PatientID, Me.SelectedAltTreatDescription)

            SelectTreatmentCategory(TreatmentCategory.RecommendedTreatment, False, False)

            LoadGridData(True, Me.PatientID)
            RaiseEvent DrawPatientTreatments()
        Catch ex As Exception
            pubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only forwards the click to the host.
    ''' </summary>
    Private Sub BarButtonItemProepiskopisiSxediouTherapeias_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemProepiskopisiSxediouTherapeias.ItemClick
        RaiseEvent OnBarButtonItemProepiskopisiSxediouTherapeiasItemClick()
    End Sub
End Class
