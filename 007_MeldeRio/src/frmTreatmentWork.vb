' Windows form that edits one treatment work record. It fills its lookup combos when constructed,
' shows a stored record through LoadTreatmentWork, copies the control values back into a
' cTreatmentWork on save, and draws live previews with a cTreatmentDesigner. Nearly every input
' control raises _DataChanged_, which marks the form unsaved through DataSaved and redraws the
' preview. DataSaved and NewRecord decide whether Save and Delete are enabled. Save goes through
' ValidateFields and delete goes through related-record checks, and each then refreshes the open
' list form through SendChanges. Preview draws nothing until AllowPreview is set, and it reads the
' MapsPath that TreatmentInit assigns.
Imports MainWrk
Imports GenLib

Public Class frmTreatmentWork

    ''' <summary>
    ''' Backing field for NewRecord; btnSave_Click reads it to choose between Prosthiki and
    ''' Metavoli.
    ''' </summary>
    Private mvarNewRecord As Boolean
    ''' <summary>
    ''' Starts True, so a form that was never edited closes without the save prompt in the Closing
    ''' handler.
    ''' </summary>
    Public mvarDataSaved As Boolean = True
    Private ofrmTitle As cfrmWorks = New cfrmWorks
    ''' <summary>
    ''' The record being edited. FillObjTreatmentWork writes into it on save, and LoadTreatmentWork
    ''' reads into it.
    ''' </summary>
    Public objTreatmentWork As cTreatmentWork = New cTreatmentWork(PubObjDB)
    Private oCat As cTreatmentWorkCategoryCollection = New cTreatmentWorkCategoryCollection(PubObjDB)
    Private oDes As cTreatmentDesignStyleCollection = New cTreatmentDesignStyleCollection
    ''' <summary>
    ''' Shared drawing object for all three preview boxes; Preview switches its PictureBox and
    ''' category between draws.
    ''' </summary>
    Private objTreat As cTreatmentDesigner = New cTreatmentDesigner(rm)

    ''' <summary>
    ''' Preview exits at once while this is False, so the change events fired while the form is
    ''' being built draw nothing.
    ''' </summary>
    Public AllowPreview As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The combos are filled here, before any record is loaded, because the Select*AtCombo
        ' routines can only pick among items already present.
        LoadCombos()
    End Sub

    ''' <summary>
    ''' Setting True disables both Save and Delete, because an unsaved new record has nothing to
    ''' delete. Setting False only stores the value, which is how DataSaved clears it.
    ''' </summary>
    Public Property NewRecord() As Boolean
        Get
            NewRecord = mvarNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mvarNewRecord = Value
            If Value = True Then
                btnDelete.Enabled = False
                btnSave.Enabled = False
                UpdateFormTitle()
            End If
        End Set
    End Property

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try
            ' ValidateFields(False) runs every check, including description and category, and it
            ' has already shown its own message when it fails.
            If ValidateFields(False) = GenLib.modEnums.Validation.OK Then
                FillObjTreatmentWork(objTreatmentWork)

                ' The record is new until the first successful save; after that DataSaved clears
                ' NewRecord, so a second save of the same form calls Metavoli.
                If NewRecord Then
                    objTreatmentWork.Prosthiki()
                    SendChanges()
                Else
                    objTreatmentWork.Metavoli()
                    SendChanges()

                End If
                ' Disables Save, enables Delete and clears NewRecord in one step.
                DataSaved = True
                UpdateFormTitle()
                ReloadfrmAstheneisTreatmentCombos()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' NotMe True skips the description and category checks so that Preview can validate an
    ''' unfinished record. The range and fill/border checks still run and still show their messages.
    ''' Checks run in order, and only the first failure is reported, with focus moved to that
    ''' control.
    ''' </summary>
    Private Function ValidateFields(ByVal NotMe As Boolean) As GenLib.modEnums.Validation
        If txtDescription.Text.Trim = "" And NotMe = False Then
            MessageBox.Show(rm.GetString("PLEASE_ENTER_TREATMENT_DESCRIPTION"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtDescription.Focus()
            Return GenLib.modEnums.Validation.ErrorExists
        ElseIf cboCategory.EditValue IsNot Nothing AndAlso DirectCast(cboCategory.EditValue, cTreatmentWorkCategory).ID = 0 AndAlso (NotMe = False) Then
            MessageBox.Show(rm.GetString("PLEASE_SELECT_TREATMENT_CATEGORY"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            cboCategory.Focus()
            Return GenLib.modEnums.Validation.ErrorExists
        ElseIf CDbl(ultraPosostoDiafanias.Value) < 0 Or CDbl(ultraPosostoDiafanias.Value) > 255 Then
            MessageBox.Show(rm.GetString("VALIDATION_TRANSPARENCY_BETWEEN_0_255"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ultraPosostoDiafanias.Focus()
            Return GenLib.modEnums.Validation.ErrorExists
        ElseIf CDbl(ultraPosostoDiafaniasPerigramma.Value) < 0 Or CDbl(ultraPosostoDiafaniasPerigramma.Value) > 255 Then
            MessageBox.Show(rm.GetString("VALIDATION_TRANSPARENCY_BETWEEN_0_255"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ultraPosostoDiafaniasPerigramma.Focus()
            Return GenLib.modEnums.Validation.ErrorExists
        ElseIf CDbl(UltraBrushDashColorTransparency.Value) < 0 Or CDbl(UltraBrushDashColorTransparency.Value) > 255 Then
            MessageBox.Show(rm.GetString("VALIDATION_TRANSPARENCY_BETWEEN_0_255"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            UltraBrushDashColorTransparency.Focus()
            Return GenLib.modEnums.Validation.ErrorExists
        ElseIf chPerigrama.Checked = False And checkFill.Checked = False Then
            MessageBox.Show(rm.GetString("PLEASE_SELECT_FIILL_OR_BORDER"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            checkFill.Focus()
            Return GenLib.modEnums.Validation.ErrorExists
        Else
            Return GenLib.modEnums.Validation.OK
        End If
    End Function

    ''' <summary>
    ''' Refreshes the list form's grid only when that form is open.
    ''' </summary>
    Private Sub SendChanges()
        If PubFrmLstTreatmentWorks IsNot Nothing Then
            PubFrmLstTreatmentWorks.UpdateGridData()
        End If
    End Sub

    ''' <summary>
    ''' ByRef lets Preview pass a temporary object through the same mapping that Save uses. Brush
    ''' and dash combos hold ValueListItems, so their objects come from DataValue; category and
    ''' design style combos hold the objects directly. Colors are stored as ARGB integers; opaque
    ''' red, for example, becomes -65536.
    ''' </summary>
    Private Sub FillObjTreatmentWork(ByRef objTreatmentWork As cTreatmentWork)
        With objTreatmentWork
            .Description = txtDescription.Text
            .DesignStyle = DirectCast(cboDesignStyle.SelectedItem, cTreatmentDesignStyle).ID
            .Price = txtPrice.Value
            .WorkCategory = DirectCast(cboCategory.SelectedItem, cTreatmentWorkCategory).ID
            .exeiImage = CheckEikona.Checked
            .Brush = DirectCast(cboBrush.SelectedItem.DataValue, cTreatmentWorkBrush).ID
            .DashStyle = DirectCast(cboDashStyle.SelectedItem.DataValue, cTreatmentWorkDashStyle).ID
            .Gemisma = checkFill.Checked
            .TransparentGemismatos = ultraPosostoDiafanias.Value
            .XrwmaPlano = cboXrwmaSxedio.SelectedColor.ToArgb
            .XrwmaYparxousa = cboXrwmaYparxousa.SelectedColor.ToArgb
            .Perigramma = chPerigrama.Checked
            .SxedioBrushDashColor = cboSxedioBrushDashColor.SelectedColor.ToArgb
            .YparxousaBrushDashColor = cboYparxousaBrushDashColor.SelectedColor.ToArgb
            .AutoXrewsiAstheni = checkXrewsi.Checked
            .TransparentPerigrammatos = ultraPosostoDiafaniasPerigramma.Value
            .YparxousaPerigrammaColor = cboYparxousaPerigrammaColor.SelectedColor.ToArgb
            .SxedioPerigrammaColor = cboSxedioPerigrammaColor.SelectedColor.ToArgb
            .BrushDashColorTrancparency = UltraBrushDashColorTransparency.Value
            .EpilogiGefyras = chEpilogiEvrousDontiwn.Checked
            .XrwmaAllou = cboXrwmaAllou.SelectedColor.ToArgb
            .AllouBrushDashColor = cboAllouBrushDashColor.SelectedColor.ToArgb
            .AllouPerigrammaColor = cboAllouPerigrammaColor.SelectedColor.ToArgb
            .AllwaysVisible = chAllwaysVisible.Checked
            .ErgasiaFragmou = chErgasiaFragmou.Checked
            .EmfanisiStoEvros = chEmfanisiStoEvrosDontiwn.Checked
            .SxediasiTouEvrous = chSxediasiTouEvrousDontiwn.Checked
            .ImplantInfo = chImplantInfo.Checked
            .DefaultForInvoice = chDefaultForInvoice.Checked
        End With
    End Sub

    ''' <summary>
    ''' Reverse of FillObjTreatmentWork. Every control assignment here raises the change events,
    ''' which is why LoadTreatmentWork sets DataSaved afterwards.
    ''' </summary>
    Private Sub FillFormWithObjectData()
        Dim objColors As New cColors()
        With objTreatmentWork
            txtDescription.Text = .Description
            txtPrice.Text = .Price
            SelectWorkCategoryAtCombo()
            SelectDesignStyleAtCombo()
            SelectDashStyleAtCombo()
            SelectBrushAtCombo()
            CheckEikona.Checked = .exeiImage
            ultraPosostoDiafanias.Value = .TransparentGemismatos
            checkFill.Checked = .Gemisma
            ' Color.FromArgb rebuilds the color from the stored ARGB integer, so -65536 comes back
            ' as opaque red.
            cboXrwmaYparxousa.SelectedColor = Color.FromArgb(CInt(.XrwmaYparxousa))
            chPerigrama.Checked = .Perigramma
            checkXrewsi.Checked = .AutoXrewsiAstheni
            ultraPosostoDiafaniasPerigramma.Value = .TransparentPerigrammatos
            UltraBrushDashColorTransparency.Value = .BrushDashColorTrancparency

            cboXrwmaSxedio.SelectedColor = Color.FromArgb(CInt(.XrwmaPlano))
            cboSxedioBrushDashColor.SelectedColor = Color.FromArgb(CInt(.SxedioBrushDashColor))
            cboYparxousaBrushDashColor.SelectedColor = Color.FromArgb(CInt(.YparxousaBrushDashColor))

            cboSxedioPerigrammaColor.SelectedColor = Color.FromArgb(CInt(.SxedioPerigrammaColor))
            cboYparxousaPerigrammaColor.SelectedColor = Color.FromArgb(CInt(.YparxousaPerigrammaColor))

            cboXrwmaAllou.SelectedColor = Color.FromArgb(CInt(.XrwmaAllou))
            cboAllouPerigrammaColor.SelectedColor = Color.FromArgb(CInt(.AllouPerigrammaColor))
            cboAllouBrushDashColor.SelectedColor = Color.FromArgb(CInt(.AllouBrushDashColor))

            chEpilogiEvrousDontiwn.Checked = .EpilogiGefyras
            chAllwaysVisible.Checked = .AllwaysVisible
            chErgasiaFragmou.Checked = .ErgasiaFragmou
            chEmfanisiStoEvrosDontiwn.Checked = .EmfanisiStoEvros
            chSxediasiTouEvrousDontiwn.Checked = .SxediasiTouEvrous

            chImplantInfo.Checked = .ImplantInfo
            chDefaultForInvoice.Checked = .DefaultForInvoice

        End With
    End Sub

    ''' <summary>
    ''' Reads the record with LipsiStixeiwn, shows it, then marks it saved. Without the last step,
    ''' the change events raised while filling the controls would leave Save enabled and trigger the
    ''' close prompt.
    ''' </summary>
    Public Sub LoadTreatmentWork(ByVal strID As String)
        Try
            objTreatmentWork.LipsiStixeiwn(strID)
            FillFormWithObjectData()
            DataSaved = True
        Catch ex As Exception
            ' Rethrows to the caller, which must handle a failed load; the form is then left with
            ' whatever the controls held before.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Setting True disables Save, enables Delete and clears NewRecord. Setting False only enables
    ''' Save, leaving Delete as it was.
    ''' </summary>
    Private Property DataSaved() As Boolean
        Get
            DataSaved = mvarDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mvarDataSaved = Value
            If Value = True Then
                btnSave.Enabled = False
                btnDelete.Enabled = True
                NewRecord = False
            Else
                btnSave.Enabled = True
            End If
        End Set
    End Property

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            DeleteTreatmentWork()
            ' Runs whether or not the record was removed, because DeleteTreatmentWork catches its
            ' own errors and returns normally after a refusal or cancel.
            ReloadfrmAstheneisTreatmentCombos()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only after confirmation and only when the record has no invoice line and no patient
    ''' uses it. A refusal shows why and leaves the form open; a success closes it.
    ''' </summary>
    Public Sub DeleteTreatmentWork()
        Try
            Dim ColRelatedPatient As cColAstheneis
            Dim strPatientsTreatmentWorkRecord As String
            Dim objPatientTreatment As cPatientTreatment

            Dim strID As String = objTreatmentWork.ID

            Dim objPatientTreatmentWork As cTreatmentWork


            If MessageBox.Show(rm.GetString("Q_DELETE_TREATMENT"), rm.GetString("DELETE_TREATMENT_WORK"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                Exit Sub
            End If

            ' The Finally block restores the cursor on every path, including the Exit Sub
            ' branches.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim strInvoiceID = objTreatmentWork.HasRelatedInvoiceLine()
            ' A non-Nothing result is the related invoice ID, which is inserted into the refusal
            ' message.
            If strInvoiceID IsNot Nothing Then
                MessageBox.Show(rm.GetString("CANNOT_DELETE_TREATMENT") & vbNewLine & _
                String.Format(rm.GetString("TREATMENT_RELATED_INVOICE_LINE"), strInvoiceID), rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            objPatientTreatment = New cPatientTreatment
            objPatientTreatment.oDB = PubObjDB


            ColRelatedPatient = New cColAstheneis
            ColRelatedPatient = objPatientTreatment.hasRelatedTreatmentWorkInPatient(strID)
            ' Each related patient adds one line made of the ID directly followed by surname and
            ' name. The count picks the singular or plural message key.
            If ColRelatedPatient.Count > 0 Then
                For Each objRelatedPatient As cAsthenis In ColRelatedPatient
                    strPatientsTreatmentWorkRecord = strPatientsTreatmentWorkRecord & vbNewLine & objRelatedPatient.ID & objRelatedPatient.Eponimo & " " & objRelatedPatient.Onoma
                Next
                If ColRelatedPatient.Count = 1 Then
                    MessageBox.Show( _
                        rm.GetString("CANNOT_DELETE_TREATMENT") & vbNewLine & _
                        rm.GetString("TREATMENT_RELATED_PATIENT") & vbNewLine & _
                        strPatientsTreatmentWorkRecord, rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show( _
                        rm.GetString("CANNOT_DELETE_TREATMENT") & vbNewLine & _
                        rm.GetString("TREATMENT_RELATED_PATIENTS") & vbNewLine & _
                        strPatientsTreatmentWorkRecord, rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' A fresh object carrying only the ID is enough for Diagrafi, so the form's own
                ' object is left untouched.
                objPatientTreatmentWork = New cTreatmentWork(PubObjDB)
                objPatientTreatmentWork.ID = strID

                objPatientTreatmentWork.Diagrafi()
                SendChanges()
                ' Marking the form saved stops the Closing handler from prompting during the Close
                ' that follows.
                DataSaved = True
                Me.Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub cboCategory_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboCategory.ButtonClick
        ' Only the Plus button opens the category list, using PubFrmMain; other buttons on the
        ' combo are ignored.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Plus Then
            LoadListTreatmentCategories(PubFrmMain)
        End If
    End Sub

    ''' <summary>
    ''' One handler for almost every input control: any edit enables Save and redraws the preview.
    ''' IgnoreDataChanged suppresses both while LoadTreatmentCategories rebuilds the category combo.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged, cboDashStyle.SelectionChanged, _
    chPerigrama.CheckedChanged, checkXrewsi.CheckedChanged, chAllwaysVisible.CheckedChanged, _
    chErgasiaFragmou.CheckedChanged, cboCategory.SelectedIndexChanged, UltraBrushDashColorTransparency.ValueChanged, CheckEikona.CheckedChanged, checkFill.CheckedChanged, _
        txtPrice.ValueChanged, cboYparxousaBrushDashColor.SelectedColorChanged, cboYparxousaPerigrammaColor.SelectedColorChanged, cboDesignStyle.SelectedIndexChanged, cboXrwmaYparxousa.SelectedColorChanged, cboSxedioPerigrammaColor.SelectedColorChanged, cboXrwmaSxedio.SelectedColorChanged, cboAllouPerigrammaColor.SelectedColorChanged, cboXrwmaAllou.SelectedColorChanged, cboSxedioBrushDashColor.SelectedColorChanged, cboAllouBrushDashColor.SelectedColorChanged, cboBrush.SelectionChanged, ultraPosostoDiafaniasPerigramma.ValueChanged, ultraPosostoDiafanias.ValueChanged, chImplantInfo.CheckedChanged, chDefaultForInvoice.CheckedChanged, chSxediasiTouEvrousDontiwn.CheckedChanged, chEmfanisiStoEvrosDontiwn.CheckedChanged, _
        chEpilogiEvrousDontiwn.CheckedChanged, chEpilogiEvrousDontiwn.CheckedChanged
        If IgnoreDataChanged = False Then
            DataSaved = False
            Preview()
        End If
    End Sub

    Private Sub chEpilogiEvrousDontiwn_Fragmou_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chEpilogiEvrousDontiwn.CheckedChanged, chErgasiaFragmou.CheckedChanged
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Drawing and display of the edge are only editable while chEpilogiEvrousDontiwn is checked.
    ''' </summary>
    Private Sub UpdateControls()
        chSxediasiTouEvrousDontiwn.Enabled = chEpilogiEvrousDontiwn.Checked
        chEmfanisiStoEvrosDontiwn.Enabled = chEpilogiEvrousDontiwn.Checked
    End Sub

    Public Sub Preview()
        If AllowPreview = False Then Exit Sub
        Try
            ' Uses the lenient validation, so a missing description or category does not block the
            ' preview.
            If ValidateFields(True) = GenLib.modEnums.Validation.OK Then
                ' CInt rounds, so a value such as 255.4 becomes 255 and passes here.
                If CInt(ultraPosostoDiafanias.Value) < 0 Or CInt(ultraPosostoDiafanias.Value) > 255 Then
                    Exit Sub
                End If

                If CInt(ultraPosostoDiafaniasPerigramma.Value) < 0 Or CInt(ultraPosostoDiafaniasPerigramma.Value) > 255 Then
                    Exit Sub
                End If

                ' The preview object is built with Nothing in place of the database object and
                ' gets its values from the controls, not from objTreatmentWork, so unsaved edits
                ' show at once.
                Dim objWorkToPreview As New cTreatmentWork(Nothing)
                FillObjTreatmentWork(objWorkToPreview)

                ' For the preview, ErgasiaFragmou stays on only when the selected design style's
                ' ID is "15".
                objWorkToPreview.ErgasiaFragmou = chErgasiaFragmou.Checked And DirectCast(cboDesignStyle.SelectedItem, cTreatmentDesignStyle).ID = "15"
                objTreat.rm = rm
                objTreat.SelectedWork = objWorkToPreview
                ' The path file comes from the selected design style's PreviewPathFileName, looked
                ' up in MapsPath, which TreatmentInit assigns.
                objTreat.oSelectedWorkPathsColl.LoadMapsInCollection(objTreat.oDesignStyleCollection(objWorkToPreview.DesignStyle).PreviewPathFileName, objTreat.MapsPath)
                ' The same designer draws three times. PictureBox and SelectedTreatmentCategory
                ' must be set before each DrawWhole, or the drawing lands in the previous box or
                ' with the previous category.
                objTreat.PictureBox = picPreviewYparx
                objTreat.SelectedTreatmentCategory = MainWrk.modEnums.TreatmentCategory.Existent
                objTreat.DrawWhole("12", False)
                objTreat.ScalePictureBox(picPreviewYparx.Width, picPreviewYparx.Height, MainWrk.modEnums.TreatmentPlanContainerStyle.Normal)

                objTreat.PictureBox = picPreviewSxedio
                objTreat.SelectedTreatmentCategory = MainWrk.modEnums.TreatmentCategory.Planned
                objTreat.DrawWhole("12", False)
                objTreat.ScalePictureBox(picPreviewSxedio.Width, picPreviewSxedio.Height, MainWrk.modEnums.TreatmentPlanContainerStyle.Normal)

                objTreat.PictureBox = picPreviewAllou
                objTreat.SelectedTreatmentCategory = MainWrk.modEnums.TreatmentCategory.Others
                objTreat.DrawWhole("12", False)
                objTreat.ScalePictureBox(picPreviewAllou.Width, picPreviewAllou.Height, MainWrk.modEnums.TreatmentPlanContainerStyle.Normal)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub UpdateFormTitle()
        Try
            If ofrmTitle IsNot Nothing Then
                ' SetfrmCaption gets the description, both title keys and NewRecord, and builds
                ' the caption from them.
                ofrmTitle.SetfrmCaption(Me, txtDescription.Text, rm.GetString("NEW_DENTAL_TREATMENT"), rm.GetString("DENTAL_TREATMENT"), Me.NewRecord)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' Keeps the caption in step with the description while it is typed; _DataChanged_ also handles
    ''' the same event.
    ''' </summary>
    Private Sub OnomaEponimo_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        UpdateFormTitle()
    End Sub

    ''' <summary>
    ''' Public so the category list form can trigger a reload. The current selection is remembered
    ''' and restored by ID, because the reload creates new item objects. If nothing was selected,
    ''' the first item is chosen when there is one.
    ''' </summary>
    Public Sub LoadTreatmentCategories()
        Try
            Dim objItem As cTreatmentWorkCategory
            ' Set before touching the combo so that clearing and reselecting do not mark the form
            ' unsaved; the Finally block always resets it.
            IgnoreDataChanged = True
            Dim objSelectedItem = DirectCast(cboCategory.SelectedItem, cTreatmentWorkCategory)
            oCat.LoadCollection(rm)
            cboCategory.Properties.Items.Clear()
            cboCategory.Properties.BeginUpdate()
            For Each objItem In oCat
                cboCategory.Properties.Items.Add(objItem)
                If objSelectedItem IsNot Nothing Then
                    If objItem.ID = objSelectedItem.ID Then
                        Me.cboCategory.SelectedItem = objItem
                    End If
                End If
            Next
            If objSelectedItem Is Nothing AndAlso cboCategory.Properties.Items.Count > 0 Then
                cboCategory.SelectedIndex = 0
            End If
            cboCategory.Properties.EndUpdate()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            IgnoreDataChanged = False
        End Try
    End Sub

    Dim _IgnoreDataChanged As Boolean
    Private Property IgnoreDataChanged() As Boolean
        Get
            Return _IgnoreDataChanged
        End Get
        Set(ByVal value As Boolean)
            _IgnoreDataChanged = value
        End Set
    End Property

    ''' <summary>
    ''' Order matters: categories first, then design styles, brushes and dash styles. Each combo is
    ''' set to index 0, so each collection needs at least one item. UpdateControls then sets the
    ''' starting enabled state of the edge checkboxes.
    ''' </summary>
    Private Sub LoadCombos()
        Dim i As Integer
        LoadTreatmentCategories()
        Dim iItemIndex As Integer
        oDes.LoadCollection(rm)

        cboDesignStyle.Items.Clear()
        cboDesignStyle.BeginUpdate()
        For i = 0 To oDes.Count - 1
            cboDesignStyle.Items.Add(oDes(i))
        Next
        cboDesignStyle.SelectedIndex = 0
        cboDesignStyle.EndUpdate()

        Dim oBrush As New cTreatmentWorkBrushCollection
        oBrush.LoadCollection()
        Dim objBrush As cTreatmentWorkBrush
        cboBrush.Items.Clear()
        cboBrush.BeginUpdate()
        For Each objBrush In oBrush
            ' Brush and dash combos wrap each object in a ValueListItem so they can show its
            ' image; readers must go through DataValue to get the object back.
            Dim oValueListItem As New Infragistics.Win.ValueListItem()
            oValueListItem.DataValue = objBrush
            oValueListItem.DisplayText = objBrush.Description
            iItemIndex = Me.cboBrush.Items.Add(oValueListItem)

            cboBrush.Items(iItemIndex).Appearance.Image = objBrush.BrushImage
        Next
        cboBrush.SelectedIndex = 0
        cboBrush.EndUpdate()

        Dim oDash As New cTreatmentWorkDashStyleCollection
        oDash.LoadCollection()
        Dim objDash As cTreatmentWorkDashStyle
        cboDashStyle.Items.Clear()
        cboDashStyle.BeginUpdate()

        For Each objDash In oDash
            Dim oValueListItem As New Infragistics.Win.ValueListItem()
            oValueListItem.DataValue = objDash
            oValueListItem.DisplayText = objDash.Description
            iItemIndex = Me.cboDashStyle.Items.Add(oValueListItem)

            cboDashStyle.Items(iItemIndex).Appearance.Image = objDash.DashImage
        Next
        cboDashStyle.SelectedIndex = 0
        cboDashStyle.EndUpdate()
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Linear scan by ID. When IDs repeat, the last match wins; when none match, the combo keeps
    ''' its current selection.
    ''' </summary>
    Private Sub SelectWorkCategoryAtCombo()
        Dim iCount As Integer
        Dim iID As Integer
        iID = objTreatmentWork.WorkCategory

        For iCount = 0 To cboCategory.Properties.Items.Count - 1
            If DirectCast(cboCategory.Properties.Items(iCount), cTreatmentWorkCategory).ID = iID Then
                cboCategory.SelectedItem = cboCategory.Properties.Items(iCount)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Compares string IDs, matching how DesignStyle is stored.
    ''' </summary>
    Private Sub SelectDesignStyleAtCombo()
        Dim iCount As Integer
        Dim strID As String
        strID = objTreatmentWork.DesignStyle

        For iCount = 0 To cboDesignStyle.Items.Count - 1
            If DirectCast(cboDesignStyle.Items(iCount), cTreatmentDesignStyle).ID = strID Then
                cboDesignStyle.SelectedItem = cboDesignStyle.Items(iCount)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Compares the dash style ID with the stored value as a TreatmentDashStyle.
    ''' </summary>
    Private Sub SelectDashStyleAtCombo()
        Dim iCount As Integer
        Dim iDashType As MainWrk.modEnums.TreatmentDashStyle
        iDashType = objTreatmentWork.DashStyle

        For iCount = 0 To cboDashStyle.Items.Count - 1
            If DirectCast(cboDashStyle.Items(iCount).DataValue, cTreatmentWorkDashStyle).ID = iDashType Then
                cboDashStyle.SelectedItem = cboDashStyle.Items(iCount)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Compares the brush ID with the stored value as a TreatmentBrush.
    ''' </summary>
    Private Sub SelectBrushAtCombo()
        Dim iCount As Integer
        Dim iBrushType As MainWrk.modEnums.TreatmentBrush
        iBrushType = objTreatmentWork.Brush

        For iCount = 0 To cboBrush.Items.Count - 1
            If DirectCast(cboBrush.Items(iCount).DataValue, cTreatmentWorkBrush).ID = iBrushType Then
                cboBrush.SelectedItem = cboBrush.Items(iCount)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets focus leave the fill transparency editor without a beep on an invalid entry; the range
    ''' is enforced by ValidateFields on save.
    ''' </summary>
    Private Sub ultraPosostoDiafanias_ValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles ultraPosostoDiafanias.ValidationError
        e.RetainFocus = False
        e.Beep = False
    End Sub

    ''' <summary>
    ''' Prompts only when there are unsaved changes. Yes lets the close go ahead, No cancels it and
    ''' keeps the form open, and No is the default button.
    ''' </summary>
    Private Sub frmTreatmentWork_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim msgResult As MsgBoxResult
        Dim msgStyle As MsgBoxStyle

        msgStyle = vbYesNo Or vbQuestion Or vbDefaultButton2

        If Not DataSaved Then
            msgResult = MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), msgStyle, PubAppName)
            Select Case msgResult
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Every fill-related control follows the fill checkbox, so the fill settings are greyed out
    ''' when fill is off.
    ''' </summary>
    Private Sub checkFill_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkFill.CheckStateChanged
        cboBrush.Enabled = checkFill.Checked
        Label8.Enabled = checkFill.Checked
        Label9.Enabled = checkFill.Checked
        Label4.Enabled = checkFill.Checked
        Label6.Enabled = checkFill.Checked
        Label12.Enabled = checkFill.Checked
        Label17.Enabled = checkFill.Checked
        Label18.Enabled = checkFill.Checked
        cboYparxousaBrushDashColor.Enabled = checkFill.Checked
        cboSxedioBrushDashColor.Enabled = checkFill.Checked
        ultraPosostoDiafanias.Enabled = checkFill.Checked
        cboXrwmaYparxousa.Enabled = checkFill.Checked
        cboXrwmaSxedio.Enabled = checkFill.Checked
        cboXrwmaAllou.Enabled = checkFill.Checked
        cboAllouBrushDashColor.Enabled = checkFill.Checked
        Label13.Enabled = checkFill.Checked
        UltraBrushDashColorTransparency.Enabled = checkFill.Checked
    End Sub

    Private Sub frmTreatmentWork_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub

    Private Sub frmTreatmentWork_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    ''' <summary>
    ''' Every border-related control, including the dash style, follows the border checkbox.
    ''' </summary>
    Private Sub chPerigrama_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chPerigrama.CheckedChanged
        ultraPosostoDiafaniasPerigramma.Enabled = chPerigrama.Checked
        cboYparxousaPerigrammaColor.Enabled = chPerigrama.Checked
        cboSxedioPerigrammaColor.Enabled = chPerigrama.Checked
        cboAllouPerigrammaColor.Enabled = chPerigrama.Checked
        cboDashStyle.Enabled = chPerigrama.Checked

        Label10.Enabled = chPerigrama.Checked
        Label11.Enabled = chPerigrama.Checked
        Label7.Enabled = chPerigrama.Checked
        Label19.Enabled = chPerigrama.Checked

    End Sub

    ''' <summary>
    ''' MapsPath must be set first, because CanvasFileName is built from it and Preview loads its
    ''' path files from it. The initial drawing goes to the planned preview box.
    ''' </summary>
    Public Sub TreatmentInit()
        objTreat.MapsPath = PubAppPath & "\Maps\"
        objTreat.LoadAllWhole()
        objTreat.PictureBox = picPreviewSxedio
        objTreat.CanvasFileName = objTreat.MapsPath & "Preview"
        objTreat.CreateImageObjects()
        objTreat.CreateGraphics()
        objTreat.DrawActiveImage()
    End Sub

    ''' <summary>
    ''' Selecting the whole price when the field gets focus lets typing replace the old value.
    ''' </summary>
    Private Sub txtPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.GotFocus
        txtPrice.SelectAll()
    End Sub
End Class
