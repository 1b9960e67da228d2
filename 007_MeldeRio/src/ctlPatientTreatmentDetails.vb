' A WinForms detail editor for one patient treatment record. FillFormWithObjPatientTreatmentData
' must run first: it loads the treatment work and its design style, then copies the record into
' the editors and decides which layout groups (tooth faces, bridge range, photo, implant, charge,
' confirmation) are shown. Edits raise DataChanged handlers that clear DataSaved and so re-enable
' Save. Save validates, copies the editors back into the object, inserts or modifies it, and keeps
' the linked charge, the caller patient form and the document list in step. The inherited
' base-class overrides at the end supply the table name and the SQL used to load and save the row.
Imports GenLib.DateRoutines
Imports GenLib.modShared
Imports GenLib.modEnums
Imports GenLib.modStringUtils
Imports MainWrk
Imports MainWrk.modEnums
Imports DevExpress.XtraEditors
Imports GenLib
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel

Public Class ctlPatientTreatmentDetails
    Inherits ctlIstorikoBase

    ''' <summary>
    ''' The record being edited. It must be set before the form is filled, because nearly every
    ''' method reads it without a null check.
    ''' </summary>
    Public mobjPatientTreatment As cPatientTreatment
    Public SelectedTooth As cTooth
    Private mCallerFrmAsthenis As frmAsthenis
    Public mblnDataSaved As Boolean 'Auto Barazei true h false otan allakseis dedomena sto form, kai otan ta apothikeuseis.
    Private mimgPhoto As Image
    Public mNewRecord As Boolean = False
    ''' <summary>
    ''' Replaced in FillFormWithObjPatientTreatmentData by the style matching the treatment work.
    ''' Validation reads its ExeiPollesPlevres flag, so the form must be filled before Save is
    ''' pressed.
    ''' </summary>
    Private TreatDesignStyle As New cTreatmentDesignStyle
    ''' <summary>
    ''' Created and loaded only in FillFormWithObjPatientTreatmentData. Validation reads
    ''' EpilogiGefyras from it, so it is Nothing until the form has been filled.
    ''' </summary>
    Private TreatWrk As cTreatmentWork

    ''' <summary>
    ''' Holds the six face flags shown in picToothFaces and draws them. It is declared WithEvents so
    ''' that its AreaClicked event can mark the data as changed.
    ''' </summary>
    Private WithEvents tf As New cToothFaces

    Private m_CallerControl As ctlImageScanAndBrowse

    ''' <summary>
    ''' Makes cboAltTreatDesc_QueryPopUp add the stored alternative descriptions only on the first
    ''' drop-down, so the list does not fill up with repeated entries.
    ''' </summary>
    Private flag_cboAltTreatDesc_QueryPopUp_called As Boolean = False


    Public Sub New()
        MyBase.New()

        'Αυτή η κλήση είναι απαραίτητη για σχεδιαστή.
        InitializeComponent()
        'Το DeleteRecordIfAllFieldsEmpty=False σημαίνει οτι η εγγραφή δεν θα διαγραφεί
        'οταν πατηθεί το as διάστικτο για αποθήκευση στο Documents List...
        DeleteRecordIfAllFieldsEmpty = False

    End Sub
    ''' <summary>
    ''' Only setting True has an effect: Delete is disabled and the title becomes the add-treatment
    ''' text. Setting False changes neither of them back.
    ''' </summary>
    Public Property NewRecord() As Boolean
        Get
            NewRecord = mNewRecord
        End Get
        Set(ByVal value As Boolean)
            mNewRecord = value
            If mNewRecord Then
                btnDelete.Enabled = False
                Me.Text = rm.GetString("ADD_TREATMENT_WORK")
            End If
        End Set
    End Property
    Public Property objPatientTreatment() As cPatientTreatment
        Get
            objPatientTreatment = mobjPatientTreatment
        End Get
        Set(ByVal Value As cPatientTreatment)
            mobjPatientTreatment = Value
        End Set
    End Property
    Public Property CallerFrmAsthenis() As frmAsthenis
        Get
            CallerFrmAsthenis = mCallerFrmAsthenis
        End Get
        Set(ByVal Value As frmAsthenis)
            mCallerFrmAsthenis = Value
        End Set
    End Property
    Public Property CallerControl() As ctlImageScanAndBrowse
        Get
            CallerControl = m_CallerControl
        End Get
        Set(ByVal value As ctlImageScanAndBrowse)
            m_CallerControl = value
        End Set
    End Property
    ''' <summary>
    ''' Must run after objPatientTreatment is set and the control is placed on a form, because it
    ''' resizes FindForm(). Besides copying values into the editors, it picks which layout items are
    ''' visible from the treatment work flags and the design style, and it fills and selects the
    ''' bridge combos.
    ''' </summary>
    Public Sub FillFormWithObjPatientTreatmentData()
        TreatWrk = New cTreatmentWork(PubObjDB)
        Dim TreatmentDesignStyleCol As New cTreatmentDesignStyleCollection

        ' Loads the treatment work row referenced by the record. Its EpilogiGefyras, exeiImage,
        ' ImplantInfo and DesignStyle values drive the layout choices below.
        TreatWrk.LipsiStixeiwn(objPatientTreatment.TreatmentWork)
        TreatmentDesignStyleCol.LoadCollection(rm)
        TreatDesignStyle = TreatmentDesignStyleCol.GetDesignStyleByID(TreatWrk.DesignStyle)

        With objPatientTreatment
            Dim IncludesGefyra As Boolean
            Dim IsRange As Boolean
            Dim ExeiPollesPlevres As Boolean
            Dim epilogiGefyras As Boolean


            ' IncludesGefyra is passed without a value and read right after this call, so the call
            ' is expected to set it.
            Dim Description As String = cTooth.GetToothDescriptionForPatientTreatment(PubToothCollection, rm, _
                                                                                  .ToothNumber, .GefyraApo, _
                                                                                  .GefyraEws, .PerioxiFragmou, _
                                                                                  MainWrk.modEnums.PerioxiErgasiasFormatting.MikroGrammata, _
                                                                                  IncludesGefyra, _
                                                                                  True)

            'An den periexei Range tote svhse apo to label to : alliws tha einai lathos
            If Not IncludesGefyra Then
                LayoutControlItemLblTooth.Text = String.Format("{0} :", rm.GetString("RANGE"))
            End If

            lblToothNumber.Text = Description
            ' Assumes ToothNumber is a key of PubToothCollection. SelectedTooth is later read for
            ' its toothFace in both the layout step and Validation.
            SelectedTooth = PubToothCollection(.ToothNumber)
            dtKataxwrisi.DateTime = .DateAdded
            lblTreatment.Text = TreatWrk.Description

            txtNotes.Text = .Notes
            txtXrwma.Text = .Xrwma
            CtlPicEdit1.picDocument.Image = .Photo

            ' The face flags are copied into tf before ShowToothFacesSelector draws, so the first
            ' picture already shows the stored faces.
            tf.Panw = .Panw
            tf.Katw = .Katw
            tf.Aristera = .Aristera
            tf.Deksia = .Deksia
            tf.KentroA = .KentroA
            tf.KentroD = .KentroD

            chAfxeniko.Checked = .Afxenika
            chEpifaneias.Checked = .Epifaneias
            chVothriou.Checked = .Vothriou

            ' When the charge field is hidden, txtCharge stays empty, and FillObjectWithFrmData
            ' leaves Price as it was.
            If objPatientTreatment.AutoXrewsiAstheni Then
                txtCharge.EditValue = System.Convert.ToDecimal(.Price)
            Else
                LayoutControlItemCharge.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                EmptySpaceItemLayoutControlItemCharge.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If

            '----------------------------------
            'Denti kai plevres
            'eipa an einai range..giati an einai range..de telei kai thema dialegei gefyra kai pleura..

            IsRange = TreatWrk.exeiImage
            ExeiPollesPlevres = TreatDesignStyle.ExeiPollesPlevres
            epilogiGefyras = TreatWrk.EpilogiGefyras

            If ExeiPollesPlevres Then
                LayoutControlGroupToohFaces.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                EmptySpaceItemToohFaces.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                ShowToothFacesSelector()

                ' For a molar only chEpifaneias stays visible. This matches Validation, where the
                ' molar rule looks at chEpifaneias alone.
                If SelectedTooth.toothFace = MainWrk.modEnums.toothFace.molar Then
                    chAfxeniko.Visible = False
                    chVothriou.Visible = False
                End If
            Else
                LayoutControlGroupToohFaces.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                EmptySpaceItemToohFaces.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
            '----------------------------------

            'Γεφυρα..
            If epilogiGefyras Then
                LayoutControlItemGefyraApo.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutControlItemGefyraEws.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Else
                LayoutControlItemGefyraApo.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutControlItemGefyraEws.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
            '----------------------------------

            'An einai range tote emfanizei to control gia photo
            'Treatment work not Photo, nomizw oti gia to epistrefei to istoriko.

            If IsRange Then
                LayoutControlItemCtlPicEdit1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                EmptySpaceItemCtlPicEdit1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Else
                LayoutControlItemCtlPicEdit1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                EmptySpaceItemCtlPicEdit1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If

            '----------------------------------

            If Not IsRange AndAlso Not ExeiPollesPlevres AndAlso Not TreatWrk.ImplantInfo Then
                EmptySpaceItemRigth.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If

            ' Prosthiki Xeirokinita Apigisis tou Logariasmou
            If (.TreatmentCategory = TreatmentCategory.Recommended) Then
                ' Item 0 is always the recommended-plan placeholder. A stored alternative
                ' description is added as a second item and selected through the index that Add
                ' returns. Without one, the placeholder is selected. FillObjectWithFrmData turns
                ' the placeholder text back into Nothing.
                With cboAltTreatDesc.Properties.Items
                    .BeginUpdate()
                    .Add(New cGeneralObject("0", rm.GetString("RECOMMENDED_TREATMENT_PLAN")))

                    If Not objPatientTreatment.AltTreatDescription Is Nothing Then
                        cboAltTreatDesc.SelectedIndex = .Add(New cGeneralObject(objPatientTreatment.AltTreatDescription, objPatientTreatment.AltTreatDescription))
                    Else
                        cboAltTreatDesc.SelectedIndex = 0
                    End If


                    .EndUpdate()
                End With
            End If

            ' Εμφανίζει το κατάλληλο control
            Dim itemDetSum As Integer = 0

            If TreatWrk.ImplantInfo Then
                LayoutControlGroupImplant.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                itemDetSum = 300
            Else
                LayoutControlGroupImplant.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If

            ' Ενημερώνει το Layout της Περιοχής του Θαλαμίσκου
            Dim formSize As Size = LayoutControlMain.Root.MinSize
            ' The window is sized to the layout's minimum height plus the implant allowance. If
            ' that height plus a 70-pixel margin would go past the screen's working area, the
            ' height is limited to the working area minus 50. For example, a MinSize height of 600
            ' with implant info gives 900 and a margin total of 970. On an 880-pixel working area
            ' the client height becomes 830.
            formSize.Height += itemDetSum
            Dim nSafety As Integer = formSize.Height + 70
            If nSafety > My.Computer.Screen.WorkingArea.Height Then formSize.Height = My.Computer.Screen.WorkingArea.Height - 50
            Me.FindForm().ClientSize = formSize

            ' Load the combos with teeth needed for all treatment except Pros.

            LoadCombosGefyras()

            ' The stored bridge ends are matched by ToothID against the combo items. If no item
            ' matches, the combo stays unselected, and FillObjectWithFrmData then saves both ends
            ' as "-1".
            Dim objTooth As Object
            For Each objTooth In cboGefyraApo.Items
                If CType(objTooth, cTooth).ToothID = objPatientTreatment.GefyraApo Then
                    cboGefyraApo.SelectedItem = objTooth
                    Exit For
                End If
            Next
            For Each objTooth In cboGefyraEws.Items
                If CType(objTooth, cTooth).ToothID = objPatientTreatment.GefyraEws Then
                    cboGefyraEws.SelectedItem = objTooth
                    Exit For
                End If
            Next

            UpdateConfirmationRelatedLayoutItemsVisibility()

        End With
    End Sub

    ''' <summary>
    ''' Shows the confirm button only for an already saved Realized treatment that has no
    ''' confirmation provider, and only to users with AddEdit on treatment confirmation. The
    ''' confirmation text box is shown only when a provider is recorded and the user has ViewFull.
    ''' New records and every other category hide both items. BeginUpdate and EndUpdate keep the
    ''' layout from redrawing between the visibility changes.
    ''' </summary>
    Private Sub UpdateConfirmationRelatedLayoutItemsVisibility()
        LayoutControlMain.BeginUpdate()

        If objPatientTreatment.TreatmentCategory <> MainWrk.modEnums.TreatmentCategory.Realized OrElse NewRecord Then
            ' Ορίζει ότι αυτό το στοιχείο να κρύβεται και να ΜΗΝ συμμετέχει στο Layout
            LayoutControlItemConfirmationButton.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            LayoutControlItemConfirmationProvider.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Else

            SetLayoutItemVisibility(LayoutControlItemConfirmationButton, objPatientTreatment.ConfirmationProviderID = 0 AndAlso HasPermission(PubActiveUserRole.EpikirwsiErgasiwn, Permission.AddEdit))
            SetLayoutItemVisibility(LayoutControlItemConfirmationProvider, objPatientTreatment.ConfirmationProviderID > 0 AndAlso HasPermission(PubActiveUserRole.EpikirwsiErgasiwn, Permission.ViewFull))

            ' Clearing the editor's buttons hides the button whose click removes the confirmation,
            ' so users without AddEdit can still see the confirmation but cannot undo it.
            If HasNoPermission(PubActiveUserRole.EpikirwsiErgasiwn, Permission.AddEdit) Then
                btnEditConfirmationProvider.Properties.Buttons.Clear()
            End If

            If objPatientTreatment.ConfirmationProviderID > 0 Then

                btnEditConfirmationProvider.Text = "Επικυρώθηκε από: " & objPatientTreatment.ConfirmationProviderName & " " & objPatientTreatment.ConfirmationProviderLastName & " - " & objPatientTreatment.ConfirmationDate.ToShortDateString

            End If

        End If

        LayoutControlMain.EndUpdate()
    End Sub

    ''' <summary>
    ''' Both combos get their own placeholder tooth with ID "-1" as item 0, so "no selection"
    ''' matches the "-1" convention used by FillObjectWithFrmData and Validation. The other tooth
    ''' objects are shared between the two lists, and teeth with an empty description are left out.
    ''' </summary>
    Private Sub LoadCombosGefyras()
        ' Load the combos with teeth needed for all treatment except Pros.
        Dim ToothCollection As New cToothCollection
        ToothCollection.LoadInternationalCollection(rm)
        cboGefyraEws.BeginUpdate() : cboGefyraApo.BeginUpdate()
        Dim EmptyTooth As New cTooth
        Dim EmptyTooth2 As New cTooth

        EmptyTooth.ToothDescription = rm.GetString("WITHOUT_SELECTION")
        EmptyTooth2.ToothDescription = rm.GetString("WITHOUT_SELECTION")
        EmptyTooth.ToothID = "-1"
        EmptyTooth2.ToothID = "-1"

        'Set the selection without tooth as item0
        cboGefyraApo.Items.Add(EmptyTooth)
        cboGefyraEws.Items.Add(EmptyTooth2)

        Dim objTooth As cTooth
        For Each objTooth In ToothCollection
            If objTooth.ToothDescription <> "" Then
                cboGefyraApo.Items.Add(objTooth)
                cboGefyraEws.Items.Add(objTooth)
            End If
        Next
        cboGefyraEws.EndUpdate() : cboGefyraApo.EndUpdate()
    End Sub

    ''' <summary>
    ''' Draws tf into a new bitmap the size of the picture box. The size is reduced by one pixel so
    ''' the right and bottom edges of the outline stay inside the image. The face paths are rebuilt
    ''' before drawing, so a resized picture box is drawn correctly.
    ''' </summary>
    Public Sub ShowToothFacesSelector()
        Dim myBitmap As Bitmap
        Dim myGraphics As Graphics

        myBitmap = New Bitmap(picToothFaces.Width, picToothFaces.Height)
        picToothFaces.Image = myBitmap
        myGraphics = Graphics.FromImage(myBitmap)
        myGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        With tf
            .Graphics = myGraphics
            .SetLocationAndSize(New Point(0, 0), New Size(picToothFaces.Width - 1, picToothFaces.Height - 1))
            .CreateToothFacesPaths()
            .DrawToothFaces()
            .FillToothFaces()
        End With
        picToothFaces.Image = myBitmap
    End Sub
    ''' <summary>
    ''' Redraws the whole selector on every mouse move and passes the event to tf so it can show
    ''' which face is under the cursor. The old image is disposed only after the new bitmap has been
    ''' assigned, so the picture box never holds a disposed image.
    ''' </summary>
    Private Sub picToothFaces_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picToothFaces.MouseMove
        Dim myBitmap As Bitmap
        Dim myGraphics As Graphics

        myBitmap = New Bitmap(picToothFaces.Width, picToothFaces.Height)
        myGraphics = Graphics.FromImage(myBitmap)
        myGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        With tf
            .Graphics = myGraphics
            .SetLocationAndSize(New Point(0, 0), New Size(picToothFaces.Width - 1, picToothFaces.Height - 1))
            .CreateToothFacesPaths()
            .DrawToothFaces()
            .FillToothFaces()
            .MouseMove(sender, e)
        End With
        Dim oldImage As Image = picToothFaces.Image
        picToothFaces.Image = myBitmap
        myGraphics.Dispose()
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' Redraws without passing any mouse event, so a hover effect from the last MouseMove is no
    ''' longer shown once the cursor leaves.
    ''' </summary>
    Private Sub picToothFaces_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picToothFaces.MouseLeave
        Dim myBitmap As Bitmap
        Dim myGraphics As Graphics

        myBitmap = New Bitmap(picToothFaces.Width, picToothFaces.Height)
        myGraphics = Graphics.FromImage(myBitmap)
        myGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        With tf
            .Graphics = myGraphics
            .SetLocationAndSize(New Point(0, 0), New Size(picToothFaces.Width - 1, picToothFaces.Height - 1))
            .CreateToothFacesPaths()
            .DrawToothFaces()
            .FillToothFaces()
        End With
        Dim oldImage As Image = picToothFaces.Image
        picToothFaces.Image = myBitmap
        myGraphics.Dispose()
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' The reverse of the fill step: copies the editor values back into objPatientTreatment. Price
    ''' is overwritten only when the charge field was shown, so a hidden charge leaves the stored
    ''' price as it was.
    ''' </summary>
    Private Sub FillObjectWithFrmData()
        With objPatientTreatment
            .DateAdded = dtKataxwrisi.DateTime
            If .AutoXrewsiAstheni Then .Price = CType(txtCharge.EditValue, String)
            .Notes = txtNotes.Text
            .Photo = CtlPicEdit1.picDocument.Image


            .Panw = tf.Panw : .Katw = tf.Katw : .Aristera = tf.Aristera : .Deksia = tf.Deksia : .KentroA = tf.KentroA : .KentroD = tf.KentroD

            .Afxenika = chAfxeniko.Checked : .Epifaneias = chEpifaneias.Checked : .Vothriou = chVothriou.Checked

            .Xrwma = txtXrwma.Text

            ' An empty text, or the recommended-plan placeholder, is stored as Nothing rather than
            ' as text.
            If cboAltTreatDesc.Text.Trim = "" OrElse cboAltTreatDesc.Text.Trim = rm.GetString("RECOMMENDED_TREATMENT_PLAN") Then
                .AltTreatDescription = Nothing
            Else
                .AltTreatDescription = cboAltTreatDesc.Text.Trim
            End If

            ' If either end is unselected, both ends are stored as "-1", so a half-filled bridge
            ' is never saved.
            If cboGefyraApo.SelectedItem Is Nothing Or cboGefyraEws.SelectedItem Is Nothing Then
                .GefyraApo = "-1"
                .GefyraEws = "-1"
            Else
                .GefyraApo = CType(cboGefyraApo.SelectedItem, cTooth).ToothID
                .GefyraEws = CType(cboGefyraEws.SelectedItem, cTooth).ToothID
            End If

            If .z_order = "" Then .z_order = "0" 'Sto default 0 an den exei okdioktisei..an dimiourgisei kati neo tote balto 0, ara auto pou alazei meta alazei 0
        End With
    End Sub

    ''' <summary>
    ''' Save is enabled exactly when there are unsaved changes. The closing prompt in form_Closing
    ''' also reads this flag.
    ''' </summary>
    Public Property DataSaved() As Boolean
        Get
            DataSaved = mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value
            If Value Then
                btnSave.Enabled = False
            Else
                btnSave.Enabled = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Shows a message, focuses the editor at fault and returns fail at the first broken rule. It
    ''' returns success only when every rule passes. Bridge rules apply only when the treatment work
    ''' allows a bridge, and surface rules only when the design style has several faces.
    ''' </summary>
    Private Function Validation() As GenLib.modEnums.Validation
        If TreatWrk.EpilogiGefyras Then
            Dim idApo As String = If(cboGefyraApo.SelectedItem Is Nothing, "-1", CType(cboGefyraApo.SelectedItem, cTooth).ToothID)
            Dim idEws As String = If(cboGefyraEws.SelectedItem Is Nothing, "-1", CType(cboGefyraEws.SelectedItem, cTooth).ToothID)

            ' Both ends are passed through GetPermamentToothID before the prefix checks, so the
            ' checks below compare the IDs it returns.
            idApo = cTooth.GetPermamentToothID(idApo)
            idEws = cTooth.GetPermamentToothID(idEws)

            If idApo = "-1" And Not idEws = "-1" Then
                MessageBox.Show(rm.GetString("PLS_SELECT_BRIDGE_FROM"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboGefyraApo.Focus()
                Return GenLib.modEnums.Validation.fail
            ElseIf Not idApo = "-1" And idEws = "-1" Then
                MessageBox.Show(rm.GetString("PLS_SELECT_BRIDGE_UNTIL"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboGefyraEws.Focus()
                Return GenLib.modEnums.Validation.fail
            ElseIf Not ((idApo.StartsWith("1") Or idApo.StartsWith("2")) And (idEws.StartsWith("1") Or idEws.StartsWith("2"))) AndAlso _
            Not ((idApo.StartsWith("4") Or idApo.StartsWith("3")) And (idEws.StartsWith("4") Or idEws.StartsWith("3"))) Then
                If Not idApo = "-1" And Not idEws = "-1" Then
                    MessageBox.Show(rm.GetString("BRIDGE_NOT_ACCEPTED"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cboGefyraEws.Focus()
                    Return GenLib.modEnums.Validation.fail
                End If
            End If
        End If
        If TreatDesignStyle.ExeiPollesPlevres Then
            ' For a premolar, a checkbox surface and a top or bottom face must be chosen together
            ' or not at all. Xor fails when exactly one side is set. For example, chVothriou
            ' checked with neither Panw nor Katw fails, and both unset passes.
            If SelectedTooth.toothFace = MainWrk.modEnums.toothFace.premolar Then
                If (chAfxeniko.Checked Or chEpifaneias.Checked Or chVothriou.Checked) Xor (tf.Panw Or tf.Katw) Then
                    MessageBox.Show(rm.GetString("PLEASE_SELECT_SURFACE_1"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    chAfxeniko.Focus()
                    Return GenLib.modEnums.Validation.fail
                End If
            ElseIf SelectedTooth.toothFace = MainWrk.modEnums.toothFace.molar Then
                ' For a molar, only chEpifaneias is checked against the faces. It needs Panw or
                ' Katw to be selected as well.
                If chEpifaneias.Checked And Not (tf.Panw Or tf.Katw) Then
                    MessageBox.Show(rm.GetString("PLEASE_SELECT_SURFACE_2"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    chAfxeniko.Focus()
                    Return GenLib.modEnums.Validation.fail
                End If
            End If
        End If
        Return GenLib.modEnums.Validation.success
    End Function
    ''' <summary>
    ''' Steps in order: permission guard, validation, copy editors to the object, insert when new,
    ''' Save, charge handling, and then, for existing records, Modify and refresh the callers. After
    ''' a successful save the hosting form closes. Any exception keeps the control visible and
    ''' reports the error.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            ' A confirmed treatment can be saved only by users with AddEdit on treatment
            ' confirmation.
            If HasNoPermission(PubActiveUserRole.EpikirwsiErgasiwn, Permission.AddEdit) _
            AndAlso objPatientTreatment.ConfirmationProviderID > 0 Then
                MessageBox.Show(rm.GetString("CANNOT_MODIFY_CONFIRMED_PROCEDURE"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If Validation() = GenLib.modEnums.Validation.success Then
                FillObjectWithFrmData()
                If NewRecord Then
                    objPatientTreatment.Insert()
                    DataSaved = True
                End If
                ' Runs for both new and existing records, after the object has been filled from
                ' the editors.
                Save()

                ' Only Realized treatments with automatic patient charging touch charges.
                ' NewRecord is still True after the insert above, so a new record takes the insert
                ' branch, and its charge is created after the treatment Insert has run.
                If objPatientTreatment.TreatmentCategory = TreatmentCategory.Realized Then
                    If objPatientTreatment.AutoXrewsiAstheni Then
                        Dim Charge As New cCharge(mobjPatientTreatment.oDB)
                        ' For an existing record, the charge linked to this treatment ID is
                        ' reloaded, and its value and date are replaced with the edited price and
                        ' date.
                        If Not NewRecord Then
                            ' Να ενημερωθεί και το Charge
                            Charge.LipsiStoixeiwnVasiPatientTreatmentID(mobjPatientTreatment.ID)
                            Charge.Value = mobjPatientTreatment.Price
                            Charge.TransactionDate = dtKataxwrisi.DateTime
                            Charge.Modify()
                            If Not CallerFrmAsthenis Is Nothing Then
                                mCallerFrmAsthenis.LoadCharges()
                            End If
                        Else
                            ' A new charge is tied to the patient as host and to this treatment.
                            ' Its notes hold the same tooth or area description that the form
                            ' shows.
                            Charge.Host = MainWrk.modEnums.Hosts.Patient
                            Charge.HostID = mobjPatientTreatment.PatientID
                            Charge.TransactionDate = dtKataxwrisi.DateTime
                            Charge.Value = mobjPatientTreatment.Price
                            Charge.RelatedTreatmentID = mobjPatientTreatment.ID
                            Charge.Notes = cTooth.GetToothDescriptionForPatientTreatment(PubToothCollection, rm, objPatientTreatment.ToothNumber, objPatientTreatment.GefyraApo, _
                                                                                         objPatientTreatment.GefyraEws, objPatientTreatment.PerioxiFragmou, _
                                                                                         MainWrk.modEnums.PerioxiErgasiasFormatting.MikroGrammata, False, True)
                            Charge.Insert()
                        End If
                    End If
                    Application.DoEvents()
                End If

                ' New records were already inserted above, so Modify and the caller refresh run
                ' only for existing records.
                If Not NewRecord Then
                    objPatientTreatment.Modify()
                    If Not CallerFrmAsthenis Is Nothing Then
                        mCallerFrmAsthenis.TreatmentInit(True, True)
                        ' ...Και μην ανανεώσει το Αντικείμενο Ασθενούς, για να μην Επικυρωθούν τυχόν αλλαγές
                        ' στοιχείων του ασθενή που δεν έχει αποδεχθεί ο χρήστης.
                        CallerFrmAsthenis.LoadPatientTreatmentsInGrid()
                    End If
                    DataSaved = True

                    ' Ενημέρωση ListItem
                    If Not Me.CallerControl Is Nothing Then
                        Dim objDocument As cDocument = New cDocument
                        objDocument = objDocument.GetDocumentFromPatientTreatment(objPatientTreatment)

                        If CallerFrmAsthenis Is Nothing Then
                            Dim objAsthenis As New cAsthenis(PubObjDB)
                            objAsthenis.Onoma = objPatientTreatment.AstheniOnoma
                            objAsthenis.Eponimo = objPatientTreatment.AstheniEponimo
                            objAsthenis.ID = objPatientTreatment.PatientID
                            objDocument.RelatedPatient = objAsthenis
                        Else
                            objDocument.RelatedPatient = CallerFrmAsthenis.objAsthenis
                        End If

                        objDocument.FileSize = objPatientTreatment.PhotoBLOB.Length
                        objDocument.RelatedPatientTreatment = objPatientTreatment
                        objDocument.DocumentBLOB = imageToByteArray(objPatientTreatment.Photo, System.Drawing.Imaging.ImageFormat.Jpeg)
                        objDocument.isImage = True

                        CallerControl.UpdateListItem(objDocument)
                    End If
                End If

                Me.FindForm.Close()

            End If
        Catch ex As Exception
            Me.Show()
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Bound to every editor, to the tooth-face selector's AreaClicked event and, in Load, to the
    ''' inherited DataChanged event. Any of these marks the data as unsaved.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtNotes.TextChanged, dtKataxwrisi.TextChanged, txtCharge.EditValueChanged, cboAltTreatDesc.TextChanged, _
        cboGefyraEws.SelectedIndexChanged, chEpifaneias.CheckedChanged, chVothriou.CheckedChanged, chAfxeniko.CheckedChanged, _
        cboGefyraApo.SelectedIndexChanged, CtlPicEdit1.BitmapChanged, txtXrwma.TextChanged, tf.AreaClicked
        DataSaved = False
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.FindForm.Close()
    End Sub
    ''' <summary>
    ''' Uses the same confirmed-treatment permission guard as Save. DeletePatientTreatment returns a
    ''' DialogResult, and only Yes removes the matching item from the document list of the caller
    ''' form, or else of the caller control. DataSaved is then set so closing does not prompt.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            If HasNoPermission(PubActiveUserRole.EpikirwsiErgasiwn, Permission.AddEdit) _
            AndAlso objPatientTreatment.ConfirmationProviderID > 0 Then
                MessageBox.Show(rm.GetString("CANNOT_MODIFY_CONFIRMED_PROCEDURE"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim DlgResult As DialogResult

            DlgResult = DeletePatientTreatment(mobjPatientTreatment, CallerFrmAsthenis)

            If DlgResult = Windows.Forms.DialogResult.Yes Then

                If CallerFrmAsthenis IsNot Nothing Then
                    CallerFrmAsthenis.CtlImageScanAndBrowse1.RemoveItemFromPatientTreatID(objPatientTreatment.ID)
                ElseIf CallerControl IsNot Nothing Then
                    CallerControl.RemoveItemFromPatientTreatID(objPatientTreatment.ID)
                End If
                DataSaved = True
                Me.FindForm.Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Attached to the hosting form's FormClosing event in Load. With unsaved changes, answering No
    ''' cancels the close and Yes lets it go on without saving here. A new record that is closed
    ''' unsaved is left with ID "-1".
    ''' </summary>
    Private Sub form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim style As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
        Dim response As MsgBoxResult
        If Not DataSaved Then
            response = MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), style, PubAppName)
            If response = MsgBoxResult.No Then
                e.Cancel = True
                Return
            ElseIf response = MsgBoxResult.Yes Then
                e.Cancel = False
            End If
        End If
        If NewRecord And Not DataSaved Then
            mobjPatientTreatment.ID = "-1"
        End If
    End Sub
    Private Sub txtCharge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtCharge.SelectAll()
    End Sub
    ''' <summary>
    ''' A press is passed to tf's MouseUp before FillToothFaces, so the face toggled by the click is
    ''' already filled in the new bitmap. The click also raises AreaClicked, which marks the data as
    ''' unsaved.
    ''' </summary>
    Private Sub picToothFaces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picToothFaces.MouseDown
        Dim myBitmap As Bitmap
        Dim myGraphics As Graphics

        myBitmap = New Bitmap(picToothFaces.Width, picToothFaces.Height)
        myGraphics = Graphics.FromImage(myBitmap)
        myGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        With tf
            .Graphics = myGraphics
            .SetLocationAndSize(New Point(0, 0), New Size(picToothFaces.Width - 1, picToothFaces.Height - 1))
            .CreateToothFacesPaths()
            .DrawToothFaces()
            .MouseUp(sender, e)
            .FillToothFaces()
        End With
        Dim oldImage As Image = picToothFaces.Image
        picToothFaces.Image = myBitmap
        myGraphics.Dispose()
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Runs after the caller has set NewRecord and the record. New records start with the logged-in
    ''' provider selected. The alternative-description row is shown only for Recommended treatments.
    ''' </summary>
    Private Sub ctlPatientTreatmentDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If NewRecord Then
            PROVIDER_ID.SelectLoggedInProvider()
        End If
        AddHandler FindForm.FormClosing, AddressOf Me.form_Closing
        AddHandler DataChanged, AddressOf Me._DataChanged_

        ' Δεν διαγράφεται το photo
        CtlPicEdit1.AcceptOnlyImages = True

        If Not objPatientTreatment Is Nothing Then
            If objPatientTreatment.TreatmentCategory = TreatmentCategory.Recommended Then
                LayoutAltTreatmentDescription.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric ID becomes 0. For example, ID "42" gives SELECT * FROM PATIENTTREATMENT WHERE
    ''' ID=42.
    ''' </summary>
    Public Overrides Function GetLoadDataSQL() As String

        Dim nID As Integer
        If Not Integer.TryParse(mobjPatientTreatment.ID, nID) Then nID = 0
        Return String.Format("SELECT * FROM {0} WHERE ID={1}", GetTableName, nID)

    End Function

    Public Overrides Function GetTableName() As String

        Return "PATIENTTREATMENT"

    End Function

    ''' <summary>
    ''' Firebird's UPDATE OR INSERT form: it updates the row whose ID matches, otherwise inserts
    ''' one, and returns UPDATES_COUNTER. The column list {0} and value list {1} are left for the
    ''' caller to fill.
    ''' </summary>
    Public Overrides Function GetUpdateOrInsertSQL() As String

        Return "UPDATE OR INSERT INTO " & GetTableName() & " ({0}) VALUES ({1}) MATCHING (ID) RETURNING UPDATES_COUNTER"

    End Function

    Public Overrides Sub CreateUpdateOrInsertParameters(ByVal dataParams As System.Collections.Generic.List(Of System.Data.IDbDataParameter))

        Dim dParam As New FirebirdSql.Data.FirebirdClient.FbParameter("@ID", CInt(mobjPatientTreatment.ID))
        dataParams.Add(dParam)

    End Sub

    Public Overrides Function CheckConcurrency() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Stored alternative descriptions are loaded on the first drop-down and added after the items
    ''' placed by the fill step.
    ''' </summary>
    Private Sub cboAltTreatDesc_QueryPopUp(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboAltTreatDesc.QueryPopUp

        If Not flag_cboAltTreatDesc_QueryPopUp_called Then
            flag_cboAltTreatDesc_QueryPopUp_called = True
            cboAltTreatDesc.Properties.Items.AddRange(CType(objPatientTreatment.GetAltTreatDescriptionsCollection, System.Collections.ICollection))
        End If

    End Sub

    ''' <summary>
    ''' Removes the confirmation through the record and then recomputes which confirmation items are
    ''' visible.
    ''' </summary>
    Private Sub btnEditConfirmationProvider_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnEditConfirmationProvider.ButtonClick
        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            objPatientTreatment.DeleteTreatmentConfirmation()
            UpdateConfirmationRelatedLayoutItemsVisibility()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnTreatmentConfirmation_Click(sender As System.Object, e As System.EventArgs) Handles btnTreatmentConfirmation.Click
        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' The confirmation is saved first. The same provider and the current time are then
            ' copied onto the object so the refresh below shows the confirmed text without
            ' reloading the record.
            objPatientTreatment.ConfirmTreatment(PubActiveProvider.ID)

            objPatientTreatment.ConfirmationDate = Now
            objPatientTreatment.ConfirmationProviderID = PubActiveProvider.ID
            objPatientTreatment.ConfirmationProviderLastName = PubActiveProvider.LastName
            objPatientTreatment.ConfirmationProviderName = PubActiveProvider.Name

            UpdateConfirmationRelatedLayoutItemsVisibility()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
