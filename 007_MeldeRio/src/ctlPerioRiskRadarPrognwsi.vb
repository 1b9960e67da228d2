' Shows a periodontal risk assessment as a six-axis radar chart and derives a risk grade and a
' recall interval from the entered values. Every input editor feeds one change handler, which
' calls CalcRisk; CalcRisk copies the inputs onto the chart points, and DisplayRiskAndRecall then
' grades those point values. The chart's custom-draw events read the same point fields and the
' PerioRisk property to colour the area and relabel axes. ShouldHighlightControl decides whether
' anything has been entered, and it gates the labels, the area drawing and the surface figure.
' LoadData and GetDataParameters move the same inputs to and from database columns prefixed with
' the control's Name.
Imports Elvovex.Charts
Imports System.Math
Imports DevExpress.XtraEditors.SpinEdit
Imports DevExpress.XtraEditors.Repository
Imports MainWrk

Public Class ctlPerioRiskRadarPrognwsi
    ''' <summary>
    ''' The points are kept as fields so that CalcRisk can update their values and the draw handlers
    ''' can recognise a point by reference with Is.
    ''' </summary>
    Dim rsEnvirSmoke As RadarSeriesPoint
    Dim rsBOP As RadarSeriesPoint
    Dim rsPD As RadarSeriesPoint
    Dim rsGen As RadarSeriesPoint
    Dim rsMissingTeeth As RadarSeriesPoint
    Dim rsBoneLoss As RadarSeriesPoint

    Private Sub ctlPerioRiskRadarArxikiPrognwsi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is a shared setting, so it affects every repository item in the process; with a
        ' delay of zero, change events fire at once and the radar follows each edit.
        DevExpress.XtraEditors.Repository.RepositoryItem.EditValueChangedFiringDelay = 0

        'Here we set a series of regions that will appear as colored bands in radar chart
        Dim series As New RadarSeries()
        ' The five rings are added in order, and only some get a BackColor, so coloured and plain
        ' bands alternate across the radar.
        series.Rings.Add(New Ring())
        series.Rings.Add(New Ring() With {.BackColor = Color.LightBlue})

        series.Rings.Add(New Ring())
        series.Rings.Add(New Ring() With {.BackColor = Color.Orange})

        series.Rings.Add(New Ring() With {.BackColor = Color.Red})
        'And this where the actual data visualization takes place:
        'Add the actual points that maps to the original data for radar chart presentation

        rsEnvirSmoke = New RadarSeriesPoint() With {.Argument = "Envir.", .Value = 0}
        ' Each point carries its own AxisY range, so the axes are scaled independently; CalcRisk
        ' reuses these bounds as fallback values when a divisor is zero.
        rsEnvirSmoke.AxisY.MinValue = 0
        rsEnvirSmoke.AxisY.MaxValue = 4

        rsBOP = New RadarSeriesPoint() With {.Argument = "BOP% = {0}%", .Value = Math.Round(21.875, 0), .ValueFormat = "F0", .DisplayArgumentWithValue = True}
        rsBOP.AxisY.MinValue = 0
        rsBOP.AxisY.MaxValue = 36

        rsPD = New RadarSeriesPoint() With {.Argument = "PD >= 5mm", .Value = 4}
        rsPD.AxisY.MinValue = 2
        rsPD.AxisY.MaxValue = 10

        rsMissingTeeth = New RadarSeriesPoint() With {.Argument = "Tooth" + Environment.NewLine + "loss", .Value = 6}
        rsMissingTeeth.AxisY.MinValue = 2
        rsMissingTeeth.AxisY.MaxValue = 10

        rsBoneLoss = New RadarSeriesPoint() With {.Argument = "BL/Age = {0:0.#####}", .Value = CDbl(30 / 47), .ValueFormat = "F2", .DisplayArgumentWithValue = True}
        rsBoneLoss.AxisY.MinValue = 0.25
        rsBoneLoss.AxisY.MaxValue = 1.25

        rsGen = New RadarSeriesPoint() With {.Argument = "Syst./Gen.", .Value = 1}
        rsGen.AxisY.MinValue = 0
        rsGen.AxisY.MaxValue = 1

        ' The order of insertion sets the order of the axes around the radar.
        series.Points.Add(rsBOP)
        series.Points.Add(rsPD)
        series.Points.Add(rsMissingTeeth)
        series.Points.Add(rsBoneLoss)
        series.Points.Add(rsGen)
        series.Points.Add(rsEnvirSmoke)

        ' Clearing first ensures the chart holds only this one series.
        RiskRadar.Series.Clear()
        RiskRadar.Series.Add(series)
        SpinAge.Properties.MinValue = 0
        SpinAge.Properties.MaxValue = 150
        SpinNumOfTeethAndImp.SpinEdit.Properties.MinValue = 0
        SpinNumOfTeethAndImp.SpinEdit.Properties.MaxValue = 32

        ' Runs once at load so the chart and labels match the editors' starting values.
        CalcRisk()
    End Sub

    ''' <summary>
    ''' Recomputes every point value from the editors, then grades the risk and redraws; it is
    ''' called at load and after any input change.
    ''' </summary>
    Sub CalcRisk()
        Dim maxNumOfBOPInMouth As Decimal
        ' The bleeding-site total is teeth × (radio index + 1) × 2, for example 28 teeth with
        ' index 2 gives 28×3×2 = 168. A cleared radio group (index -1) makes the factor 0.
        maxNumOfBOPInMouth = SpinNumOfTeethAndImp.SpinEdit.Value * (RadioGroupNumSPerTooth.SelectedIndex + 1) * 2

        SpinNumOfBOP.LabelControl.Text = String.Format("of {0}", maxNumOfBOPInMouth)
        SpinNumOfBOP.LabelValue = maxNumOfBOPInMouth
        SpinNumOfBOP.SpinEdit.Properties.MaxValue = maxNumOfBOPInMouth
        SpinPD.Properties.MaxValue = maxNumOfBOPInMouth

        ' With no teeth the BOP point is pinned to its axis maximum (36), and with a zero total to
        ' its minimum; the percentage below overrides this whenever the total is nonzero.
        If SpinNumOfTeethAndImp.SpinEdit.Value = 0 Then
            rsBOP.Value = rsBOP.AxisY.MaxValue
        ElseIf SpinNumOfBOP.LabelValue = 0 Then
            rsBOP.Value = rsBOP.AxisY.MinValue
        End If
        SpinMissingTeeth.Properties.MaxValue = SpinNumOfTeethAndImp.SpinEdit.Value

        rsEnvirSmoke.Value = RadioEnvirSmoke.SelectedIndex

        If SpinNumOfBOP.LabelValue <> 0 Then
            ' The percentage is rounded to a whole number: 42 bleeding sites out of 168 gives
            ' 100/168×42 = 25.
            rsBOP.Value = CType(Math.Round(100 / SpinNumOfBOP.LabelValue * SpinNumOfBOP.SpinEdit.Value, 0), Double)
        End If

        rsPD.Value = CType(SpinPD.Value, Double)
        rsMissingTeeth.Value = CType(SpinMissingTeeth.Value, Double)

        ' The ratio is rounded to 5 places, for example 30/50 = 0.6. An age of 0 would divide by
        ' zero, so the point is pinned to the axis maximum of 1.25 instead.
        If SpinAge.Value <> 0 Then
            rsBoneLoss.Value = CType(Math.Round(SpinBoneLoss.Value / SpinAge.Value, 5), Double)
        Else
            rsBoneLoss.Value = rsBoneLoss.AxisY.MaxValue
        End If

        ' When nothing is selected, EditValue is Nothing, which converts to 0.
        rsGen.Value = CType(RadioGen.EditValue, Double)

        DisplayRiskAndRecall()
        RiskRadar.Refresh()
    End Sub

    ''' <summary>
    ''' Counts how many axes fall in a medium band and how many in a high band. Both counters start
    ''' at 0 on each call.
    ''' </summary>
    Private Sub DisplayRiskAndRecall()
        Dim highRisk As Single
        Dim mediumRisk As Single

        If rsBOP.Value > 9 AndAlso rsBOP.Value <= 25 Then
            mediumRisk += 1
        ElseIf rsBOP.Value > 25 Then
            highRisk += 1
        End If

        If rsPD.Value > 4 AndAlso rsPD.Value <= 8 Then
            mediumRisk += 1
        ElseIf rsPD.Value > 8 Then
            highRisk += 1
        End If

        If rsMissingTeeth.Value > 4 AndAlso rsMissingTeeth.Value <= 8 Then
            mediumRisk += 1
        ElseIf rsMissingTeeth.Value > 8 Then
            highRisk += 1
        End If

        If rsBoneLoss.Value > 0.5 AndAlso rsBoneLoss.Value <= 1 Then
            mediumRisk += 1
        ElseIf rsBoneLoss.Value > 1 Then
            highRisk += 1
        End If

        ' The systemic axis can only add to the high count and never to the medium count.
        If rsGen.Value = 1 Then
            highRisk += 1
        End If

        If rsEnvirSmoke.Value > 1 AndAlso rsEnvirSmoke.Value <= 3 Then
            mediumRisk += 1
        ElseIf rsEnvirSmoke.Value > 3 Then
            highRisk += 1
        End If

        Dim strPerioRisk As String = ""
        Dim strSuggestedRecallInterval As String = ""
        ' Two or more high axes give high (3 months). Exactly one high axis, or two or more medium
        ' axes, gives medium (6 months). Anything else gives low (12 months). For example, BOP 25
        ' and bone loss 0.6 are two mediums, so the result is medium.
        If highRisk > 1 Then
            strPerioRisk = String.Format("Periodontal Risk: <b>{0}</b>", "high")
            strSuggestedRecallInterval = String.Format("Suggested Recall Interval: <b>{0} months</b>", "3")
            PerioRisk = modEnums.PerioRisk.High
        ElseIf highRisk = 1 OrElse mediumRisk > 1 Then
            strPerioRisk = String.Format("Periodontal Risk: <b>{0}</b>", "medium")
            strSuggestedRecallInterval = String.Format("Suggested Recall Interval: <b>{0} months</b>", "6")
            PerioRisk = modEnums.PerioRisk.Medium
        Else
            strPerioRisk = String.Format("Periodontal Risk: <b>{0}</b>", "low")
            strSuggestedRecallInterval = String.Format("Suggested Recall Interval: <b>{0} months</b>", "12")
            PerioRisk = modEnums.PerioRisk.Low
        End If

        ' PerioRisk is set above even when nothing is entered; only the displayed text falls back
        ' to N/A.
        If Not ShouldHighlightControl() Then
            lblPerioRisk.Text = "Periodontal Risk: N/A"
            lblRecall.Text = "Suggested Recall Interval: N/A"
        Else
            lblPerioRisk.Text = strPerioRisk
            lblRecall.Text = strSuggestedRecallInterval
        End If
    End Sub

    ''' <summary>
    ''' Written by DisplayRiskAndRecall on every recalculation and read by CustomDrawArea to pick
    ''' the fill colour.
    ''' </summary>
    Public Property PerioRisk As modEnums.PerioRisk

    Private Sub RadioEnvirSmoke_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RadioEnvirSmoke.MouseUp, RadioGroupNumSPerTooth.MouseUp, RadioGen.MouseUp
        ' A right-click clears the radio group to index -1. That raises SelectedIndexChanged,
        ' which recalculates, and ShouldHighlightControl then treats the group as unset.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CType(sender, DevExpress.XtraEditors.RadioGroup).SelectedIndex = -1
        End If
    End Sub

    Private Sub SpinNumOfTeethAndImp_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinNumOfTeethAndImp.EditValueChanged, SpinNumOfBOP.EditValueChanged, SpinPD.EditValueChanged, _
        SpinMissingTeeth.EditValueChanged, SpinBoneLoss.EditValueChanged, RadioEnvirSmoke.SelectedIndexChanged, RadioGroupNumSPerTooth.SelectedIndexChanged, RadioGen.SelectedIndexChanged, SpinAge.EditValueChanged
        ' CalcRisk runs before the parent is notified, so PerioRisk and the labels are already
        ' current when the parent reacts.
        CalcRisk()
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Private Sub RiskRadar_CustomDrawArea(ByVal sender As Object, ByVal e As Elvovex.Charts.CustomDrawAreaEventArgs) Handles RiskRadar.CustomDrawArea
        ' With no data the polygon is not drawn at all. A low grade leaves the chart's default
        ' colours unchanged.
        If Not ShouldHighlightControl() Then
            e.Cancel = True
        Else
            If PerioRisk = modEnums.PerioRisk.Medium Then
                Dim brush = New SolidBrush(Color.FromArgb(190, Color.Orange))
                Dim pen = New Pen(Color.FromArgb(150, Color.Black), 3)
                e.FillColor = brush
                e.LineColor = pen
            ElseIf PerioRisk = modEnums.PerioRisk.High Then
                Dim brush = New SolidBrush(Color.FromArgb(190, Color.Red))
                Dim pen = New Pen(Color.FromArgb(150, Color.Black), 3)
                e.FillColor = brush
                e.LineColor = pen
            End If
        End If
    End Sub

    Private Sub RiskRadar_CustomDrawArgumentLabel(ByVal sender As Object, ByVal e As Elvovex.Charts.CustomDrawArgumentLabelEventArgs) Handles RiskRadar.CustomDrawArgumentLabel
        ' When a divisor was zero the point holds a clamped axis extreme rather than a real ratio,
        ' so the label text is replaced to say so.
        If e.Label.Point Is rsBoneLoss Then
            If SpinAge.Value = 0 Then
                e.Label.Text = "BL/Age = Infinity"
            End If
        ElseIf e.Label.Point Is rsBOP Then
            If SpinNumOfTeethAndImp.SpinEdit.Value = 0 Then
                e.Label.Text = "BOP% = NaN%"
            End If
        End If
    End Sub

    Private Sub RiskRadar_CustomDrawAxisLabel(ByVal sender As Object, ByVal e As Elvovex.Charts.CustomDrawAxisLabelEventArgs) Handles RiskRadar.CustomDrawAxisLabel
        ' Tick values 0 to 4 on the environment axis are shown as short codes instead of numbers.
        If e.Label.Point Is rsEnvirSmoke Then
            Dim val As Double = e.Label.Value

            If val = 0 Then
                e.Label.Text = "NS"
            ElseIf val = 1 Then
                e.Label.Text = "FS"
            ElseIf val = 2 Then
                e.Label.Text = "OS"
            ElseIf val = 3 Then
                e.Label.Text = "S"
            ElseIf val = 4 Then
                e.Label.Text = "HS"
            End If
        ElseIf e.Label.Point Is rsGen Then
            Dim val As Double = e.Label.Value

            If val = 0 Then
                e.Label.Text = "N"
            ElseIf val = 1 Then
                e.Label.Text = "Y"
            Else
                ' Ticks on the systemic axis other than 0 and 1 are suppressed, so only N and Y
                ' appear.
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub RiskRadar_DrawnAreaChanged(ByVal sender As Object, ByVal e As Elvovex.Charts.DrawnAreaChangedEventArgs) Handles RiskRadar.DrawnAreaChanged
        If ShouldHighlightControl() Then
            ' The shown value is the drawn surface divided by a factor built from the axis length,
            ' lo = length/50 and hip = lo·(1 + sin(radiant)), giving q = hip² − √lo/2.7. The
            ' quotient is divided by 100 and rounded to 4 places.
            Dim ylength As Double = e.AxisYLength
            Dim lo As Double = Math.Round(ylength / 50, 8)

            Dim hip As Double = lo + lo * Math.Sin(e.Radiant)
            Dim qRiza1 As Double = ((Math.Pow(hip, 2)) - Math.Sqrt(lo) / 2.7)

            Dim surfaceAreaOfTriangles = Math.Round(e.Surface / qRiza1, 8)

            lblPolygonSurface.Text = String.Format("Polygon surface: <b>{0:0.####}</b>", Math.Round(surfaceAreaOfTriangles / 100, 4))
        Else
            lblPolygonSurface.Text = "Polygon surface: N/A"
        End If
    End Sub

    ''' <summary>
    ''' True when the base says so or any input differs from its empty state: a nonzero spin value
    ''' or a selected radio index. Or evaluates every operand.
    ''' </summary>
    Public Overrides Function ShouldHighlightControl() As Boolean
        Return MyBase.ShouldHighlightControl() Or _
                                (SpinAge.Value <> 0) Or _
                                (SpinNumOfTeethAndImp.SpinEdit.Value <> 0) Or _
                                (RadioGroupNumSPerTooth.SelectedIndex > -1) Or _
                                (SpinNumOfBOP.SpinEdit.Value <> 0) Or _
                                (SpinPD.Value <> 0) Or _
                                (SpinMissingTeeth.Value <> 0) Or _
                                (SpinBoneLoss.Value <> 0) Or _
                                (RadioGen.SelectedIndex > -1) Or _
                                (RadioEnvirSmoke.SelectedIndex > -1)
    End Function

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' Column names are the control's Name plus a suffix, matching the parameter names in
        ' GetDataParameters. DBNull becomes Nothing so the editor shows as empty.
        SpinAge.EditValue = If(record.IsDBNull(record.GetOrdinal(Name + "_AGE")), Nothing, record(Name + "_AGE"))
        SpinNumOfTeethAndImp.SpinEdit.EditValue = If(record.IsDBNull(record.GetOrdinal(Name + "_NUM_OF_TEETH_IMP")), Nothing, record(Name + "_NUM_OF_TEETH_IMP"))
        SpinNumOfBOP.SpinEdit.EditValue = If(record.IsDBNull(record.GetOrdinal(Name + "_NUM_OF_BOP")), Nothing, record(Name + "_NUM_OF_BOP"))
        SpinPD.EditValue = If(record.IsDBNull(record.GetOrdinal(Name + "_PD")), Nothing, record(Name + "_PD"))
        SpinMissingTeeth.EditValue = If(record.IsDBNull(record.GetOrdinal(Name + "_MISSING_TEETH")), Nothing, record(Name + "_MISSING_TEETH"))
        SpinBoneLoss.EditValue = If(record.IsDBNull(record.GetOrdinal(Name + "_BONE_LOSS")), Nothing, record(Name + "_BONE_LOSS"))

        ' Radio values are converted to Integer before assignment, so they match the groups' item
        ' values.
        If Not record.IsDBNull(record.GetOrdinal(Name + "_NUM_SITES_P_TOOTH")) Then
            RadioGroupNumSPerTooth.EditValue = CInt(record(Name + "_NUM_SITES_P_TOOTH"))
        Else
            RadioGroupNumSPerTooth.EditValue = Nothing
        End If

        If Not record.IsDBNull(record.GetOrdinal(Name + "_SYS_GEN")) Then
            RadioGen.EditValue = CInt(record(Name + "_SYS_GEN"))
        Else
            RadioGen.EditValue = Nothing
        End If

        If Not record.IsDBNull(record.GetOrdinal(Name + "_ENVIR_SMOKE")) Then
            RadioEnvirSmoke.EditValue = CInt(record(Name + "_ENVIR_SMOKE"))
        Else
            RadioEnvirSmoke.EditValue = Nothing
        End If
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim innerResult As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        ' A zero spin value is sent as Nothing, so zero and empty are stored alike and read back
        ' alike by LoadData.
        Dim parameter As IDbDataParameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" + Name + "_AGE", If(SpinAge.Value = 0, Nothing, SpinAge.EditValue))
        innerResult.Add(parameter)

        parameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" + Name + "_NUM_OF_TEETH_IMP", If(SpinNumOfTeethAndImp.SpinEdit.Value = 0, Nothing, SpinNumOfTeethAndImp.SpinEdit.EditValue))
        innerResult.Add(parameter)

        parameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" + Name + "_NUM_OF_BOP", If(SpinNumOfBOP.SpinEdit.Value = 0, Nothing, SpinNumOfBOP.SpinEdit.EditValue))
        innerResult.Add(parameter)

        parameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" + Name + "_PD", If(SpinPD.Value = 0, Nothing, SpinPD.EditValue))
        innerResult.Add(parameter)

        parameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" + Name + "_MISSING_TEETH", If(SpinMissingTeeth.Value = 0, Nothing, SpinMissingTeeth.EditValue))
        innerResult.Add(parameter)

        parameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" + Name + "_BONE_LOSS", If(SpinBoneLoss.Value = 0, Nothing, SpinBoneLoss.EditValue))
        innerResult.Add(parameter)

        ' Radio values are passed through as they are, so a cleared group sends Nothing.
        parameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" + Name + "_NUM_SITES_P_TOOTH", RadioGroupNumSPerTooth.EditValue)
        innerResult.Add(parameter)

        parameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" + Name + "_SYS_GEN", RadioGen.EditValue)
        innerResult.Add(parameter)

        parameter = New FirebirdSql.Data.FirebirdClient.FbParameter("@" + Name + "_ENVIR_SMOKE", RadioEnvirSmoke.EditValue)
        innerResult.Add(parameter)

        Return innerResult
    End Function
End Class
