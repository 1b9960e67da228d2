' Sets up and runs the periodontal charting control: on load it fills the exam list, reads the
' red-threshold spinners from the INI "Settings" config, builds the vertical grid and the
' entry-order combo, and restores the nav bar layout, which is saved again when the host form
' closes. Any change of focus in the grid redraws the active tooth and the four index buttons
' (plaque, calculus, bleeding, suppuration) from MetrisiDataArray. That array is indexed by tooth,
' cell within the record, and surface. Clicking an index button toggles that flag on the focused
' site and then inserts, updates or deletes the stored measurement. A single ColorEdit1 popup
' serves all four buttons; its Tag records which button opened it, so the chosen colour is saved
' under that button's key.
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Events
Imports MainWrk
Imports MainWrk.modEnums
Imports Nini

Partial Public Class ctlPerio
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Public Properties"
#End Region
#Region "Vgrid Events"
    ''' <summary>
    ''' PerioGridKeyPress returns True when it has handled the key, and SuppressKeyPress then stops
    ''' the editor from also acting on it. Any exception is reported through PubObjErr so it does
    ''' not escape the event.
    ''' </summary>
    Private Sub VPerioGrid_EditorKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VPerioGrid.EditorKeyDown
        Try
            If Me.PerioGridKeyPress(e.KeyCode, e.Control) Then
                e.SuppressKeyPress = True
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The three focus handlers do the same work, so moving by cell, by record or by row keeps the
    ''' tooth highlight and the button states in step.
    ''' </summary>
    Private Sub VPerioGrid_FocusedRecordCellChanged(ByVal sender As Object, ByVal e As DevExpress.XtraVerticalGrid.Events.IndexChangedEventArgs) Handles VPerioGrid.FocusedRecordCellChanged
        ShowActiveTooth()
        ShowButtonIndexes()
    End Sub
    Private Sub VPerioGrid_FocusedRecordChanged(ByVal sender As Object, ByVal e As DevExpress.XtraVerticalGrid.Events.IndexChangedEventArgs) Handles VPerioGrid.FocusedRecordChanged
        ShowActiveTooth()
        ShowButtonIndexes()
    End Sub
    Private Sub VPerioGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraVerticalGrid.Events.FocusedRowChangedEventArgs) Handles VPerioGrid.FocusedRowChanged
        ShowActiveTooth()
        ShowButtonIndexes()
    End Sub
#End Region
#Region "ctlPerio Events"
    ''' <summary>
    ''' InitGrid returns at once while bInigGrid is False, so any grid rebuild set off while the
    ''' exam list is being filled is skipped. The grid is then built once, further down.
    ''' </summary>
    Private Sub ctlPerio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bInigGrid = False
        LoadPerioExams(Nothing)
        bInigGrid = True

        ' The red thresholds are loaded before InitGrid, which runs CalculateRedTeeth as its last
        ' step.
        PrepareKokkinesMetriseis()

        InitGrid()

        ' The measurement collection shares the same tooth collection that the grid and the combo
        ' texts use.
        PerioMetriseisCollection.ToothCollection = PubToothCollection

        LoadCboSeiraKataxwrisis()

        ' The buttons are first drawn with every flag off, because no site has focus yet.
        PrepareIndexControls(False, False, False, False)
        InitControlProperties()
        If GetSelectedPerioExam Is Nothing Then
            VPerioGrid.Focus()
            VPerioGrid.Select()
        End If
        ' FindForm is Nothing when the control has no parent form yet; in that case the handler is
        ' not attached and the layout is not saved on close.
        If Me.FindForm IsNot Nothing Then
            AddHandler Me.FindForm.FormClosing, AddressOf FormClosing
        End If
    End Sub
    ''' <summary>
    ''' The splitter position and the four expanded states are restored only when a non-empty
    ''' splitter location was saved, so a first run keeps the designer layout.
    ''' </summary>
    Private Sub InitControlProperties()
        If Not My.Settings.PerioNavBarSplitterLocation.IsEmpty Then
            SplitterItem1.Location = My.Settings.PerioNavBarSplitterLocation
            NavBarGroupPerioExams.Expanded = My.Settings.NavBarGroupPerioExamsExpanded
            NavBarGroupPerioDataEntry.Expanded = My.Settings.NavBarGroupPerioDataEntryExpanded
            NavBarGroupPerioEpiprostheta.Expanded = My.Settings.NavBarGroupPerioEpiprosthetaExpanded
            NavBarGroupPerioMetriseisMeKokkino.Expanded = My.Settings.NavBarGroupPerioMetriseisMeKokkinoExpanded
        End If
    End Sub
    ''' <summary>
    ''' Copies the current layout into My.Settings, so the next load passes the IsEmpty check and
    ''' restores it through InitControlProperties.
    ''' </summary>
    Private Sub FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        My.Settings.PerioNavBarSplitterLocation = SplitterItem1.Location
        My.Settings.NavBarGroupPerioExamsExpanded = NavBarGroupPerioExams.Expanded
        My.Settings.NavBarGroupPerioDataEntryExpanded = NavBarGroupPerioDataEntry.Expanded
        My.Settings.NavBarGroupPerioEpiprosthetaExpanded = NavBarGroupPerioEpiprostheta.Expanded
        My.Settings.NavBarGroupPerioMetriseisMeKokkinoExpanded = NavBarGroupPerioMetriseisMeKokkino.Expanded
    End Sub

#End Region
#Region "Prepare Controls"
    ''' <summary>
    ''' Each INI key is "Perio" followed by the spinner's Name, so renaming a spinner changes which
    ''' setting it reads. The defaults are CAL 5, furcation 0, mobility 0, PD 4 and recession 2.
    ''' SpinRedValueChangingFlag is True only while these five assignments run.
    ''' </summary>
    Private Sub PrepareKokkinesMetriseis()
        If Me.DesignMode Then Exit Sub
        SpinRedValueChangingFlag = True
        SpinCALRed.Value = PubObjNINI.Configs("Settings").GetInt("Perio" & SpinCALRed.Name, 5)
        SpinFurcationRed.Value = PubObjNINI.Configs("Settings").GetInt("Perio" & SpinFurcationRed.Name, 0)
        SpinMobilityRed.Value = PubObjNINI.Configs("Settings").GetInt("Perio" & SpinMobilityRed.Name, 0)
        SpinPDRed.Value = PubObjNINI.Configs("Settings").GetInt("Perio" & SpinPDRed.Name, 4)
        SpinRecessionRed.Value = PubObjNINI.Configs("Settings").GetInt("Perio" & SpinRecessionRed.Name, 2)
        SpinRedValueChangingFlag = False
    End Sub
    ''' <summary>
    ''' Adds four entry orders with keys "0" to "3". Each text is a resource format string filled
    ''' with the three surface names and four tooth ranges, whose numbers come from
    ''' PubToothCollection's ToothNumber. The saved choice under "PerioSeiraKataxwrisis" is then
    ''' selected, with "0" as the default.
    ''' </summary>
    Private Sub LoadCboSeiraKataxwrisis()
        If Me.DesignMode Then Exit Sub
        Dim tmpGO As GenLib.cGeneralObject
        '18-11
        cboSeiraKataxwrisis.Properties.Items.Clear()
        ' The first order runs each quadrant from the back tooth to the front one, for example
        ' 18-11 and then 28-21.
        tmpGO = New GenLib.cGeneralObject _
                                    ("0", String.Format(rm.GetString("SEIRA_METRISEWN_18_11__28_11"), _
        rm.GetString("FACIAL"),
        rm.GetString("YPEROIA"),
        rm.GetString("LINGUAL"),
        String.Format("{0}-{1}", PubToothCollection(18).ToothNumber, PubToothCollection(11).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(28).ToothNumber, PubToothCollection(21).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(48).ToothNumber, PubToothCollection(41).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(38).ToothNumber, PubToothCollection(31).ToothNumber)))
        cboSeiraKataxwrisis.Properties.Items.Add(tmpGO)
        tmpGO = New GenLib.cGeneralObject _
                                    ("1", String.Format(rm.GetString("SEIRA_METRISEWN_ARISTERA"), _
        rm.GetString("FACIAL"),
        rm.GetString("YPEROIA"),
        rm.GetString("LINGUAL"),
        String.Format("{0}-{1}", PubToothCollection(18).ToothNumber, PubToothCollection(28).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(28).ToothNumber, PubToothCollection(18).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(48).ToothNumber, PubToothCollection(38).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(38).ToothNumber, PubToothCollection(48).ToothNumber)))
        cboSeiraKataxwrisis.Properties.Items.Add(tmpGO)
        tmpGO = New GenLib.cGeneralObject _
                                    ("2", String.Format(rm.GetString("SEIRA_METRISEWN_DEKSIA"), _
        rm.GetString("FACIAL"),
        rm.GetString("YPEROIA"),
        rm.GetString("LINGUAL"),
        String.Format("{0}-{1}", PubToothCollection(28).ToothNumber, PubToothCollection(18).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(18).ToothNumber, PubToothCollection(28).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(38).ToothNumber, PubToothCollection(48).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(48).ToothNumber, PubToothCollection(38).ToothNumber)))
        cboSeiraKataxwrisis.Properties.Items.Add(tmpGO)
        tmpGO = New GenLib.cGeneralObject _
                                    ("3", String.Format(rm.GetString("SEIRA_METRISEWN_18_28__28_18__38_48__48_38"), _
        rm.GetString("FACIAL"),
        rm.GetString("YPEROIA"),
        rm.GetString("LINGUAL"),
        String.Format("{0}-{1}", PubToothCollection(18).ToothNumber, PubToothCollection(28).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(28).ToothNumber, PubToothCollection(18).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(38).ToothNumber, PubToothCollection(48).ToothNumber),
        String.Format("{0}-{1}", PubToothCollection(48).ToothNumber, PubToothCollection(38).ToothNumber)))
        cboSeiraKataxwrisis.Properties.Items.Add(tmpGO)
        'same as settings value
        SelectItemInCombo(PubObjNINI.Configs("Settings").GetString("PerioSeiraKataxwrisis", "0"), cboSeiraKataxwrisis)
    End Sub


