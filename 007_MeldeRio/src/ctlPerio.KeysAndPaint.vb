' Handles keyboard entry of perio measurements into VPerioGrid, custom painting of the grid's
' borders and side labels, the choice of entry order, nav bar group toggling and a timer-driven
' exam edit dialog. A digit key writes a value to the focused cell and builds a cPerioMetrisi for
' that cell. PerioMetriseisCollection then picks the next cell in the current entry order, passing
' over teeth listed in SkipTeeth. The value is inserted, updated or deleted in the database, and
' PerioGridModified is raised. The entry order is whatever cboSeiraKataxwrisis last loaded into
' PerioMetriseisCollection.
Imports MainWrk
Imports System
Imports System.Windows.Forms
Imports GenLib
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Rows
Imports System.Data

Partial Public Class ctlPerio
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Events"
#End Region

#Region "Variables"
#End Region


#Region "Grid KeyDown Routine"
    ''' <summary>
    ''' Returns True for keys it rejects: non-digit, non-navigation keys, and values above 4 in
    ''' mobility or furcation rows. Returns False for processed digits and navigation keys, and also
    ''' when an exception is caught, since the function then ends without a Return. Ctrl adds 10, so
    ''' values range 0 to 19.
    ''' </summary>
    Public Function PerioGridKeyPress(ByVal Key As Keys, ByVal Ctrl As Boolean) As Boolean
        Try
            Dim MetrisiValue As Integer
            Dim RecordNull As Boolean
            Dim ClearRecord As Boolean

            'Check for numpad keys
            Select Case Key
                ' Keys.D0 to D9 are the codes 48 to 57, so Chr(Key) gives "0" to "9". Numpad codes
                ' do not give digit characters, so they are mapped to the D keys first.
                Case Keys.NumPad0
                    Key = Keys.D0
                Case Keys.NumPad1
                    Key = Keys.D1
                Case Keys.NumPad2
                    Key = Keys.D2
                Case Keys.NumPad3
                    Key = Keys.D3
                Case Keys.NumPad4
                    Key = Keys.D4
                Case Keys.NumPad5
                    Key = Keys.D5
                Case Keys.NumPad6
                    Key = Keys.D6
                Case Keys.NumPad7
                    Key = Keys.D7
                Case Keys.NumPad8
                    Key = Keys.D8
                Case Keys.NumPad9
                    Key = Keys.D9
            End Select

            'Delete ben apla midenizei tin timi tou kelioy
            If Key = Keys.Delete Or Key = Keys.Back Then
                ' Delete and Back become D0 so they pass the numeric check below. ClearRecord then
                ' writes DBNull instead of 0 and deletes the record.
                ClearRecord = True
                Key = Keys.D0
            End If

            'Keys dictionary: Key | Number 0-9 | NumPad 0-9
            If IsNumeric(Chr(Key).ToString) Then

                'Pare tin timi tou metrisis san arithmo
                MetrisiValue = CInt(Chr(Key).ToString)

                'Add 10 to the number if Crtl is pressed
                If Ctrl Then
                    ' Example: Ctrl+3 gives 3 + 10 = 13.
                    MetrisiValue += 10
                End If

                'Epitrepetai values 0 fores 4 mono sta mobility kai furkators
                If Me.VPerioGrid.FocusedRow.Name.Contains("MOBILITY_") Or _
                  Me.VPerioGrid.FocusedRow.Name.Contains("FURC_") Then
                    ' Mobility and furcation rows accept 0 to 4 only, so any Ctrl value (10 or
                    ' more) is rejected there without touching the cell. Delete still passes,
                    ' since it maps to 0.
                    If MetrisiValue > 4 Then Return True
                End If

                'An den exei epilextei exetasi apo to combo, tote anoigei nea exetasi
                If GetSelectedPerioExam() Is Nothing Then
                    ' An exam must be selected, because GetSelectedPerioExam.ID is read when the
                    ' record is saved.
                    Me.ShowNewExamWindow(True)
                End If

                '------
                'Three at a time
                '------
                Dim HowMany As Integer = 0
                If chThreeAtATime.Checked Then
                    ' The loop runs from 0 to HowMany, so 2 gives three passes. Each pass writes
                    ' the same value and moves the focus on, which fills three consecutive cells.
                    HowMany = 2 'Increase it, to make the three-at-time
                End If
                '------

                For i4 As Integer = 0 To HowMany

                    'Check if current record is null
                    If VPerioGrid.FocusedRow.GetType() Is GetType(MultiEditorRow) Then
                        ' Emptiness is read before the value is written; it later decides Insert
                        ' versus Update. Cells of a MultiEditorRow are addressed by
                        ' FocusedRecordCellIndex, and other rows by record only.
                        If Me.VPerioGrid.GetCellValue(CType(VPerioGrid.FocusedRow, MultiEditorRow), VPerioGrid.FocusedRecord, VPerioGrid.FocusedRecordCellIndex) Is DBNull.Value Then
                            RecordNull = True
                        Else
                            RecordNull = False
                        End If

                        If Not ClearRecord Then
                            VPerioGrid.SetCellValue(CType(VPerioGrid.FocusedRow, MultiEditorRow), _
                                         VPerioGrid.FocusedRecord, VPerioGrid.FocusedRecordCellIndex, MetrisiValue)
                        Else
                            VPerioGrid.SetCellValue(CType(VPerioGrid.FocusedRow, MultiEditorRow), _
                                         VPerioGrid.FocusedRecord, VPerioGrid.FocusedRecordCellIndex, DBNull.Value)
                        End If

                    Else

                        If Me.VPerioGrid.GetCellValue(VPerioGrid.FocusedRow, VPerioGrid.FocusedRecord) Is DBNull.Value Then
                            RecordNull = True
                        Else
                            RecordNull = False
                        End If
                        If Not ClearRecord Then
                            VPerioGrid.SetCellValue(VPerioGrid.FocusedRow, VPerioGrid.FocusedRecord, MetrisiValue)
                        Else
                            VPerioGrid.SetCellValue(VPerioGrid.FocusedRow, VPerioGrid.FocusedRecord, DBNull.Value)
                        End If

                    End If
                    'Create New Metrisi record
                    Dim MetrisiDemo As New MainWrk.cPerioMetrisi
                    ' Describes the cell just edited. It is rebuilt on each pass from whatever
                    ' cell currently has focus.
                    With MetrisiDemo
                        .MetrisiIndex = Me.VPerioGrid.FocusedRecordCellIndex
                        .MetrisiEnum = .GetMetrisiEnumFromRowName(VPerioGrid.FocusedRow.Name)
                        .MetrisiValue = MetrisiValue
                        .Tooth = GetToothObject(VPerioGrid.FocusedRecord, VPerioGrid.FocusedRow.Name)
                        .Epifaneia = GetEpifaniaFromRow(VPerioGrid.FocusedRow.Index)
                    End With
                    Dim NextMetrisi As MainWrk.cPerioMetrisi
                    Dim MetrisiCopy As New MainWrk.cPerioMetrisi
                    Dim i3 As Integer = 0
                    ' MetrisiDemo is moved forward by the skip loop below, so this clone keeps the
                    ' edited cell's position. It is used for the database write and as a fallback
                    ' target.
                    MetrisiCopy = MetrisiDemo.Clone

                    ' Asks for the next measurement after MetrisiDemo. If that tooth (FDI number
                    ' converted to universal) is in SkipTeeth, MetrisiDemo moves onto it and the
                    ' loop asks again. If the next measurement equals MetrisiDemo, the order has
                    ' come back around, and the edited cell is used instead.
                    Do
                        NextMetrisi = PerioMetriseisCollection.GetNextMetrisi(MetrisiDemo)
                        'Check if we have to skip the tooth of this metrisi
                        'if not break
                        If SkipTeeth.ContainsKey(CInt(MainWrk.cTooth.FDINumberingToUniversal(CInt(NextMetrisi.Tooth.ToothID)))) Then
                            'Do it again to check the NextOne
                            'but if the NextMetrisi is the same with the initial call then return initial call value
                            If MetrisiDemo.Equals(NextMetrisi) Then
                                NextMetrisi = MetrisiCopy
                                Exit Do
                            Else
                                'If the next metrisi is the same tooth, skip it too
                                MetrisiDemo.MetrisiIndex = NextMetrisi.MetrisiIndex
                                MetrisiDemo.Epifaneia = NextMetrisi.Epifaneia
                                MetrisiDemo.Tooth = NextMetrisi.Tooth
                            End If
                        Else
                            Exit Do
                        End If
                        i3 += 1
                    Loop Until i3 = 10000

                    ' The 10000-pass cap stops an endless loop. Reaching it only beeps; the code
                    ' still continues with the last NextMetrisi.
                    If i3 = 10000 Then 'kati pigenei lathos apla gia na mi kolaei to programma
                        Beep()
                        Beep()
                        Beep()
                    End If

                    ' Moves the focus, so the next three-at-a-time pass reads and writes the new
                    ' focused cell.
                    ActivateNextMetrisiCell(MetrisiDemo, NextMetrisi)

                    ' Writes for the original cell held in MetrisiCopy. An empty cell that gets a
                    ' value is inserted, a filled cell is updated, and a clear is deleted even if
                    ' the cell was already empty.
                    With MetrisiCopy 'Insert or Update DataBase record for this metrisi
                        .objDB = PubObjDB
                        .MeasureDate = Now()
                        .PerioExamID = GetSelectedPerioExam.ID
                        If RecordNull And Not ClearRecord Then
                            .Insert()
                        ElseIf Not ClearRecord Then
                            .Update(True)
                        Else
                            .Delete(True)
                        End If
                    End With

                    ' Raised once per pass, so up to three times per key in three-at-a-time mode.
                    RaiseEvent PerioGridModified()

                Next

                Return False
            ElseIf Key = Keys.Left Or Key = Keys.Right Or Key = Keys.Up Or _
                    Key = Keys.Down Or Key = Keys.PageUp Or Key = Keys.PageDown Or _
                    Key = Keys.Tab Then
                ' Navigation keys are reported as not rejected, like processed digits.
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' Reset after every key, whether it succeeded, was rejected or failed.
            btnKey10.Checked = False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Draws over the vertical grid. It adds a blue left border on each of columns 0 to 15 and an
    ''' orange border on column 8. It draws an orange line under the upper lingual PD row. It also
    ''' writes vertical orange labels into the row header area, sized from the first and last
    ''' visible rows.
    ''' </summary>
    Private Sub VPerioGrid_VGridOnPaint(ByRef e As System.Windows.Forms.PaintEventArgs, ByRef BaseViewInfo As DevExpress.XtraVerticalGrid.ViewInfo.BaseViewInfo) Handles VPerioGrid.VGridOnPaint
        If Me.DesignMode Then Exit Sub

        Dim FirstRow As DevExpress.XtraVerticalGrid.ViewInfo.BaseRowViewInfo
        Dim LastRow As DevExpress.XtraVerticalGrid.ViewInfo.BaseRowViewInfo
        FirstRow = BaseViewInfo.RowsViewInfo(0)
        LastRow = BaseViewInfo.RowsViewInfo(BaseViewInfo.RowsViewInfo.Count - 1)

        'load the first row  

        If FirstRow Is Nothing Then Exit Sub

        Dim ColIndex As Integer = 0

