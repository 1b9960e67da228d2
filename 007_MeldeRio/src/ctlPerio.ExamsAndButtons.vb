' Handles the periodontal chart's grid, its exam list and the on-screen keypad. Site flags in
' MetrisiDataArray and cell values in the dsPerio table are summarised into percentage indexes and
' over-threshold counts, and both summaries leave out teeth held in SkipTeeth. SkipTeeth is shared
' by the skip button, both summaries and exam deletion. Adding, modifying or deleting an exam ends
' by raising PerioGridModified, then an exam event that carries the exam list's current item
' count. Keys from image combo editors and keypad buttons are turned into top-row digit Keys,
' limited to 0–4 on image combo rows, and passed to PerioGridKeyPress.
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Rows
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils
Imports MainWrk

Partial Public Class ctlPerio
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Declarations"

    'Μεταβλητή που χρησιμοποείται για να κρατήσει τα δόντια που έχουν επιλεχτεί από τον χρήστη
    'προς εξαίρεση απο την περιοδοντική κατάσταση

    'Προσωρινή μεταβλητή που κρατάει τις μετρήσεις απο την οθόνη για την περιοδοντική έξεταση

    'flag για το ValueChanged event των SpinEdit που χρησιμοποιούνται στο index των πλάκας

#End Region