#Region "Index buttons"
    ''' <summary>
    ''' Returns early when no record has focus (-1) or no row has focus. A site with no stored
    ''' measurement shows all four flags off.
    ''' </summary>
    Private Sub ShowButtonIndexes()
        If VPerioGrid.FocusedRecord = -1 Then Exit Sub
        If Not VPerioGrid.FocusedRow Is Nothing Then

            ' GetUniversalNumberFromRow is 1-based and the array's first dimension is 0-based, so
            ' universal tooth 1 maps to index 0. The surface comes from the row index, not the row
            ' name.
            If Not MetrisiDataArray(GetUniversalNumberFromRow(VPerioGrid.FocusedRecord, VPerioGrid.FocusedRow.Name) - 1, VPerioGrid.FocusedRecordCellIndex, GetEpifaniaFromRow(VPerioGrid.FocusedRow.Index)) Is Nothing Then
                Dim tmpPerioMetrisi As cPerioMetrisi
                tmpPerioMetrisi = MetrisiDataArray(GetUniversalNumberFromRow(VPerioGrid.FocusedRecord, VPerioGrid.FocusedRow.Name) - 1, VPerioGrid.FocusedRecordCellIndex, GetEpifaniaFromRow(VPerioGrid.FocusedRow.Index))
                PrepareIndexControls(tmpPerioMetrisi.Plaque, tmpPerioMetrisi.Calculus, tmpPerioMetrisi.Bleeding, tmpPerioMetrisi.Suppuration)
            Else
                PrepareIndexControls(False, False, False, False)
            End If
        End If
    End Sub