#Region "Add bounds to each record of each row"
        'From first Row to Last
        Dim FirstRowRecordBounds As Rectangle
        Dim LastRowRecordBounds As Rectangle
        ' A column is drawn only when both the first and the last visible row have a cell in it.
        ' On a small grid while loading, the trailing entries are Nothing.
        Do
            ' set main colors  
            If FirstRow(ColIndex, 0) IsNot Nothing AndAlso LastRow(ColIndex, 0) IsNot Nothing Then 'to IsNot Nothing einai giati to teleytaio record einai null
                'alliws lathos se mikro grid sto load kai 8a stamatouse ola!

                FirstRowRecordBounds = FirstRow(ColIndex, 0).Bounds
                LastRowRecordBounds = LastRow(ColIndex, 0).Bounds
                ' color LeftBorder
                Using p As New Pen(Color.FromArgb(102, 147, 207))
                    e.Graphics.DrawLine(p, FirstRowRecordBounds.Left - 1, FirstRowRecordBounds.Top, LastRowRecordBounds.Left - 1, LastRowRecordBounds.Bottom)
                End Using
            End If
            ColIndex += 1
        Loop While ColIndex <= 15
#End Region

#Region "Orange Borders"
        'Metaksi teleytaioy dontioy anw kai katw katw tomis antistoixa
        If FirstRow(8, 0) IsNot Nothing And LastRow(8, 0) IsNot Nothing Then
            Dim PreviousRecordBounds As Rectangle
            Dim CurrentRecordBounds As Rectangle
            PreviousRecordBounds = FirstRow(8, 0).Bounds
            CurrentRecordBounds = LastRow(8, 0).Bounds
            ' draw border around column  - change color to orange
            Using p As New Pen(Color.Orange, 1)
                e.Graphics.DrawLine(p, PreviousRecordBounds.Left - 1, PreviousRecordBounds.Top, CurrentRecordBounds.Left - 1, CurrentRecordBounds.Bottom)
            End Using
        End If

        'draw border under the upper lingual row
        If BaseViewInfo(PD_ANW_GLWS) IsNot Nothing Then
            Dim PreviousRowBounds As Rectangle
            PreviousRowBounds = BaseViewInfo(PD_ANW_GLWS).RowRect
            Using p As New Pen(Color.Orange, 1)
                e.Graphics.DrawLine(p, PreviousRowBounds.Left, PreviousRowBounds.Bottom, PreviousRowBounds.Right - 1, PreviousRowBounds.Bottom)
            End Using
        End If
