' Maps cells of a vertical periodontal grid to teeth and surfaces, moves focus to a given
' measurement cell, recalculates derived values after edits, and draws localized row captions.
' Each grid record is one tooth column. Rows whose names contain "_ANW" hold the upper jaw, with
' record 0 as universal tooth 1. The other rows hold the lower jaw, with record 0 as tooth 32.
' ActivateNextMetrisiCell uses the same mapping in reverse to turn a tooth back into a record
' index.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Rows
Imports DevExpress.XtraVerticalGrid.Events
Imports System.Reflection
Imports DevExpress.XtraVerticalGrid.Painters
Imports MainWrk.modEnums

Partial Public Class ctlPerio
    Inherits DevExpress.XtraEditors.XtraUserControl


    Public Function GetEpifaniaFromRow(ByVal RowIndex As Integer) As Epifaneia
        ' Row names carrying "_PAR" belong to the Eperiostiaio surface, and every other row is
        ' treated as Delto.
        If VPerioGrid.Rows(RowIndex).Name.Contains("_PAR") Then
            Return Epifaneia.Eperiostiaio
        Else
            Return Epifaneia.Delto
        End If
    End Function

    Public Function GetToothObject(ByVal RecordIndex As Integer, ByVal ColumnName As String) As cTooth
        Dim ToothObj As cTooth
        ' Upper rows count upward and lower rows count downward: record 0 gives tooth 1 or tooth
        ' 32, and record 15 gives tooth 16 or tooth 17.
        If ColumnName.Contains("_ANW_") Then
            ToothObj = PubToothCollection.GetToothFromUniversalNumber(CStr(RecordIndex + 1))
        Else
            ToothObj = PubToothCollection.GetToothFromUniversalNumber(CStr(32 - RecordIndex))
        End If
        Return ToothObj
    End Function
    Public Function GetUniversalNumberFromRow(ByVal RecordIndex As Integer, ByVal ColumnName As String) As Integer
        If ColumnName.Contains("_ANW") Then
            Return RecordIndex + 1
        Else
            Return 32 - RecordIndex
        End If
    End Function

    ''' <summary>
    ''' Focuses the cell of EpomMetr by converting its FDI tooth ID to a universal number, then
    ''' choosing the record, the row and the cell within the record.
    ''' </summary>
    Public Function ActivateNextMetrisiCell(ByVal TrexMetr As cPerioMetrisi, ByVal EpomMetr As cPerioMetrisi) As Integer
        Dim UniversalToothNumber As Integer = cTooth.FDINumberingToUniversal(EpomMetr.Tooth.ToothID)
        Dim sAnwKatw As String
        Dim bTopJaw As Boolean = False
        ' Universal numbers 1–16 are upper teeth, so tooth 5 becomes record 4. A lower tooth such
        ' as 20 becomes record 32 − 20 = 12.
        If UniversalToothNumber < 17 Then
            VPerioGrid.FocusedRecord = UniversalToothNumber - 1
            bTopJaw = True
            sAnwKatw = "ANW"
        Else
            VPerioGrid.FocusedRecord = 32 - UniversalToothNumber
            sAnwKatw = "KATW"
        End If
        ' The row is looked up by a name shaped like "<metric>_ANW_<surface>" or
        ' "<metric>_KATW_<surface>", built from the measurement's own string forms.
        VPerioGrid.FocusedRow = VPerioGrid.Rows(String.Format("{0}_{1}_{2}", EpomMetr.MetrisiEnumToString, sAnwKatw, EpomMetr.EpifaneiaEnumToString))
        VPerioGrid.FocusedRecordCellIndex = EpomMetr.MetrisiIndex
        VPerioGrid.ShowEditor()
        ' When the target equals the current measurement, the editor is closed and reopened and
        ' the grid is repainted, so the same cell restarts editing.
        If TrexMetr.Equals(EpomMetr) Then
            VPerioGrid.HideEditor()
            VPerioGrid.ShowEditor()
            VPerioGrid.Refresh()
        End If
    End Function
    Private Sub VPerioGrid_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraVerticalGrid.Events.CellValueChangedEventArgs) Handles VPerioGrid.CellValueChanged
        Try
            ' Skips recalculation while bSetCellValue is set, so values written by code do not
            ' start another round of updates.
            If bSetCellValue = True Then Exit Sub
            ' Only recession and probing-depth rows feed the computation of the matching
            ' auto-calculated cell.
            If VPerioGrid.FocusedRow.Name.StartsWith("RECESSION_") Or VPerioGrid.FocusedRow.Name.StartsWith("PD_") Then
                CalculateCellAutoCal(VPerioGrid.FocusedRecord, VPerioGrid.FocusedRecordCellIndex, VPerioGrid.FocusedRow.Name)
            End If

            CalculateRedTeeth()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub VPerioGrid_CustomDrawRowHeaderCell(ByVal sender As Object, ByVal e As DevExpress.XtraVerticalGrid.Events.CustomDrawRowHeaderCellEventArgs) Handles VPerioGrid.CustomDrawRowHeaderCell
        If Me.DesignMode Then Return
        ' The grid's painter is read through reflection from its non-public "painter" field so
        ' that the standard header background is drawn first.
        Dim getPainterFld As FieldInfo = GetType(VGridControlBase).GetField("painter", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim painter As VGridPainter = TryCast(getPainterFld.GetValue(sender), VGridPainter)
        painter.PaintStyle.DrawRowHeaderCellBackground(e)
        Dim sCaption As String
        If e.Row.Name.StartsWith("RECESSION_") Then
            sCaption = rm.GetString("PER_RECESSION")
        ElseIf e.Row.Name.StartsWith("PD_") Then
            sCaption = rm.GetString("PER_PD")
        ElseIf e.Row.Name.StartsWith("AUTOCAL_") Then
            sCaption = rm.GetString("PER_AUTOCAL")
        ElseIf e.Row.Name.StartsWith("FURC_") Then
            sCaption = rm.GetString("PERIO_FURCATION")
        ElseIf e.Row.Name.StartsWith("MOBILITY_") Then
            sCaption = rm.GetString("PERIO_MOBILITY")
        ElseIf e.Row.Name.StartsWith("DIAGNWSI_") Then
            sCaption = rm.GetString("PERIO_DIAGNWSI")
        ElseIf e.Row.Name.StartsWith("PROGNWSI_") Then
            sCaption = rm.GetString("PERIO_PROGNWSI")
        Else
            sCaption = ""
        End If
        Dim textSize As SizeF
        Dim f As Font

        Dim mesoRwp As Integer
        f = e.Appearance.GetFont
        textSize = e.Graphics.MeasureString(sCaption, f)
        ' The offset right-aligns the caption, so a 120-pixel header holding 50-pixel text starts
        ' the text 70 pixels past the indent.
        mesoRwp = CInt(VPerioGrid.RowHeaderWidth - textSize.Width)

        e.Appearance.DrawString(e.Cache, sCaption, New Rectangle(e.Row.HeaderInfo.IndentBounds.X + mesoRwp, e.Bounds.Top, CInt(textSize.Width), e.Bounds.Height), e.Appearance.TextOptions.GetStringFormat)
        ' Marking the event handled stops the grid from drawing its default caption over this one.
        e.Handled = True
    End Sub
End Class
