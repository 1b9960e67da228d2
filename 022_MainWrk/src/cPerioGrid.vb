' Fills a 16-row grid dataset, plus two side structures, from the measurements saved for one exam.
' CreatePerioDataset first builds the rows or blanks every non-tooth column of existing rows. It
' then loads the exam's measurements through cPerioMetriseisCollection and routes each one by
' kind: into a grid column named by the caption scheme, into MetrisiDataArray, or into SkipTeeth.
' The caption helpers and GetRecordIndexFromToothID turn a measurement into a column name and a
' row number. ToothCollection must be assigned before a call that builds rows.
Imports MainWrk.dsPerio
Imports DataWrk.DataFunctions

Public Class cPerioGrid
    Public ToothCollection As cToothCollection

    Public Function CreatePerioDataset(ByRef dsPerioGrid As dsPerio, ByVal ObjDB As DataWrk.cData, ByVal PerioExam As cPerioExam, ByRef MetrisiDataArray(,,) As cPerioMetrisi, ByRef SkipTeeth As Dictionary(Of Integer, MainWrk.cTooth)) As dsPerio
        Dim rowPerio As dsPerio.PerioGridRow
        ' Row i pairs universal tooth i+1 with universal tooth 32-i. For i = 0 that is 1 and 32,
        ' which are FDI 18 and 48, the pair GetRecordIndexFromToothID sends to row 0.
        If dsPerioGrid.PerioGrid.Rows.Count = 0 Then
            For index As Short = 0 To 15
                rowPerio = dsPerioGrid.PerioGrid.NewPerioGridRow
                rowPerio.TEETH_ANW = Me.ToothCollection.Item(cTooth.UniversalNumberingToFDI(CStr(index + 1))).ToothNumber
                rowPerio.TEETH_KATW = Me.ToothCollection.Item(cTooth.UniversalNumberingToFDI(CStr(32 - index))).ToothNumber
                dsPerioGrid.PerioGrid.Rows.Add(rowPerio)
            Next
        Else
            Dim PerioGridColumn As System.Data.DataColumn
            For Each rowPerio In dsPerioGrid.PerioGrid
                For Each PerioGridColumn In dsPerioGrid.PerioGrid.Columns
                    ' A reused dataset keeps its tooth columns but loses every earlier value, so a
                    ' call with no exam yields an empty grid. The test reads Caption, not
                    ' ColumnName.
                    If PerioGridColumn.Caption.StartsWith("TEETH_") = False AndAlso rowPerio(PerioGridColumn) IsNot DBNull.Value Then
                        rowPerio(PerioGridColumn) = DBNull.Value
                    End If

                Next
            Next
        End If
        Try


            If PerioExam IsNot Nothing Then
                ' SkipTeeth and MetrisiDataArray are reset only when an exam is given; with
                ' Nothing they keep what the caller passed in.
                SkipTeeth.Clear()
                Me.ClearMetrisiArray(MetrisiDataArray)
                Dim cPerioMetrisiCollection As MainWrk.cPerioMetriseisCollection


                cPerioMetrisiCollection = New cPerioMetriseisCollection
                cPerioMetrisiCollection.oDB = ObjDB
                cPerioMetrisiCollection.LoadObjectsInCollection(CStr(PerioExam.ID))
                For Each ObjPerioMetrisi As cPerioMetrisi In cPerioMetrisiCollection
                    Dim sPerioGridColumnString As String
                    ' These three kinds hold one value per tooth, jaw and surface, so their column
                    ' name carries no |index suffix.
                    If (ObjPerioMetrisi.MetrisiEnum = PerioMetrisi.Diagnosis Or ObjPerioMetrisi.MetrisiEnum = PerioMetrisi.Mobility Or ObjPerioMetrisi.MetrisiEnum = PerioMetrisi.Prognosis) Then
                        sPerioGridColumnString = String.Format("{0}_{1}_{2}", _
                                            ObjPerioMetrisi.MetrisiEnumToString, ObjPerioMetrisi.Tooth.GnathosToString, _
                                            ObjPerioMetrisi.EpifaneiaEnumToString)
                        dsPerioGrid.PerioGrid.Rows(Me.GetRecordIndexFromToothID(CInt(ObjPerioMetrisi.Tooth.ToothID)))(sPerioGridColumnString) = ObjPerioMetrisi.MetrisiValue
                    ElseIf ObjPerioMetrisi.MetrisiEnum = PerioMetrisi.Index Then
                        ' The first dimension is the universal number minus one (0 to 31); the
                        ' others are MetrisiIndex and the Epifaneia value.
                        MetrisiDataArray(CInt(cTooth.FDINumberingToUniversal(CInt(ObjPerioMetrisi.Tooth.ToothID))) - 1, ObjPerioMetrisi.MetrisiIndex, ObjPerioMetrisi.Epifaneia) = ObjPerioMetrisi
                    ElseIf ObjPerioMetrisi.MetrisiEnum = PerioMetrisi.SkippedTooth Then
                        ' Dictionary.Add throws on a repeated tooth, and the Catch below then
                        ' stops loading the remaining measurements.
                        SkipTeeth.Add(CInt(cTooth.FDINumberingToUniversal(CInt(ObjPerioMetrisi.Tooth.ToothID))), Nothing)
                    Else
                        sPerioGridColumnString = String.Format("{0}_{1}_{2}|{3}", _
                                  ObjPerioMetrisi.MetrisiEnumToString, ObjPerioMetrisi.Tooth.GnathosToString, _
                                  ObjPerioMetrisi.EpifaneiaEnumToString, ObjPerioMetrisi.MetrisiIndex)
                        dsPerioGrid.PerioGrid.Rows(Me.GetRecordIndexFromToothID(CInt(ObjPerioMetrisi.Tooth.ToothID)))(sPerioGridColumnString) = ObjPerioMetrisi.MetrisiValue
                        ' AUTOCAL is recession plus pocket depth and is recomputed when either one
                        ' arrives, because row order is not fixed. Example: recession 2 then PD 4.
                        ' The first pass finds PD empty and skips, and the second writes 2 + 4 =
                        ' 6. If PD 4 comes first, it writes 4 with missing recession counted as 0,
                        ' and this is corrected to 6 later.
                        If ObjPerioMetrisi.MetrisiEnum = PerioMetrisi.PocketDepth Or ObjPerioMetrisi.MetrisiEnum = PerioMetrisi.Recession Then
                            Dim sRecession As String = Me.GetRecessionCaption(sPerioGridColumnString)
                            Dim sPD As String = Me.GetPDCaption(sPerioGridColumnString)
                            If dsPerioGrid.PerioGrid.Rows(Me.GetRecordIndexFromToothID(CInt(ObjPerioMetrisi.Tooth.ToothID)))(sPD) IsNot DBNull.Value Then
                                Dim sAutoCal As String = Me.GetAutoCalCaption(sPerioGridColumnString)
                                Dim iRecessionValue As Integer
                                If dsPerioGrid.PerioGrid.Rows(Me.GetRecordIndexFromToothID(CInt(ObjPerioMetrisi.Tooth.ToothID)))(sRecession) IsNot DBNull.Value Then
                                    iRecessionValue = CInt(dsPerioGrid.PerioGrid.Rows(Me.GetRecordIndexFromToothID(CInt(ObjPerioMetrisi.Tooth.ToothID)))(sRecession))
                                Else
                                    iRecessionValue = 0
                                End If
                                dsPerioGrid.PerioGrid.Rows(Me.GetRecordIndexFromToothID(CInt(ObjPerioMetrisi.Tooth.ToothID)))(sAutoCal) = iRecessionValue + CInt(dsPerioGrid.PerioGrid.Rows(Me.GetRecordIndexFromToothID(CInt(ObjPerioMetrisi.Tooth.ToothID)))(sPD))
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' A failure is only shown to the user, and the dataset is still returned with whatever
            ' was filled before the error.
            MessageBox.Show(ex.ToString, "Error in CreatePerioDataset")
        End Try


        Return dsPerioGrid
    End Function
    ''' <summary>
    ''' Keeps everything from the first underscore and swaps the prefix, so the PD, RECESSION and
    ''' AUTOCAL columns of one site share jaw, surface and index. A caption without an underscore
    ''' makes Substring(-1) throw.
    ''' </summary>
    Public Function GetRecessionCaption(ByVal RowCaption As String) As String
        Dim position As Integer
        position = RowCaption.IndexOf("_")
        Return "RECESSION" & RowCaption.Substring(position)
    End Function
    Public Function GetAutoCalCaption(ByVal RowCaption As String) As String
        Dim position As Integer
        position = RowCaption.IndexOf("_")
        Return "AUTOCAL" & RowCaption.Substring(position)
    End Function
#Region "Γένικες Ρούτυνες"
    Public Function GetPDCaption(ByVal RowCaption As String) As String
        Dim position As Integer
        position = RowCaption.IndexOf("_")
        Return "PD" & RowCaption.Substring(position)
    End Function
    'Δέχεται ToothID και επιστρέφει το number του αντίστοιχου record στο RecordDataSource
    Public Function GetRecordIndexFromToothID(ByVal ToothID As Integer) As Integer
        ' Upper FDI 18 down to 11 give rows 0 to 7, and 21 to 28 give rows 8 to 15. Lower 48 to 41
        ' give rows 0 to 7, and 31 to 38 give rows 8 to 15. Any other ID falls through and returns
        ' 0, the Integer default.
        If ToothID <= 18 And ToothID >= 11 Then
            Return 18 - ToothID
        ElseIf ToothID >= 21 And ToothID <= 28 Then
            Return ToothID - 21 + 8
        ElseIf ToothID >= 41 And ToothID <= 48 Then
            Return 48 - ToothID
        ElseIf ToothID >= 31 And ToothID <= 38 Then
            Return ToothID - 31 + 8
        End If

    End Function

    ''' <summary>
    ''' Sets every cell to Nothing across all three dimensions, whatever their bounds; the array
    ''' keeps its size.
    ''' </summary>
    Public Sub ClearMetrisiArray(ByRef MetrisiDataArray(,,) As cPerioMetrisi)
        Dim iUBound1 As Integer = UBound(MetrisiDataArray, 1)
        Dim iUBound2 As Integer = UBound(MetrisiDataArray, 2)
        Dim iUBound3 As Integer = UBound(MetrisiDataArray, 3)
        For iIndex1 As Integer = 0 To iUBound1
            For iIndex2 As Integer = 0 To iUBound2
                For iIndex3 As Integer = 0 To iUBound3
                    MetrisiDataArray(iIndex1, iIndex2, iIndex3) = Nothing
                Next
            Next
        Next
    End Sub
#End Region




End Class