#End Region

#Region "Draw Headers Text"
        ' Vertical, non-wrapping text, centred across the 40-pixel strip and aligned to the far
        ' end, with an ellipsis when the span is too short.
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        sf.Trimming = StringTrimming.EllipsisCharacter
        sf.FormatFlags = StringFormatFlags.DirectionVertical Or StringFormatFlags.NoWrap Or StringFormatFlags.DirectionRightToLeft

        Dim Pareiako As String = rm.GetString("FACIAL")
        Dim Glwssiko As String = rm.GetString("LINGUAL")
        Dim Ypereia As String = rm.GetString("YPEROIA")

        Dim MidHeaderPos As Integer
        Dim Rct As Rectangle


#Region "Upper"
        'Facial - lingual upper
        If BaseViewInfo(TEETH_ANW) IsNot Nothing Then
            ' Vertical middle of the upper teeth row header. Example: top 200, height 30 gives
            ' 215.
            MidHeaderPos = CInt(BaseViewInfo(TEETH_ANW).HeaderInfo.HeaderRect.Top + (BaseViewInfo(TEETH_ANW).HeaderInfo.HeaderRect.Height / 2))

            ' Facial label covers the first visible row's header from its top down to the upper
            ' teeth midpoint.
            Rct = New Rectangle(BaseViewInfo(FirstRow.Row).HeaderInfo.HeaderRect.Left, BaseViewInfo(FirstRow.Row).HeaderInfo.HeaderRect.Top, 40, MidHeaderPos - BaseViewInfo(FirstRow.Row).HeaderInfo.HeaderRect.Top)
            e.Graphics.DrawString(Pareiako, VPerioGrid.Appearance.RowHeaderPanel.GetFont, Brushes.Orange, Rct, sf)