#Region "Perio Grid Λειτουργικότητα"

    ''' <summary>
    ''' Builds a three-cell multi-editor row whose cells take their field names from the three
    ''' properties of PD_ANW_PAR, adds it to VPerioGrid and moves it to the top position.
    ''' </summary>
    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim NewRow As New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow
        Dim NewProperties1 As New DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties

        NewProperties1.FieldName = PD_ANW_PAR.PropertiesCollection.Item(0).FieldName        'Pd
        NewRow.PropertiesCollection.Add(NewProperties1)

        Dim NewProperties2 As New DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
        NewProperties2.FieldName = PD_ANW_PAR.PropertiesCollection.Item(1).FieldName   '[Anw]
        NewRow.PropertiesCollection.Add(NewProperties2)

        Dim NewProperties3 As New DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
        NewProperties3.FieldName = PD_ANW_PAR.PropertiesCollection.Item(2).FieldName     'Par
        NewRow.PropertiesCollection.Add(NewProperties3)

        VPerioGrid.Rows.Add(NewRow)
        ' Rows.Add appends the row, so setting Index to 0 afterwards is what moves it to the first
        ' position.
        NewRow.Index = 0
        Exit Sub

    End Sub

    ''' <summary>
    ''' Εμφανίζει την περιγραφή του τρέχοντος ενεργού δοντιού και επιφάνειας 
    ''' στο Tooth Description label
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowActiveTooth()

        Dim ActiveTooth As cTooth
        Dim Epifaneia As modEnums.Epifaneia
        Dim PerioxiDescription As String

        ' With no focused row there is no tooth or surface to describe, so the label is left as it
        ' was.
        If VPerioGrid.FocusedRow Is Nothing Then Exit Sub

        ' The tooth is resolved from the focused record and the row's name, while the surface
        ' comes from the row's position in the grid.
        ActiveTooth = GetToothObject(VPerioGrid.FocusedRecord, VPerioGrid.FocusedRow.Name)
        Epifaneia = GetEpifaniaFromRow(VPerioGrid.FocusedRow.Index)

        PerioxiDescription = ""
        ' Only multi-editor rows have separate cells per area, so only they get an area prefix,
        ' chosen by the focused cell index.
        If VPerioGrid.FocusedRow.GetType Is GetType(MultiEditorRow) Then
            PerioxiDescription = ActiveTooth.GetPerioxiDescription(VPerioGrid.FocusedRecordCellIndex, rm) & " "
        End If

        ' The label reads as "area surface - tooth", for example "{area} {surface} - {tooth}", and
        ' the area part is empty for single-editor rows.
        LayoutToothDescription.Text = String.Format("{0}{1} - {2}", _
                                        PerioxiDescription, _
                                        ActiveTooth.GetEpifaneiaDescription(Epifaneia, rm), _
                                        ActiveTooth.ToothDescription)

    End Sub

    Private Sub CalculateIndex()

		Dim Bleeding As Integer = 0
		Dim Calculus As Integer = 0
		Dim Plaque As Integer = 0
		Dim Suppuration As Integer = 0

		' Null slots in MetrisiDataArray are skipped. Tooth IDs are in FDI numbering and are
		' converted, because SkipTeeth is keyed by universal numbers.
		For Each objTooth As cPerioMetrisi In MetrisiDataArray
			If Not objTooth Is Nothing Then
				If Not SkipTeeth.ContainsKey(cTooth.FDINumberingToUniversal(objTooth.Tooth.ToothID)) Then
					If objTooth.Bleeding Then Bleeding += 1
					If objTooth.Plaque Then Plaque += 1
					If objTooth.Suppuration Then Suppuration += 1
					If objTooth.Calculus Then Calculus += 1
				End If
			End If
		Next objTooth

		' The divisor is the chart's 192 sites (32 teeth, three points on each of two surfaces)
		' less the six sites of each skipped tooth, which the count leaves out too. For example,
		' 48 bleeding sites give 48 / 192 = 25%.
		Dim NumOfRecords As Integer = 192 - SkipTeeth.Count * 6
		' For example, 12 plaque sites with two teeth skipped give 12 / (192 - 12) = 12 / 180,
		' which FormatPercent shows as 6.67%.
		txtIndexPlaque.Text = FormatPercent(Plaque / NumOfRecords)
		txtIndexBleeding.Text = FormatPercent(Bleeding / NumOfRecords)
		txtIndexCalculus.Text = FormatPercent(Calculus / NumOfRecords)
		txtIndexSuppuration.Text = FormatPercent(Suppuration / NumOfRecords)

    End Sub

    ''' <summary>
    ''' Counts, per measurement type, the cells in the PerioGrid table whose value is strictly above
    ''' the matching threshold spin edit. The type is chosen by the column caption prefix, and cells
    ''' of skipped teeth are ignored.
    ''' </summary>
    Private Sub CalculateRedTeeth()
        Dim intRedCAL As Integer
        Dim intRedFrc As Integer
        Dim intRedMob As Integer
        Dim intRedPd As Integer
        Dim intRedRec As Integer
        Dim RedValueInt As Integer

		' The grid's DataSource must be a dsPerio here. SpinRed_ValueChanged checks this before
		' calling.
		Dim dt As dsPerio = CType(VPerioGrid.DataSource, dsPerio)

        For i As Integer = 0 To dt.PerioGrid.Rows.Count - 1
            For Each c As DataColumn In dt.PerioGrid.Columns
                ' Empty (DBNull) cells are left out, so unmeasured sites never count toward any
                ' total.
                If dt.PerioGrid.Rows(i).Item(c) IsNot DBNull.Value Then
                    If Not SkipTeeth.ContainsKey(GetUniversalNumberFromRow(i, c.Caption)) Then
                        RedValueInt = dt.PerioGrid.Rows(i).Item(c)

                        ' The comparison is strictly greater: with the PD threshold at 4, a depth
                        ' of 4 is not counted and a depth of 5 is. Columns with no listed prefix
                        ' are never counted.
                        If c.Caption.StartsWith("PD_") And RedValueInt > SpinPDRed.Value Then
                            intRedPd += 1
                        ElseIf c.Caption.StartsWith("RECESSION_") And RedValueInt > SpinRecessionRed.Value Then
                            intRedRec += 1
                        ElseIf c.Caption.StartsWith("AUTOCAL_") And RedValueInt > SpinCALRed.Value Then
                            intRedCAL += 1
                        ElseIf c.Caption.StartsWith("FURC_") And RedValueInt > SpinFurcationRed.Value Then
                            intRedFrc += 1
                        ElseIf c.Caption.StartsWith("MOBILITY_") And RedValueInt > SpinMobilityRed.Value Then
                            intRedMob += 1
                        End If
                    End If
                End If
            Next
        Next

        ' The integer counts are converted to text implicitly when they are written to the summary
        ' boxes.
        txtRedPDSum.Text = intRedPd
        txtRecessionRedSum.Text = intRedRec
        txtCALRedSum.Text = intRedCAL
        txtFurcationRedSum.Text = intRedFrc
        txtMobilityRedSum.Text = intRedMob

    End Sub

    ''' <summary>
    ''' While this flag is True, SpinRed_ValueChanged returns at once, so threshold values can be
    ''' set without recalculating or saving them.
    ''' </summary>
    Private Property SpinRedValueChangingFlag() As Boolean
        Get
            Return mSpinRedValueChangingFlag
        End Get
        Set(ByVal Value As Boolean)
            mSpinRedValueChangingFlag = Value
        End Set
    End Property

    ''' <summary>
    ''' One handler serves all five threshold spin edits. It recounts the cells above threshold,
    ''' redraws the grid so its display can follow the new thresholds, and saves the spin's text.
    ''' </summary>
    Private Sub SpinRed_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinPDRed.ValueChanged, SpinFurcationRed.ValueChanged, SpinCALRed.ValueChanged, SpinRecessionRed.ValueChanged, SpinMobilityRed.ValueChanged

        Try
            If SpinRedValueChangingFlag = True Then Exit Sub

            If VPerioGrid.DataSource IsNot Nothing Then
                If VPerioGrid.DataSource.GetType Is GetType(dsPerio) Then
                    CalculateRedTeeth()
                    VPerioGrid.Refresh()
                    VPerioGrid.Focus()
                    'Αποθήκευση τελευταίας τιμή για τα spin edits
                    If sender.GetType Is GetType(SpinEdit) Then
                        ' The value is stored in the "Settings" section under "Perio" plus the
                        ' control name, for example "PerioSpinPDRed".
                        PubObjNINI.Configs("Settings").Set("Perio" & CType(sender, SpinEdit).Name, CType(sender, SpinEdit).Text)
                    End If
                End If
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub chEmfanisiPerigrafis_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chEmfanisiPerigrafis.CheckedChanged

        Try
            If chEmfanisiPerigrafis.Checked Then
                LayoutToothDescription.Visibility = LayoutVisibility.Always
            Else
                LayoutToothDescription.Visibility = LayoutVisibility.Never
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

	''' <summary>
	''' Toggles the focused tooth in or out of SkipTeeth, refreshes both summaries, and then records
	''' the change as a DontiParaliptai measurement. A newly skipped tooth is inserted, and an
	''' un-skipped tooth is removed with DeleteMissingTooth.
	''' </summary>
	Private Sub btnParalipsiDontiou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParalipsiDontiou.Click

		Try
			' NewRec stays False when the tooth is taken off the skip list, which selects
			' DeleteMissingTooth below.
			Dim NewRec As Boolean

			If VPerioGrid.FocusedRow IsNot Nothing Then
				' When no exam is selected, an exam is created and saved without showing the form,
				' so the measurement below has an exam to attach to.
				If GetSelectedPerioExam() Is Nothing Then
					ShowNewExamWindow(True)
				End If

                Dim UniversalNumber As Integer = GetUniversalNumberFromRow(VPerioGrid.FocusedRecord, VPerioGrid.FocusedRow.Name)

				If SkipTeeth.ContainsKey(UniversalNumber) Then
					SkipTeeth.Remove(UniversalNumber)
				Else
					' The dictionary is used as a set of universal tooth numbers, so its values
					' are just Nothing.
					SkipTeeth.Add(UniversalNumber, Nothing)
					NewRec = True
				End If

			End If

			' Both summaries are recalculated because their counts and divisors depend on
			' SkipTeeth.
			CalculateIndex()
			CalculateRedTeeth()
			VPerioGrid.Refresh()
			VPerioGrid.Focus()

			'Φτιάχνουμε μετρήσεις
			'---------------------
            Dim NewMetrisi As New cPerioMetrisi
            NewMetrisi.Tooth = GetToothObject(VPerioGrid.FocusedRecord, VPerioGrid.FocusedRow.Name)
			NewMetrisi.objDB = PubObjDB
			NewMetrisi.MetrisiEnum = modEnums.PerioMetrisi.DontiParaliptai
			NewMetrisi.PerioExamID = GetSelectedPerioExam().ID
			NewMetrisi.MeasureDate = Now

			If NewRec = False Then
				NewMetrisi.DeleteMissingTooth()
			Else
				NewMetrisi.Insert()
			End If

		Catch ex As Exception
			PubObjErr.ShowBadError(ex, "")
		End Try

    End Sub

#End Region

#Region "Perio Exam"

    ''' <summary>
    ''' Opens the new-exam form modally. The wait cursor is reset in Finally even if the form
    ''' throws.
    ''' </summary>
    Private Sub btnNewExam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewExam.Click

        Try
            Cursor.Current = Cursors.WaitCursor

			ShowNewExamWindow(False)
            VPerioGrid.Focus()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Καλείται απο το frmPerioExam όταν προστίθενται νέα μετρήσεις,
    ''' επαναφέρει το χάρτη και προσθέτει ένα νέο perioexam στο listbox
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PerioExamAddedCall(ByVal PerioExam As cPerioExam)

        ' PerioGridModified is raised before PerioExamAdded, and the item count is read at the
        ' moment the event is raised.
        RaiseEvent PerioGridModified()
        RaiseEvent PerioExamAdded(PerioExam, lstPerioExams.ItemCount)

    End Sub

    ''' <summary>
    ''' Καλείται απο το frmPerioExam όταν τροποποιούνται null τιμές σε κάποια μέτρηση,
    ''' επαναφέρει το χάρτη και προσθέτει ένα νέο perioexam στο listbox
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PerioExamModifiedCall(ByVal PerioExam As cPerioExam)

        ' Same order as PerioExamAddedCall: the grid event is raised first, then PerioExamModified
        ' with the current list count.
        RaiseEvent PerioGridModified()
        RaiseEvent PerioExamModified(PerioExam, lstPerioExams.ItemCount)

    End Sub

    ''' <summary>
    ''' Εμφανίζει το παράθυρο καταχώρησης για νέα μέτρηση
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowNewExamWindow(ByVal SaveAndClose As Boolean)

        ' The form is set up as a new record dated now, with this control as its caller. In the
        ' False case the user fills it in modally. In the True case it is saved and closed without
        ' being shown.
        Try
            Dim Frm As New frmPerioExam
            Frm.StartPosition = FormStartPosition.CenterScreen
            Frm.dtExamDate.DateTime = Now
            Frm.CallerControl = Me
            Frm.NewRecord = True
            If SaveAndClose = False Then
                Frm.ShowDialog()
            Else
                ' The focused row, record and cell are captured before the save and put back
                ' afterwards, so the user stays on the same cell.
                Dim CurrentRecord As Integer = Me.VPerioGrid.FocusedRecord
                Dim CurrentRecordCellIndex As Integer = Me.VPerioGrid.FocusedRecordCellIndex
                Dim CurrentRow As BaseRow = Me.VPerioGrid.FocusedRow

                Frm.Save()
                Frm.Close()

                Me.VPerioGrid.FocusedRow = CurrentRow
                Me.VPerioGrid.FocusedRecord = CurrentRecord
                Me.VPerioGrid.FocusedRecordCellIndex = CurrentRecordCellIndex

            End If
            Frm.Dispose()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation. On Yes it deletes the exam, resets the measurement array and
    ''' SkipTeeth, reloads the exam list and raises the grid and deletion events. It returns Yes or
    ''' No; if anything throws, the error is shown and no Return is reached, so callers get
    ''' DialogResult.None.
    ''' </summary>
    Public Function DeletePerioExam(ByVal PerioExam As cPerioExam) As DialogResult

		'Ερώτηση αν είναι σίγουρος ο χρήστης
		'------------------------------------
		Try
			If MessageBox.Show(rm.GetString("Q_DELETE"), rm.GetString("DELETE"), MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

				Cursor.Current = Cursors.WaitCursor
				' DoEvents lets the wait cursor appear before the deletion work starts.
				Application.DoEvents()

				PerioExam.Delete()

				'Επαναφόρτωση του Grid στις τιμές αρχικοποίησης
				'----------------------------------------------
				Dim PerioGridClassDeleteEventRef = New cPerioGrid
				' A new cPerioGrid is used only to call ClearMetrisiArray on this control's
				' MetrisiDataArray.
				PerioGridClassDeleteEventRef.ClearMetrisiArray(MetrisiDataArray)

                'Καθαρισμός του SkipTeeth
                SkipTeeth.Clear()

                ' The exam list is reloaded before PerioExamDeleted is raised, so that event
                ' carries the count after the deletion.
                LoadPerioExams(Nothing)

                RaiseEvent PerioGridModified()
                RaiseEvent PerioExamDeleted(PerioExam, lstPerioExams.ItemCount)

                Return Windows.Forms.DialogResult.Yes
			End If

			Return Windows.Forms.DialogResult.No

		Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' With no selected exam, Exit Try skips the deletion, but Finally still puts focus back on the
    ''' grid.
    ''' </summary>
    Private Sub btnDeleteExam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteExam.Click

        Try
            If lstPerioExams.SelectedItem Is Nothing Then Exit Try

            DeletePerioExam(GetSelectedPerioExam)

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            VPerioGrid.Focus()
        End Try

    End Sub

    Private Sub lstPerioExams_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPerioExams.DoubleClick

        ' This handler only enables tmrFrmPerioExamShowDialog and does no other work itself.
        tmrFrmPerioExamShowDialog.Enabled = True

    End Sub

    Public Function GetSelectedPerioExam() As cPerioExam

        If lstPerioExams.SelectedItem IsNot Nothing Then
            ' List items are GenLib.cGeneralObject wrappers, and their Obj holds the cPerioExam.
            Return CType(CType(lstPerioExams.SelectedItem, GenLib.cGeneralObject).Obj, cPerioExam)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Selecting a different exam rebuilds the grid through InitGrid under a wait cursor.
    ''' </summary>
    Private Sub lstPerioExams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPerioExams.SelectedIndexChanged

        Try
            Cursor.Current = Cursors.WaitCursor
            InitGrid()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region

