' Shows one patient treatment record in a form, lets the user edit it, and saves it.
' FillFormWithObjPatientTreatmentData loads the treatment work and its design style, copies the
' record into the controls, and picks a layout from three flags: image, multiple faces and bridge.
' The tooth faces picture is redrawn from tf into a new bitmap on each mouse event. Every edit
' control, and tf's AreaClicked event, clears DataSaved. btnSave_Click runs Validation, copies the
' controls back with FillObjectWithFrmData, inserts or modifies the record and its charge, and
' refreshes CallerFrmAsthenis or CallerControl; Closing asks before dropping unsaved edits.
Imports MainWrk

Public Class frmPatientTreatment
    ''' <summary>
    ''' The record being edited, reached through objPatientTreatment; btnSave_Click also uses this
    ''' field directly for the charge and the closing ID reset.
    ''' </summary>
    Public mobjPatientTreatment As MainWrk.cPatientTreatment
    ''' <summary>
    ''' Its toothFace value hides chAfxeniko and chVothriou for single-face teeth and chooses the
    ''' face rule in Validation, so it must be set before filling whenever the design style has
    ''' multiple faces.
    ''' </summary>
    Public SelectedTooth As cTooth
    Private mCallerFrmAsthenis As frmAsthenis
    ''' <summary>
    ''' Backing field of DataSaved; it starts False, so closing a form before any save asks the user
    ''' to confirm.
    ''' </summary>
    Public mblnDataSaved As Boolean
    Private mimgPhoto As System.Drawing.Image
    ''' <summary>
    ''' Chooses Insert or Modify in btnSave_Click, and on closing an unsaved new record its ID is
    ''' reset to "-1".
    ''' </summary>
    Public mNewRecord As Boolean = False
    ''' <summary>
    ''' Replaced during filling by the style whose ID matches TreatWrk.DesignStyle; its
    ''' ExeiPollesPlevres drives both the layout and the face checks in Validation.
    ''' </summary>
    Dim TreatDesignStyle As New cTreatmentDesignStyle
    ''' <summary>
    ''' Created only in FillObjectWithFrmData's counterpart FillFormWithObjPatientTreatmentData, and
    ''' Validation reads its EpilogiGefyras, so the form must be filled before Save is pressed.
    ''' </summary>
    Dim TreatWrk As MainWrk.cTreatmentWork
    ''' <summary>
    ''' Holds the six face flags and draws the faces; declared WithEvents so its AreaClicked event
    ''' reaches _DataChanged_.
    ''' </summary>
    Dim WithEvents tf As New MainWrk.cToothFaces
#Region "New entry Properties"
    ''' <summary>
    ''' Only setting True changes the UI, disabling delete and retitling the form; setting False
    ''' leaves the button and title as they are.
    ''' </summary>
    Public Property NewRecord() As Boolean
        Get
            Return mNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mNewRecord = Value
            If mNewRecord Then
                btnDelete.Enabled = False
                Me.Text = rm.GetString("ADD_TREATMENT_WORK")
            End If
        End Set
    End Property
    Public Property objPatientTreatment() As cPatientTreatment
        Get
            Return mobjPatientTreatment
        End Get
        Set(ByVal Value As cPatientTreatment)
            mobjPatientTreatment = Value
        End Set
    End Property
    ''' <summary>
    ''' Patient form to refresh after save or delete; it may be Nothing and each use is checked
    ''' first.
    ''' </summary>
    Public Property CallerFrmAsthenis() As frmAsthenis
        Get
            Return mCallerFrmAsthenis
        End Get
        Set(ByVal value As frmAsthenis)
            mCallerFrmAsthenis = value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Order matters: TreatWrk is loaded before the design style, because the style is looked up by
    ''' TreatWrk.DesignStyle, and the tf flags are set before the layout branch draws the faces.
    ''' </summary>
    Public Sub FillFormWithObjPatientTreatmentData()

        TreatWrk = New cTreatmentWork(PubObjDB)
        Dim colTreatDesignStyles As New cTreatmentDesignStyleCollection
        TreatWrk.LipsiStixeiwn(objPatientTreatment.TreatmentWork)
        colTreatDesignStyles.LoadCollection(rm)
        TreatDesignStyle = colTreatDesignStyles.GetDesignStyleByID(TreatWrk.DesignStyle)
        With objPatientTreatment
            ' PubToothCollection is indexed by the record's ToothNumber to show the tooth's
            ' description.
            lblToothNumber.Text = PubToothCollection(.ToothNumber).ToothDescription
            dtKataxwrisi.Value = .DateAdded
            lblTreatment.Text = TreatWrk.Description
            txtNotes.Text = .Notes
            txtXrwma.Text = .Xrwma

            CtlPicEdit1.picDocument.Image = .Photo
            tf.Panw = .Panw
            tf.Katw = .Katw
            tf.Aristera = .Aristera
            tf.Deksia = .Deksia
            tf.KentroA = .KentroA
            tf.KentroD = .KentroD
            chAfxeniko.Checked = .Afxenika
            chEpifaneias.Checked = .Epifaneias
            chVothriou.Checked = .Vothriou

            ' Without automatic charging the amount box is swapped for txtNoCharge, and
            ' FillObjectWithFrmData then leaves Price unchanged.
            If objPatientTreatment.AutoXrewsiAstheni Then
                txtCharge.Text = .Price
            Else
                txtNoCharge.Visible = True
                txtCharge.Visible = False
                Label4.Enabled = False
            End If
            Dim exeiImage As Boolean = TreatWrk.exeiImage
            Dim exeiPollesPlevres As Boolean = TreatDesignStyle.ExeiPollesPlevres
            Dim exeiGefyras As Boolean = TreatWrk.EpilogiGefyras
            ' The three flags give eight combinations and the branches cover each once: the first
            ' five test exact combinations, the bridge-only branch catches bridge without image or
            ' faces, and Else is the case with all three False. For example image only gives 554
            ' by 272 with the faces panel hidden; a bridge adds height, 333 instead of 272, for
            ' the bridge combos.
            If exeiImage And exeiPollesPlevres = False And exeiGefyras = False Then 'Μόνο εικόνα
                Me.Width = 554
                Me.Height = 272
                pFacesContainer.Visible = False
            ElseIf exeiImage = False And exeiPollesPlevres And exeiGefyras = False Then 'Μόνο faces selector
                Me.Width = 498
                Me.Height = 272
                pImageContainer.Visible = False
                ' Centres the buttons in the new width: with Width 498 and a 200 wide panel, X =
                ' 249 - 100 - 4 = 145, while Y stays the same.
                pButtonsContainer.Location = New Point(Me.Width / 2 - pButtonsContainer.Width / 2 - 4, pButtonsContainer.Location.Y)
                ' Drawn after the tf flags above were copied from the record, so the saved faces
                ' appear filled.
                Me.ShowToothFacesSelector()
                If SelectedTooth.toothFace = modEnums.toothFace.single Then
                    chAfxeniko.Visible = False
                    chVothriou.Visible = False
                End If
            ElseIf exeiImage = False And exeiPollesPlevres And exeiGefyras Then 'Μόνο faces selector & gefyra
                Me.Width = 498
                Me.Height = 333
                pImageContainer.Visible = False
                pButtonsContainer.Location = New Point(Me.Width / 2 - pButtonsContainer.Width / 2 - 4, pButtonsContainer.Location.Y)
                lblGefyraApo.Visible = True
                lblGefyraEws.Visible = True
                cboGefyraApo.Visible = True
                cboGefyraEws.Visible = True
                Me.ShowToothFacesSelector()
                If SelectedTooth.toothFace = modEnums.toothFace.single Then
                    chAfxeniko.Visible = False
                    chVothriou.Visible = False
                End If
            ElseIf exeiImage And exeiPollesPlevres And exeiGefyras = False Then ' Εικόνα & faces selector
                ' Width is not set here, so the designer width stays, which leaves room for both
                ' the image and the faces.
                Me.Height = 272
                pImageContainer.Visible = True
                Me.ShowToothFacesSelector()
                If SelectedTooth.toothFace = modEnums.toothFace.single Then
                    chAfxeniko.Visible = False
                    chVothriou.Visible = False
                End If
            ElseIf exeiImage And exeiPollesPlevres And exeiGefyras Then 'Εικόνα & faces selector & gefyra
                pImageContainer.Visible = True
                Me.Height = 333
                lblGefyraApo.Visible = True
                lblGefyraEws.Visible = True
                cboGefyraApo.Visible = True
                cboGefyraEws.Visible = True
                Me.ShowToothFacesSelector()
                If SelectedTooth.toothFace = modEnums.toothFace.single Then
                    chAfxeniko.Visible = False
                    chVothriou.Visible = False
                End If
            ElseIf exeiGefyras And Not TreatWrk.exeiImage Then 'Μόνο Γέφυρα
                pFacesContainer.Visible = False
                Me.Height = 333
                Me.Width = 373
                pImageContainer.Visible = False
                pButtonsContainer.Location = New Point(Me.Width / 2 - pButtonsContainer.Width / 2 - 4, pButtonsContainer.Location.Y)
                lblGefyraApo.Visible = True
                lblGefyraEws.Visible = True
                cboGefyraApo.Visible = True
                cboGefyraEws.Visible = True
            ElseIf exeiGefyras And exeiImage And exeiPollesPlevres = False Then ' Γέφυρα & Εικόνα
                pImageContainer.Visible = True
                Me.Width = 554
                Me.Height = 333
                pFacesContainer.Visible = False
                lblGefyraApo.Visible = True
                lblGefyraEws.Visible = True
                cboGefyraApo.Visible = True
                cboGefyraEws.Visible = True

            Else
                Me.Width = 373
                Me.Height = 272
                pFacesContainer.Visible = False
                pImageContainer.Visible = False
                pButtonsContainer.Location = New Point(Me.Width / 2 - pButtonsContainer.Width / 2 - 4, pButtonsContainer.Location.Y)
            End If


            ' Combos are loaded only when the treatment allows a bridge; otherwise they stay empty
            ' and FillObjectWithFrmData stores "-1" for both ends.
            If exeiGefyras Then
                LoadCombosGefyras()
                ' Matches by ToothID string, so a stored "-1" selects the "without selection"
                ' placeholder.
                For Each GefApo As cTooth In cboGefyraApo.Items
                    If GefApo.ToothID = objPatientTreatment.GefyraApo Then
                        cboGefyraApo.SelectedItem = GefApo
                        Exit For
                    End If
                Next
                For Each GefApo As cTooth In cboGefyraEws.Items
                    If GefApo.ToothID = objPatientTreatment.GefyraEws Then
                        cboGefyraEws.SelectedItem = GefApo
                        Exit For
                    End If
                Next
            End If
        End With

    End Sub

    ''' <summary>
    ''' Each combo gets its own placeholder with ToothID "-1" at the top, then every international
    ''' tooth with a non-empty description; items are appended, not cleared first.
    ''' </summary>
    Private Sub LoadCombosGefyras()
        Dim listInternational As New cToothCollection
        listInternational.LoadInternationalCollection(rm)

        ' BeginUpdate and EndUpdate stop the combos repainting after each added item.
        cboGefyraEws.BeginUpdate()
        cboGefyraApo.BeginUpdate()
        Dim emptySelGef As New cTooth
        Dim emptySelGef2 As New cTooth
        emptySelGef.ToothDescription = rm.GetString("WITHOUT_SELECTION")
        emptySelGef2.ToothDescription = rm.GetString("WITHOUT_SELECTION")
        emptySelGef.ToothID = "-1"
        emptySelGef2.ToothID = "-1"
        cboGefyraApo.Items.Add(emptySelGef)
        cboGefyraEws.Items.Add(emptySelGef2)

        ' The same tooth object is added to both combos, so a selection compares equal in either
        ' list.
        For Each tooth As MainWrk.cTooth In listInternational
            If tooth.ToothDescription <> "" Then
                cboGefyraApo.Items.Add(tooth)
                cboGefyraEws.Items.Add(tooth)
            End If
        Next
        cboGefyraEws.EndUpdate()
        cboGefyraApo.EndUpdate()
    End Sub

    ''' <summary>
    ''' Builds a bitmap the size of the picture box and has tf draw the face outlines and fill the
    ''' selected faces into it.
    ''' </summary>
    Public Sub ShowToothFacesSelector()
        Dim g As Graphics
        Dim picImage As Bitmap

        picImage = New Bitmap(picToothFaces.Width, picToothFaces.Height)
        ' The picture box holds the new bitmap before drawing; ReplaceFacesImage disposes the
        ' earlier image, and the assignment at the end is the same object again.
        ReplaceFacesImage(picImage)
        g = Graphics.FromImage(picImage)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        With tf
            .Graphics = g
            ' One pixel less than the box so outlines at the right and bottom edges stay inside
            ' the bitmap: a 100 by 100 box gives a 99 by 99 area whose last pixel is 99.
            .SetLocationAndSize(New Point(0, 0), New Size(picToothFaces.Width - 1, picToothFaces.Height - 1))
            .CreateToothFacesPaths()
            .DrawToothFaces()
            .FillToothFaces()
        End With
        g.Dispose()
        picToothFaces.Image = picImage
    End Sub
    ''' <summary>
    ''' The picture box owns its image: the previous one is disposed once replaced, unless it is the
    ''' same object being set again.
    ''' </summary>
    Private Sub ReplaceFacesImage(ByVal img As Image)
        Dim oldImage As Image = picToothFaces.Image
        picToothFaces.Image = img
        If oldImage IsNot Nothing AndAlso oldImage IsNot img Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' The whole picture is rebuilt on every move; tf.MouseMove runs after the fill so the hover
    ''' marking is drawn on top.
    ''' </summary>
    Private Sub picToothFaces_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picToothFaces.MouseMove
        Dim g As Graphics

        Dim picImage As New Bitmap(picToothFaces.Width, picToothFaces.Height)

        g = Graphics.FromImage(picImage)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        With tf
            .Graphics = g

            .SetLocationAndSize(New Point(0, 0), New Size(picToothFaces.Width - 1, picToothFaces.Height - 1))
            .CreateToothFacesPaths()
            .DrawToothFaces()
            .FillToothFaces()
            .MouseMove(sender, e)
        End With
        g.Dispose()

        ' The bitmap is swapped in only after its Graphics is disposed, so the box never shows a
        ' half-drawn image.
        ReplaceFacesImage(picImage)
    End Sub
    ''' <summary>
    ''' Redraws without calling tf.MouseMove, so no hover marking remains once the pointer leaves.
    ''' </summary>
    Private Sub picToothFaces_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picToothFaces.MouseLeave
        Dim g As Graphics

        Dim picImage As New Bitmap(picToothFaces.Width, CtlPicEdit1.picDocument.Height)

        g = Graphics.FromImage(picImage)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        With tf
            .Graphics = g
            .SetLocationAndSize(New Point(0, 0), New Size(picToothFaces.Width - 1, picToothFaces.Height - 1))
            .CreateToothFacesPaths()
            .DrawToothFaces()
            .FillToothFaces()
        End With
        g.Dispose()

        ReplaceFacesImage(picImage)
    End Sub
  
    ''' <summary>
    ''' Copies controls back into the record; Price is written only with automatic charging, and an
    ''' empty z_order becomes "0".
    ''' </summary>
    Private Sub FillObjectWithFrmData()
        With objPatientTreatment
            .DateAdded = dtKataxwrisi.Value
            If .AutoXrewsiAstheni Then .Price = txtCharge.Value.ToString()
            .Notes = txtNotes.Text
            .Photo = CtlPicEdit1.picDocument.Image
            .Panw = tf.Panw
            .Katw = tf.Katw
            .Aristera = tf.Aristera
            .Deksia = tf.Deksia
            .KentroA = tf.KentroA
            .KentroD = tf.KentroD
            .Afxenika = chAfxeniko.Checked
            .Epifaneias = chEpifaneias.Checked
            .Vothriou = chVothriou.Checked
            .Xrwma = txtXrwma.Text
            ' If either combo has no selection both ends are stored as "-1", so a bridge is saved
            ' only with both ends chosen.
            If cboGefyraApo.SelectedItem Is Nothing Or cboGefyraEws.SelectedItem Is Nothing Then
                .GefyraApo = "-1"
                .GefyraEws = "-1"
            Else
                .GefyraApo = CType(cboGefyraApo.SelectedItem, MainWrk.cTooth).ToothID
                .GefyraEws = CType(cboGefyraEws.SelectedItem, MainWrk.cTooth).ToothID
            End If

            If .z_order = "" Then .z_order = "0"
        End With
    End Sub
    ''' <summary>
    ''' Save stays disabled while nothing has changed since the last save or load.
    ''' </summary>
    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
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
    ''' Checks the bridge and then the tooth faces; the first failing rule shows a message, focuses
    ''' a control and returns CannotSave.
    ''' </summary>
    Private Function Validation() As GenLib.modEnums.Validation
        'Εάν επιλέχθηκε gefyra απο & εώς θα πρέπει να ισχύει το εξής
        If TreatWrk.EpilogiGefyras Then
            ' An unselected combo counts as "-1". FillFormWithObjPatientTreatmentData
            ' leaves a combo unselected when no item's ToothID matches the stored value.
            Dim GefApoID As String = "-1"
            Dim GefEwsID As String = "-1"
            If cboGefyraApo.SelectedItem IsNot Nothing Then GefApoID = CType(cboGefyraApo.SelectedItem, cTooth).ToothID
            If cboGefyraEws.SelectedItem IsNot Nothing Then GefEwsID = CType(cboGefyraEws.SelectedItem, cTooth).ToothID
            ' The comparisons below use the IDs returned by GetPermamentToothID, not the combo
            ' values.
            GefApoID = MainWrk.cTooth.GetPermamentToothID(GefApoID)
            GefEwsID = MainWrk.cTooth.GetPermamentToothID(GefEwsID)
            ' Bridge rule: both ends must be chosen and both mapped IDs must start with 1 or 2, or
            ' both with 3 or 4. For example "13" to "24" is accepted, while "13" to "44" mixes the
            ' groups and is rejected.
            If GefApoID = "-1" And GefEwsID <> "-1" Then
                MessageBox.Show(rm.GetString("PLS_SELECT_BRIDGE_FROM"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboGefyraApo.Focus()
                Return GenLib.modEnums.Validation.CannotSave
            ElseIf GefApoID <> "-1" And GefEwsID = "-1" Then
                MessageBox.Show(rm.GetString("PLS_SELECT_BRIDGE_UNTIL"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboGefyraEws.Focus()
                Return GenLib.modEnums.Validation.CannotSave

            ElseIf ((GefApoID.StartsWith("1") Or GefApoID.StartsWith("2")) And (GefEwsID.StartsWith("1") Or GefEwsID.StartsWith("2"))) Or _
            ((GefApoID.StartsWith("4") Or GefApoID.StartsWith("3")) And (GefEwsID.StartsWith("4") Or GefEwsID.StartsWith("3"))) Then 'Acepted
            Else
                MessageBox.Show(rm.GetString("BRIDGE_NOT_ACCEPTED"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboGefyraEws.Focus()
                Return GenLib.modEnums.Validation.CannotSave
            End If

        End If
    
        ' Applies only to designs with multiple faces: at least one of the six tf flags must be
        ' set.
        If TreatDesignStyle.ExeiPollesPlevres = True Then
            If tf.Panw = False And tf.Katw = False And tf.Aristera = False And tf.Deksia = False And tf.KentroA = False And tf.KentroD = False Then 'No side has been selected
                MessageBox.Show(rm.GetString("PLEASE_SELECT_AREA"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                chAfxeniko.Focus()
                Return GenLib.modEnums.Validation.CannotSave
            ElseIf SelectedTooth.toothFace = modEnums.toothFace.multi Then 'Multiple tooth face
                ' Fails when exactly one side is set: a checkbox without Panw or Katw, or Panw or
                ' Katw without a checkbox. For example Panw alone gives False Xor True, which
                ' fails; Aristera alone gives False Xor False, which passes.
                If (chAfxeniko.Checked Or chEpifaneias.Checked Or chVothriou.Checked) Xor (tf.Panw Or tf.Katw) Then
                    MessageBox.Show(rm.GetString("PLEASE_SELECT_SURFACE_1"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    chAfxeniko.Focus()
                    Return GenLib.modEnums.Validation.CannotSave
                End If
            ElseIf SelectedTooth.toothFace = modEnums.toothFace.single Then 'Single tooth face
                ' For single-face teeth, chEpifaneias requires Panw or Katw.
                If chEpifaneias.Checked = True Then
                    If tf.Panw = False And tf.Katw = False Then
                        MessageBox.Show(rm.GetString("PLEASE_SELECT_SURFACE_2"), rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        chAfxeniko.Focus()
                        Return GenLib.modEnums.Validation.CannotSave
                    End If
                End If
            End If
        End If

       Return GenLib.modEnums.Validation.OK
    End Function

    ''' <summary>
    ''' Insert runs before the charge is built so the new record's ID can become RelatedTreatmentID;
    ''' existing records find their charge by treatment ID and update its value and date instead.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If Validation() = GenLib.modEnums.Validation.OK Then
                FillObjectWithFrmData()

                If NewRecord Then
                    objPatientTreatment.Insert()
                    DataSaved = True
                End If
                If objPatientTreatment.TreatmentCategory = modEnums.TreatmentCategory.Treatment Then
                    If objPatientTreatment.AutoXrewsiAstheni Then
                        Dim XreoseiWork As New cCharge(mobjPatientTreatment.oDB)

                        If Not NewRecord Then
                            XreoseiWork.LipsiStoixeiwnVasiPatientTreatmentID(mobjPatientTreatment.ID)
                            XreoseiWork.Value = mobjPatientTreatment.Price
                            XreoseiWork.TransactionDate = dtKataxwrisi.Value
                            XreoseiWork.Modify()
                            If CallerFrmAsthenis IsNot Nothing Then
                                mCallerFrmAsthenis.LoadCharges()
                            End If
                        Else
                            XreoseiWork.Host = cRecall.Hosts.Asthenis
                            XreoseiWork.HostID = mobjPatientTreatment.PatientID
                            XreoseiWork.TransactionDate = dtKataxwrisi.Value
                            XreoseiWork.Value = mobjPatientTreatment.Price
                            XreoseiWork.RelatedTreatmentID = mobjPatientTreatment.ID
                            XreoseiWork.Notes = PubToothCollection(objPatientTreatment.ToothNumber).ToothDescription
                            XreoseiWork.Insert()
                        End If
                    End If
                    ' DoEvents lets pending UI messages run before the treatment is modified and
                    ' the caller refreshed.
                    System.Windows.Forms.Application.DoEvents()
                End If

                ' Only existing records are modified and pushed to CallerFrmAsthenis or
                ' CallerControl; a new record was already inserted above.
                If Not NewRecord Then
                    objPatientTreatment.Modify()
                    If CallerFrmAsthenis IsNot Nothing Then
                        Me.mCallerFrmAsthenis.TreatmentInit(True, True)
                        CallerFrmAsthenis.LoadPatientTreatmentsInGrid()
                    End If

                    DataSaved = True

                    ' The browse control's item is rebuilt from the saved record; without a caller
                    ' form a patient is assembled from the record's names and ID.
                    If CallerControl IsNot Nothing Then
                        Dim objDoc As New cDocument
                        objDoc = objDoc.GetDocumentFromPatientTreatment(objPatientTreatment)
                        If CallerFrmAsthenis Is Nothing Then
                            Dim asthenis As New cAsthenis(PubObjDB)
                            asthenis.Onoma = objPatientTreatment.AstheniOnoma
                            asthenis.Eponimo = objPatientTreatment.AstheniEponimo
                            asthenis.ID = objPatientTreatment.PatientID
                            objDoc.RelatedPatient = asthenis
                        Else
                            objDoc.RelatedPatient = CallerFrmAsthenis.objAsthenis
                        End If

                        ' FileSize comes from PhotoBLOB, while DocumentBLOB is encoded again as
                        ' JPEG from Photo.
                        objDoc.FileSize = objPatientTreatment.PhotoBLOB.Length
                        objDoc.RelatedPatientTreatment = objPatientTreatment
                        objDoc.DocumentBLOB = GenLib.modShared.imageToByteArray(objPatientTreatment.Photo, Drawing.Imaging.ImageFormat.Jpeg)
                        CallerControl.UpdateListItem(objDoc)
                    End If
                End If
                ' DataSaved is already True, so Closing does not ask again.
                Me.Close()
            End If
        Catch ex As Exception
            ' On error the form is shown again so the user keeps the edits, and Finally restores
            ' the cursor.
            Me.Show()
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Any edit, face click or picture change clears DataSaved, which enables Save and makes
    ''' closing ask first.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles dtKataxwrisi.TextChanged, _
                             txtNotes.TextChanged, _
                             txtCharge.ValueChanged, _
                             chAfxeniko.CheckedChanged, _
                             chEpifaneias.CheckedChanged, _
                             chVothriou.CheckedChanged, _
                             txtXrwma.TextChanged, _
                             cboGefyraApo.SelectedIndexChanged, _
                             cboGefyraEws.SelectedIndexChanged, _
                             tf.AreaClicked, _
                             CtlPicEdit1.BitmapChanged
        DataSaved = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Acts only when DeletePatientTreatment returns Yes: the matching image item is
            ' removed from the caller form's browse control, or else from CallerControl.
            If modPublicMethods.DeletePatientTreatment(mobjPatientTreatment, CallerFrmAsthenis) = DialogResult.Yes Then
                If CallerFrmAsthenis IsNot Nothing Then
                    CallerFrmAsthenis.CtlImageScanAndBrowse1.RemoveItemFromPatientTreatID(objPatientTreatment.ID)
                ElseIf CallerControl IsNot Nothing Then
                    CallerControl.RemoveItemFromPatientTreatID(objPatientTreatment.ID)
                End If
                ' Set so the following Close does not ask about unsaved data.
                DataSaved = True
                Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' With unsaved data, No cancels the close and keeps the form open, and Yes closes without
    ''' saving; DefaultButton2 makes No the default answer.
    ''' </summary>
    Private Sub frmPatientTreatment_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim styleYesNo As MsgBoxStyle = MsgBoxStyle.YesNo Or  _
        MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
        If Not DataSaved Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), styleYesNo, "MeldeRio")
                Case MsgBoxResult.No
                    e.Cancel = True
                    Exit Sub
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If
        ' A new record that was never saved leaves the form with ID "-1", marking it as not
        ' stored; a cancelled close returns earlier and skips this.
        If Me.NewRecord And Not DataSaved Then
            mobjPatientTreatment.ID = "-1"
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole amount lets typing replace it.
    ''' </summary>
    Private Sub txtCharge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCharge.GotFocus
        txtCharge.SelectAll()
    End Sub


    ''' <summary>
    ''' tf.MouseUp runs before FillToothFaces, so the fill drawn in this pass already reflects the
    ''' state tf.MouseUp leaves.
    ''' </summary>
    Private Sub picToothFaces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picToothFaces.MouseDown
        Dim g As Graphics
        Dim picImage As New Bitmap(picToothFaces.Width, CtlPicEdit1.picDocument.Height)

        g = Graphics.FromImage(picImage)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        With tf
            .Graphics = g
            .SetLocationAndSize(New Point(0, 0), New Size(picToothFaces.Width - 1, picToothFaces.Height - 1))
            .CreateToothFacesPaths()
            .DrawToothFaces()
            .MouseUp(sender, e)
            .FillToothFaces()
        End With
        g.Dispose()
        ReplaceFacesImage(picImage)
    End Sub
    ''' <summary>
    ''' Browse control refreshed after save or delete when no caller form handles it; it may be
    ''' Nothing.
    ''' </summary>
    Dim m_CallerControl As ctlImageScanAndBrowse
    Public Property CallerControl() As ctlImageScanAndBrowse
        Get
            Return m_CallerControl
        End Get
        Set(ByVal Value As ctlImageScanAndBrowse)
            m_CallerControl = Value
        End Set
    End Property

End Class