#Region "Ypereia"
            If BaseViewInfo(PD_ANW_GLWS) IsNot Nothing Then
                Dim RctYpereia As Rectangle
                ' Spans from the upper teeth midpoint to the bottom of the upper lingual PD row
                ' header.
                RctYpereia = New Rectangle(
                    BaseViewInfo(FirstRow.Row).HeaderInfo.HeaderRect.Left,
                    MidHeaderPos,
                    40,
                    BaseViewInfo(PD_ANW_GLWS).HeaderInfo.HeaderRect.Bottom - MidHeaderPos
                    )
                e.Graphics.DrawString(Ypereia, VPerioGrid.Appearance.RowHeaderPanel.GetFont, Brushes.Orange, RctYpereia, sf)
            End If
#End Region

        End If
#End Region

#Region "Lower"
        If BaseViewInfo(TEETH_KATW) IsNot Nothing Then
            ' Lower jaw: the lingual label runs from the top of the lower lingual PD header to the
            ' lower teeth midpoint. The facial label runs from that midpoint to the bottom of the
            ' last visible row.
            MidHeaderPos = CInt(BaseViewInfo(TEETH_KATW).HeaderInfo.HeaderRect.Top + (BaseViewInfo(TEETH_KATW).HeaderInfo.HeaderRect.Height / 2))
            If BaseViewInfo(PD_KATW_GLWS) IsNot Nothing Then
                Rct = New Rectangle(BaseViewInfo(FirstRow.Row).HeaderInfo.HeaderRect.Left, BaseViewInfo(PD_KATW_GLWS).HeaderInfo.HeaderRect.Top, 40, MidHeaderPos - BaseViewInfo(PD_KATW_GLWS).HeaderInfo.HeaderRect.Top)
                e.Graphics.DrawString(Glwssiko, VPerioGrid.Appearance.RowHeaderPanel.GetFont, Brushes.Orange, Rct, sf)
            End If
            Rct = New Rectangle(BaseViewInfo(FirstRow.Row).HeaderInfo.HeaderRect.Left, MidHeaderPos, 40, LastRow.RowRect.Bottom - MidHeaderPos)
            e.Graphics.DrawString(Pareiako, VPerioGrid.Appearance.RowHeaderPanel.GetFont, Brushes.Orange, Rct, sf)
        End If