#Region "Perio Keys"

    ''' <summary>
    ''' A numeric edit value becomes a Keys value through its character code: 3 becomes "3", then
    ''' 51, then Keys.D3. Any non-numeric value, such as a cleared combo, is sent as Delete.
    ''' </summary>
    Private Sub RepImageCombo_Diagnwsi_Prognwsi_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepImageComboDiagnwsi.EditValueChanged, RepositoryItemImageComboBox1.EditValueChanged

        If TypeOf sender Is ImageComboBoxEdit Then
            If IsNumeric(CType(sender, ImageComboBoxEdit).EditValue) Then
                Dim key As String
                key = Asc(CStr(CType(sender, ImageComboBoxEdit).EditValue))
                PerioGridKeyPress([Enum].Parse(GetType(Keys), key), False)
            Else
                PerioGridKeyPress(Keys.Delete, False)
            End If
        End If

    End Sub

    Private Sub RepImageComboDiagnwsi_Prognwsi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepImageComboDiagnwsi.KeyDown, RepositoryItemImageComboBox1.KeyDown

        ' A True result from ImageComboKeyDown suppresses the key, so the editor never receives
        ' it.
        e.SuppressKeyPress = ImageComboKeyDown(e.KeyCode, CType(sender, ImageComboBoxEdit))

    End Sub

    ''' <summary>
    ''' Συνάρτηση που ελέγχει αν το keycode που πληκτρολογήθηκε εντός ενός
    ''' ImageComboBoxEdit έχει αντίστοιχη εικόνα και δίνει τον έλεγχο στη
    ''' συνάρτηση PerioGridKeyPress αν το κουμπί έχει αποδεκτή εικόνα.
    ''' </summary>
    ''' <param name="key">Το keycode που πληκτρολογήθηκε εντός του ImageComboBoxEdit</param>
    ''' <param name="ImageCombo"></param>
    ''' <returns>True αν το κουμπί δεν έχει αποδεκτή εικόνα ή false αν έχει.</returns>
    ''' <remarks></remarks>
    Private Function ImageComboKeyDown(ByVal key As Keys, ByVal ImageCombo As ImageComboBoxEdit) As Boolean

        ' Numpad digits are mapped to the matching top-row digits, so the checks below handle both
        ' the same way.
        Select Case key
            Case Keys.NumPad0
                key = Keys.D0
            Case Keys.NumPad1
                key = Keys.D1
            Case Keys.NumPad2
                key = Keys.D2
            Case Keys.NumPad3
                key = Keys.D3
            Case Keys.NumPad4
                key = Keys.D4
            Case Keys.NumPad5
                key = Keys.D5
            Case Keys.NumPad6
                key = Keys.D6
            Case Keys.NumPad7
                key = Keys.D7
            Case Keys.NumPad8
                key = Keys.D8
            Case Keys.NumPad9
                key = Keys.D9
        End Select

        ' Digits 0 to 4, Delete and Backspace are let through unchanged.
        Select Case key
            Case Keys.D0, Keys.D1, Keys.D2, Keys.D3, Keys.D4, Keys.Delete, Keys.Back
                If key = 46 Or key = 8 Then key = Keys.D0
                Return False

            Case Else
                ' Any other key whose character is a digit is 5 to 9, so it beeps and is
                ' suppressed. For example, NumPad7 becomes D7 (55), then "7", which is above 4.
                ' Non-digit keys such as letters return False and pass through.
                If IsNumeric(Chr(key).ToString) Then
                    If CInt(Chr(key).ToString) > 4 Or CInt(Chr(key).ToString) < 0 Then
                        Beep()
                        Return True
                    End If
                End If
        End Select

        Return False

    End Function

#End Region

#Region "Perio Buttons"

    ''' <summary>
    ''' The button caption gives the key: "7" becomes Asc 55, which is Keys.D7. Image combo rows go
    ''' through the same 0–4 check as typing, and other rows pass btnKey10.Checked as the second
    ''' argument of PerioGridKeyPress.
    ''' </summary>
    Private Sub btnKeyNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKey0.Click, btnKey3.Click, btnKey2.Click, btnKey1.Click, btnKey6.Click, btnKey5.Click, btnKey4.Click, btnKey9.Click, btnKey8.Click, btnKey7.Click

        Try
            Dim Key As Keys

            Key = [Enum].Parse(GetType(Keys), Asc(CType(sender, SimpleButton).Text))

			If TypeOf VPerioGrid.FocusedRow.Properties.RowEdit Is DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox Then

                ' The editor is opened first so an image combo row has an active editor. A digit
                ' above 4 only beeps; an accepted digit is passed on to the grid.
                VPerioGrid.ShowEditor()
                ' ShowEditor makes ActiveEditor the image combo editor, which is converted
                ' implicitly to the ImageComboBoxEdit that ImageComboKeyDown takes.
                If Not ImageComboKeyDown(Key, VPerioGrid.ActiveEditor) Then
                    PerioGridKeyPress(Key, False)
                End If
            Else
                PerioGridKeyPress(Key, btnKey10.Checked)
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub

#End Region

End Class