#End Region
#Region "Exam's control"
    ''' <summary>
    ''' Rebuilds the list from the database for the current patient (oAsthenis.ID). Each item's Obj
    ''' holds the exam, and its key is the exam ID. An exam is reselected by matching ID, not by
    ''' reference, so passing Nothing leaves nothing selected after Clear.
    ''' </summary>
    Public Sub LoadPerioExams(ByVal SelectedPerioExam As cPerioExam)
        If Me.DesignMode Then Exit Sub
        Dim oColl As New cPerioExamsCollection
        Dim s As String
        Dim tmpIndex As Int32
        Dim tmpOGO As GenLib.cGeneralObject
        Dim tmpPerioExam As cPerioExam

        lstPerioExams.Items.Clear()
        oColl.oDB = PubObjDB
        oColl.LoadObjectsInCollection(oAsthenis.ID)

        For Each tmpPerioExam In oColl
            ' Text is the long date, plus " - " and the notes when notes are not empty. For
            ' example, notes "Recall" give "<long date> - Recall", while empty notes give the date
            ' alone.
            s = String.Format("{0}{1}", tmpPerioExam.ExamDate.ToLongDateString, _
                                                         IIf(tmpPerioExam.Notes <> "", " - " & tmpPerioExam.Notes, ""))
            tmpOGO = New GenLib.cGeneralObject(tmpPerioExam.ID, s)
            tmpOGO.Obj = tmpPerioExam
            tmpIndex = lstPerioExams.Items.Add(tmpOGO)
            If Not SelectedPerioExam Is Nothing Then
                If SelectedPerioExam.ID = tmpPerioExam.ID Then
                    lstPerioExams.SelectedIndex = tmpIndex
                End If
            End If
        Next

        ' Delete is enabled only while at least one exam is listed.
        If lstPerioExams.Items.Count > 0 Then
            btnDeleteExam.Enabled = True
        Else
            btnDeleteExam.Enabled = False
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Each colour is read from the INI again on every call and kept in its field. The defaults are
    ''' Black, Green, Red and Orange, stored as ARGB integers.
    ''' </summary>
    Private Sub PrepareIndexControls(ByVal Plaque As Boolean, ByVal Calculus As Boolean, ByVal Bleeding As Boolean, ByVal Suppuration As Boolean)
        If Me.DesignMode Then Exit Sub
        Dim g As Drawing.Graphics
        Dim b As New System.Drawing.Bitmap(12, 8)
        cPlaqueColor = System.Drawing.Color.FromArgb(PubObjNINI.Configs("Settings").GetInt("PerioPlaqueColor", System.Drawing.Color.Black.ToArgb))

        Dim SolidBrush As New SolidBrush(cPlaqueColor)
        g = Graphics.FromImage(b)
        ' On the 12x8 bitmap the swatch covers x 3-11 and y 3-7, reaching the right and bottom
        ' edges.
        g.FillRectangle(SolidBrush, 3, 3, 9, 5)
        If Plaque Then
            Using p As New Pen(cPlaqueColor)
                ' The outline rectangle spans x 1-13 and y 1-9, so only its top line (y 1) and
                ' left line (x 1) fall inside the bitmap. A set flag therefore shows as an
                ' L-shaped mark at the top left of the swatch.
                g.DrawRectangle(p, 1, 1, 12, 8)
            End Using
        End If
        g.Dispose()
        SolidBrush.Dispose()
        ' ReplaceButtonImage disposes the bitmap the button showed before, so redrawing on every
        ' focus change does not pile up images.
        ReplaceButtonImage(btnPlaque, b)

        Dim b1 As New System.Drawing.Bitmap(12, 8)
        cCalculusColor = System.Drawing.Color.FromArgb(PubObjNINI.Configs("Settings").GetInt("PerioCalculusColor", System.Drawing.Color.Green.ToArgb))
        SolidBrush = New SolidBrush(cCalculusColor)
        Dim g1 As Drawing.Graphics
        g1 = Graphics.FromImage(b1)
        g1.FillRectangle(SolidBrush, 3, 3, 9, 5)
        If Calculus Then
            Using p As New Pen(cCalculusColor)
                g1.DrawRectangle(p, 1, 1, 12, 8)
            End Using
        End If
        g1.Dispose()
        SolidBrush.Dispose()
        ReplaceButtonImage(btnCalculus, b1)


        Dim b2 As New System.Drawing.Bitmap(12, 8)
        cBleedingColor = System.Drawing.Color.FromArgb(PubObjNINI.Configs("Settings").GetInt("PerioBleedingColor", System.Drawing.Color.Red.ToArgb))
        SolidBrush = New SolidBrush(cBleedingColor)
        Dim g2 As Drawing.Graphics
        g2 = Graphics.FromImage(b2)
        g2.FillRectangle(SolidBrush, 3, 3, 9, 5)
        If Bleeding Then
            Using p As New Pen(cBleedingColor)
                g2.DrawRectangle(p, 1, 1, 12, 8)
            End Using
        End If
        g2.Dispose()
        SolidBrush.Dispose()
        ReplaceButtonImage(btnBleeding, b2)

        Dim b3 As New System.Drawing.Bitmap(12, 8)
        cSuppurationColor = System.Drawing.Color.FromArgb(PubObjNINI.Configs("Settings").GetInt("PerioSuppurationColor", System.Drawing.Color.Orange.ToArgb))
        SolidBrush = New SolidBrush(cSuppurationColor)
        Dim g3 As Drawing.Graphics
        g3 = Graphics.FromImage(b3)
        g3.FillRectangle(SolidBrush, 3, 3, 9, 5)
        If Suppuration Then
            Using p As New Pen(cSuppurationColor)
                g3.DrawRectangle(p, 1, 1, 12, 8)
            End Using
        End If
        g3.Dispose()
        SolidBrush.Dispose()
        ReplaceButtonImage(btnSuppuration, b3)


    End Sub
    ''' <summary>
    ''' The old image is disposed only when it is a different object, so passing in the image
    ''' already shown does not dispose the one in use.
    ''' </summary>
    Private Sub ReplaceButtonImage(ByVal btn As DevExpress.XtraEditors.DropDownButton, ByVal img As System.Drawing.Image)
        Dim oldImage As System.Drawing.Image = btn.Image
        btn.Image = img
        If oldImage IsNot Nothing AndAlso oldImage IsNot img Then oldImage.Dispose()
    End Sub
#Region "Grid"
    ''' <summary>
    ''' Skipped in design mode and while bInigGrid is False. BeginUpdate and BeginDataUpdate are
    ''' closed in Finally, so the grid is never left locked even if building the dataset throws.
    ''' </summary>
    Public Sub InitGrid()
        If Me.DesignMode Then Exit Sub

        If Not bInigGrid Then Exit Sub
        Try
            VPerioGrid.BeginUpdate()
            VPerioGrid.BeginDataUpdate()

            Dim oPerioGrid As New cPerioGrid
            oPerioGrid.ToothCollection = PubToothCollection
            ' The dataset is built for the selected exam and is given MetrisiDataArray and
            ' SkipTeeth. CalculateIndex and CalculateRedTeeth run only after the new data source
            ' is in place.
            VPerioGrid.DataSource = oPerioGrid.CreatePerioDataset(New dsPerio, PubObjDB, GetSelectedPerioExam(), MetrisiDataArray, SkipTeeth)
            CalculateIndex()
            CalculateRedTeeth()

            VPerioGrid.Refresh()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            VPerioGrid.EndDataUpdate()
            VPerioGrid.EndUpdate()
        End Try


    End Sub


#End Region
#Region "SetCellValue"
    ''' <summary>
    ''' Row field names are the caption for RowName's tooth, then "|" and the site index j. AutoCAL
    ''' is set to PD plus recession, with a non-numeric recession counted as 0. For example, PD 4
    ''' and recession 2 give 6, and PD 3 with a blank recession gives 3. A non-numeric PD clears
    ''' AutoCAL to DBNull. bSetCellValue is True only while the value is written.
    ''' </summary>
    Private Sub CalculateCellAutoCal(ByVal i As Integer, ByVal j As Integer, ByVal RowName As String)
        Dim Rec As Int32

        Dim oPerioGrid As New cPerioGrid
        Dim RecRowname As String = oPerioGrid.GetRecessionCaption(RowName) & "|" & j.ToString
        Dim PRowname As String = oPerioGrid.GetPDCaption(RowName) & "|" & j.ToString
        Dim AutoCalRowname As String = oPerioGrid.GetAutoCalCaption(RowName) & "|" & j.ToString

        bSetCellValue = True

        If IsNumeric(VPerioGrid.GetCellValue(VPerioGrid.GetRowByFieldName(PRowname), i, j)) Then
            If IsNumeric(VPerioGrid.GetCellValue(VPerioGrid.GetRowByFieldName(RecRowname), i, j)) Then
                Rec = CInt(VPerioGrid.GetCellValue(VPerioGrid.GetRowByFieldName(RecRowname), i, j))
            Else
                Rec = 0
            End If

            VPerioGrid.SetCellValue(VPerioGrid.GetRowByFieldName(AutoCalRowname), i, j, CInt(VPerioGrid.GetCellValue(VPerioGrid.GetRowByFieldName(PRowname), i, j)) + Rec)


        Else
            VPerioGrid.SetCellValue(VPerioGrid.GetRowByFieldName(AutoCalRowname), i, j, DBNull.Value)
        End If

        bSetCellValue = False
    End Sub
#End Region

#End Region
    ''' <summary>
    ''' The Tag is set by btnDropDown_ShowDropDownControl to the button that opened the popup. It
    ''' decides which of the four INI keys receives the colour as an ARGB integer.
    ''' </summary>
    Private Sub ColorEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorEdit1.EditValueChanged
        If ColorEdit1.Tag Is btnPlaque Then
            PubObjNINI.Configs("Settings").Set("PerioPlaqueColor", ColorEdit1.Color.ToArgb)
        End If
        If ColorEdit1.Tag Is btnCalculus Then
            PubObjNINI.Configs("Settings").Set("PerioCalculusColor", ColorEdit1.Color.ToArgb)
        End If
        If ColorEdit1.Tag Is btnBleeding Then
            PubObjNINI.Configs("Settings").Set("PerioBleedingColor", ColorEdit1.Color.ToArgb)
        End If
        If ColorEdit1.Tag Is btnSuppuration Then
            PubObjNINI.Configs("Settings").Set("PerioSuppurationColor", ColorEdit1.Color.ToArgb)
        End If
        ' Redraws all four buttons with the new colours, then shows the focused site's flags.
        PrepareIndexControls(False, False, False, False)
        ShowButtonIndexes()
    End Sub

    ''' <summary>
    ''' The shared colour popup is closed whenever any of the four index buttons loses focus.
    ''' </summary>
    Private Sub DropDownButton_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlaque.LostFocus, btnSuppuration.LostFocus, btnBleeding.LostFocus, btnCalculus.LostFocus
        If ColorEdit1.IsPopupOpen Then ColorEdit1.ClosePopup()
    End Sub
    ''' <summary>
    ''' Opening the drop-down again while the popup is showing closes it instead, so the button acts
    ''' as a toggle. The popup takes the button's size and is placed at its right edge, level with
    ''' its top.
    ''' </summary>
    Private Sub btnDropDown_ShowDropDownControl(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.ShowDropDownControlEventArgs) Handles btnPlaque.ShowDropDownControl, btnSuppuration.ShowDropDownControl, btnBleeding.ShowDropDownControl, btnCalculus.ShowDropDownControl
        If ColorEdit1.IsPopupOpen Then
            ColorEdit1.ClosePopup()
            Exit Sub
        End If
        ColorEdit1.Size = CType(sender, DevExpress.XtraEditors.DropDownButton).Size
        ColorEdit1.Left = CType(sender, DevExpress.XtraEditors.DropDownButton).Right
        ColorEdit1.Top = CType(sender, DevExpress.XtraEditors.DropDownButton).Top
        ColorEdit1.Tag = sender
        ColorEdit1.ShowPopup()
    End Sub
    ''' <summary>
    ''' With no exam selected, the new-exam window is shown first, because the exam ID is needed for
    ''' a new measurement. The focused tooth, cell and surface locate the slot in MetrisiDataArray.
    ''' </summary>
    Private Sub btnDropDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlaque.Click, btnSuppuration.Click, btnBleeding.Click, btnCalculus.Click
        Try
            If GetSelectedPerioExam() Is Nothing Then
                ShowNewExamWindow(True)
            End If
            Dim i As Int32 = GetUniversalNumberFromRow(VPerioGrid.FocusedRecord, VPerioGrid.FocusedRow.Name) - 1
            Dim Epifaneia As Epifaneia = GetEpifaniaFromRow(VPerioGrid.FocusedRow.Index)
            'Check if measure exists
            Dim newInsert As Boolean
            If MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia) Is Nothing Then
                Dim newMetrisi As New cPerioMetrisi
                ' The array index is converted back to universal numbering (i + 1) and then to FDI
                ' for the tooth ID.
                newMetrisi.Tooth = New cTooth With {.ToothID = cTooth.UniversalNumberingToFDI(i + 1)}

                newMetrisi.objDB = PubObjDB
                newMetrisi.MeasureDate = Now
                newMetrisi.PerioExamID = GetSelectedPerioExam.ID
                newMetrisi.MetrisiEnum = PerioMetrisi.Kataxwrisi
                newMetrisi.Epifaneia = Epifaneia
                newMetrisi.MetrisiIndex = VPerioGrid.FocusedRecordCellIndex
                MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia) = newMetrisi
                newInsert = True
            End If
            ' Each branch compares the sender by reference, so only the flag of the clicked button
            ' is inverted.
            If sender Is btnPlaque Then
                MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Plaque = Not MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Plaque
            End If
            If sender Is btnCalculus Then
                MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Calculus = Not MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Calculus
            End If
            If sender Is btnBleeding Then
                MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Bleeding = Not MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Bleeding
            End If
            If sender Is btnSuppuration Then
                MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Suppuration = Not MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Suppuration
            End If
            ' The index and button states are refreshed from the array before the database write.
            VPerioGrid.Focus()
            CalculateIndex()
            ShowButtonIndexes()
            ' A freshly created measurement is inserted. An existing one is either updated or,
            ' when all four flags are now off, deleted and its slot set back to Nothing, so the
            ' site then reads as empty in ShowButtonIndexes.
            If newInsert Then
                MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Insert()
            Else
                With MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia)
                    If Not .Bleeding And Not .Suppuration And Not .Plaque And Not .Calculus Then
                        MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Delete(True)
                        MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia) = Nothing
                    Else
                        MetrisiDataArray(i, VPerioGrid.FocusedRecordCellIndex, Epifaneia).Update(True)
                    End If
                End With
            End If
            ' Raised only after the array and the database have both been changed. On an exception
            ' the error is reported and the event is not raised.
            RaiseEvent PerioGridModified()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

End Class