#End Region

#End Region

    End Sub

    ''' <summary>
    ''' Ids "0" to "3" each load a different entry order into PerioMetriseisCollection, which
    ''' GetNextMetrisi then follows. The selected Id is saved to the Settings config even when it
    ''' matches none of these cases.
    ''' </summary>
    Private Sub cboSeiraKataxwrisis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSeiraKataxwrisis.SelectedIndexChanged
        Try
            If cboSeiraKataxwrisis.SelectedItem IsNot Nothing Then

                Dim SelectedItem As GenLib.cGeneralObject = CType(cboSeiraKataxwrisis.SelectedItem, GenLib.cGeneralObject)

                Select Case SelectedItem.Id
                    Case "0"
                        PerioMetriseisCollection.LoadSeiraMetrisewn_18_11__28_21()
                    Case "1"
                        PerioMetriseisCollection.LoadSeiraMetrisewnAristera()
                    Case "2"
                        PerioMetriseisCollection.LoadSeiraMetrisewnDeksia()
                    Case "3"
                        PerioMetriseisCollection.LoadSeiraMetrisewn_18_28__28_18__38_48__48_38()
                End Select

                PubObjNINI.Configs("Settings").Set("PerioSeiraKataxwrisis", CType(cboSeiraKataxwrisis.SelectedItem, GenLib.cGeneralObject).Id)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub NavBarControl1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavBarControl1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim hi = TryCast(sender, DevExpress.XtraNavBar.NavBarControl).CalcHitInfo(New System.Drawing.Point(e.X, e.Y))
            ' A left click on a group caption toggles that group, except when the click lands on
            ' the group's own button.
            If hi.InGroupCaption AndAlso Not hi.InGroupButton Then
                hi.Group.Expanded = Not hi.Group.Expanded
            End If
        End If
    End Sub


    Private Sub tmrFrmPerioExamShowDialog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFrmPerioExamShowDialog.Tick
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Disabled first so the timer fires only once and does not reopen the dialog while the
            ' modal form is shown.
            tmrFrmPerioExamShowDialog.Enabled = False

            ' Exiting here still restores the cursor through Finally.
            If lstPerioExams.SelectedItem Is Nothing Then Exit Sub

            Dim frmPerioExamAllaxeGiatrou As New frmPerioExam
            With frmPerioExamAllaxeGiatrou
                Dim obj As cPerioExam

                'Get the selected treatment to edit, read it from data base
                GetSelectedPerioExam.LoadObjectWithData(CStr(GetSelectedPerioExam.ID))
                obj = GetSelectedPerioExam
                .obj = obj
                .FillFormWithObjectData()
                .DataSaved = True

                'Show the form
                .StartPosition = FormStartPosition.CenterScreen
                .CallerControl = Me
                .ShowDialog()
            End With
            frmPerioExamAllaxeGiatrou.Dispose()

            ' Raised after the modal form closes, whatever the user did in it.
            RaiseEvent PerioGridModified()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Exam handlers receive the affected exam together with an exam count.
    ''' </summary>
    Public Delegate Sub PerioExamAddedEventHandler(ByVal NewPerioExam As MainWrk.cPerioExam, ByVal ExamsCount As Integer)
    Public Delegate Sub PerioExamDeletedEventHandler(ByVal DeletedPerioExam As MainWrk.cPerioExam, ByVal ExamsCount As Integer)
    Public Delegate Sub PerioExamModifiedEventHandler(ByVal NewPerioExam As MainWrk.cPerioExam, ByVal ExamsCount As Integer)
    Public Delegate Sub PerioGridModifiedEventHandler()
End Class
