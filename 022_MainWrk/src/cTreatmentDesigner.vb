Option Explicit On

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports DataWrk

''' <summary>
''' Draws the odontogram on the patient form's canvas: the teeth of the chosen dentition
''' (permanent, mixed or primary), the hidden teeth crossed out, and the patient's treatments of the
''' selected category in the colours and brushes of their treatment works. A click on a tooth with
''' a treatment work selected raises PatientTreatmentAdd for the new treatment; hovering raises
''' MouseOverTooth. Where the tooth outlines of the Maps folder (maps.col) are loaded they are
''' drawn; otherwise each tooth is a box of five surfaces.
''' </summary>
Public Class cTreatmentDesigner

    Public Event PatientCharged()
    Public Event PatientTreatmentAdded()
    Public Event MouseOverTooth(ByVal strToothNumber As String)
    Public Event Err(ByVal err As modEnums.TreatDesignErr)
    Public Event PatientTreatmentAdd(ByRef PatientTreatment As cPatientTreatment, ByVal Tooth As cTooth)
    Public Event PatientTreatmentEpilogiEikonas(ByRef selectedImage As Image)

    ' Chart layout: 16 tooth cells a row, upper row above lower row.
    Private Const CELL_WIDTH As Integer = 50
    Private Const CELL_HEIGHT As Integer = 110
    Private Const MARGIN_TOP As Integer = 30
    Private Const ROW_GAP As Integer = 60
    Private Shared ReadOnly CanvasSize As New Size(16 * CELL_WIDTH, 2 * CELL_HEIGHT + ROW_GAP + 2 * MARGIN_TOP)
    Private Shared ReadOnly UpperRow() As Integer = {18, 17, 16, 15, 14, 13, 12, 11, 21, 22, 23, 24, 25, 26, 27, 28}
    Private Shared ReadOnly LowerRow() As Integer = {48, 47, 46, 45, 44, 43, 42, 41, 31, 32, 33, 34, 35, 36, 37, 38}

    Public rm As Resources.ResourceManager
    Public oDB As cData
    Public Asthenis As cAsthenis
    Public MapsPath As String
    Public CanvasFileName As String
    Public EpilegmenosFragmos As modEnums.Fragmos
    Public SelectedTreatmentCategory As modEnums.TreatmentCategory = modEnums.TreatmentCategory.OlesOiErgasies
    Public SelectedAltTreatDescription As String
    Public SelectedWork As cTreatmentWork
    Public ProvoliOdontiatrikwnPraksewn As modEnums.ProvoliOdontiatrikwnPraksewn
    Public PlanoPauseFlag As Boolean
    Public DoNotRecieveMouseLeave As Boolean
    Public PerioDesigner As New cPerioDesigner
    Public WholeColl As New cMapsCollection
    Public oSelectedWorkPathsColl As New cMapsCollection
    Public oDesignStyleCollection As New cTreatmentDesignStyleCollection
    Public HiddenTeethHash As New Dictionary(Of String, cPatientTreatment)
    Public NeogilaTeethHash As New Dictionary(Of String, cPatientTreatment)
    Public ImageWithWorks As Bitmap

    Private WithEvents mobjPictureBox As PictureBox
    Private mobjToothCollection As cToothCollection
    Private mobjBackground As Bitmap
    Private mobjWorksGraphics As Graphics
    Private mobjActiveTooth As New cTooth
    Private mobjTreatments As New cPatientTreatmentCollection
    Private mobjWorks As New Dictionary(Of String, cTreatmentWork)

    Public Sub New(ByVal rm As Resources.ResourceManager)
        Me.rm = rm
        If rm IsNot Nothing Then oDesignStyleCollection.LoadCollection(rm)
    End Sub

    Public Property PictureBox() As PictureBox
        Get
            Return mobjPictureBox
        End Get
        Set(ByVal value As PictureBox)
            mobjPictureBox = value
        End Set
    End Property

    Public Function GetActiveTooth() As cTooth
        Return mobjActiveTooth
    End Function

    Public Function IsToothHiden(ByVal ToothID As String) As Boolean
        Return ToothID IsNot Nothing AndAlso HiddenTeethHash.ContainsKey(ToothID)
    End Function

    Public Sub LoadToothCollection(ByVal ToothCollection As cToothCollection)
        mobjToothCollection = ToothCollection
    End Sub

    ''' <summary>
    ''' Loads the tooth outlines ("Whole" maps) when the Maps folder has them.
    ''' </summary>
    Public Sub LoadAllWhole()
        Try
            If MapsPath IsNot Nothing AndAlso IO.File.Exists(IO.Path.Combine(MapsPath, "maps.col")) Then
                BinLib.cShared.MapsPath = MapsPath
                BinLib.cShared.InitHash()
                WholeColl.LoadMapsInCollection("Whole", MapsPath)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The chart's background: the canvas picture (CanvasFileName with .png, .jpg or .bmp) where
    ''' there is one, otherwise a white sheet with the jaws' midline.
    ''' </summary>
    Public Sub CreateImageObjects()
        mobjBackground = New Bitmap(CanvasSize.Width, CanvasSize.Height)
        Using g As Graphics = Graphics.FromImage(mobjBackground)
            g.Clear(Color.White)
            Dim strFile As String = Nothing
            If CanvasFileName IsNot Nothing Then
                strFile = {".png", ".jpg", ".bmp"}.Select(Function(ext) CanvasFileName & ext).FirstOrDefault(Function(f) IO.File.Exists(f))
            End If
            If strFile IsNot Nothing Then
                Using img As Image = Image.FromFile(strFile)
                    g.DrawImage(img, New Rectangle(Point.Empty, CanvasSize))
                End Using
            Else
                g.DrawLine(Pens.LightGray, CanvasSize.Width \ 2, 0, CanvasSize.Width \ 2, CanvasSize.Height)
                g.DrawLine(Pens.LightGray, 0, CanvasSize.Height \ 2, CanvasSize.Width, CanvasSize.Height \ 2)
            End If
        End Using
    End Sub

    Public Sub CreateGraphics()
        If mobjBackground Is Nothing Then CreateImageObjects()
        ImageWithWorks = New Bitmap(mobjBackground)
        mobjWorksGraphics = Graphics.FromImage(ImageWithWorks)
        mobjWorksGraphics.SmoothingMode = SmoothingMode.AntiAlias
    End Sub

#Region " Geometry "
    ''' <summary>
    ''' The tooth shown at a chart position: the primary tooth in place of its permanent successor
    ''' where the dentition has it, the permanent one otherwise, or Nothing.
    ''' </summary>
    Private Function ToothAtPosition(ByVal intPermanent As Integer) As String
        Dim intPrimary As Integer = cTooth.GetNeogiloToothNumber(intPermanent)
        If intPrimary <> intPermanent AndAlso cTooth.ToothExistInFragmo(intPrimary.ToString, EpilegmenosFragmos, NeogilaTeethHash) Then Return intPrimary.ToString
        If cTooth.ToothExistInFragmo(intPermanent.ToString, EpilegmenosFragmos, NeogilaTeethHash) Then Return intPermanent.ToString
        Return Nothing
    End Function

    Private Iterator Function ShownTeeth() As IEnumerable(Of KeyValuePair(Of String, Rectangle))
        For intRow As Integer = 0 To 1
            Dim arrRow() As Integer = If(intRow = 0, UpperRow, LowerRow)
            For i As Integer = 0 To 15
                Dim strTooth As String = ToothAtPosition(arrRow(i))
                If strTooth Is Nothing Then Continue For
                Dim intHeight As Integer = If(cTooth.IsPrimary(CInt(strTooth)), CELL_HEIGHT * 3 \ 4, CELL_HEIGHT)
                Dim intTop As Integer = If(intRow = 0, MARGIN_TOP + CELL_HEIGHT - intHeight, MARGIN_TOP + CELL_HEIGHT + ROW_GAP)
                Yield New KeyValuePair(Of String, Rectangle)(strTooth, New Rectangle(i * CELL_WIDTH + 4, intTop, CELL_WIDTH - 8, intHeight))
            Next
        Next
    End Function

    Private Function ToothRectangle(ByVal strTooth As String) As Rectangle
        For Each objCell As KeyValuePair(Of String, Rectangle) In ShownTeeth()
            If objCell.Key = strTooth Then Return objCell.Value
        Next
        Return Rectangle.Empty
    End Function

    ''' <summary>
    ''' The crown square of a tooth (nearest the occlusal line) and its five surfaces: top, bottom,
    ''' left, right trapezoids and the centre square.
    ''' </summary>
    Private Function CrownSquare(ByVal rct As Rectangle, ByVal blnUpper As Boolean) As Rectangle
        Dim intSide As Integer = rct.Width
        Return New Rectangle(rct.X, If(blnUpper, rct.Bottom - intSide, rct.Y), intSide, intSide)
    End Function

    Private Function FacePolygon(ByVal sq As Rectangle, ByVal intFace As Integer) As Point()
        Dim q As Integer = sq.Width \ 4
        Dim inner As New Rectangle(sq.X + q, sq.Y + q, sq.Width - 2 * q, sq.Height - 2 * q)
        Select Case intFace
            Case 0 : Return {sq.Location, New Point(sq.Right, sq.Y), New Point(inner.Right, inner.Y), inner.Location}
            Case 1 : Return {New Point(sq.X, sq.Bottom), New Point(sq.Right, sq.Bottom), New Point(inner.Right, inner.Bottom), New Point(inner.X, inner.Bottom)}
            Case 2 : Return {sq.Location, New Point(sq.X, sq.Bottom), New Point(inner.X, inner.Bottom), inner.Location}
            Case 3 : Return {New Point(sq.Right, sq.Y), New Point(sq.Right, sq.Bottom), New Point(inner.Right, inner.Bottom), New Point(inner.Right, inner.Y)}
            Case Else : Return {inner.Location, New Point(inner.Right, inner.Y), New Point(inner.Right, inner.Bottom), New Point(inner.X, inner.Bottom)}
        End Select
    End Function

    Private Function ToothOutline(ByVal strTooth As String, ByVal rct As Rectangle) As GraphicsPath
        Dim intIndex As Integer = WholeColl.FindToothMapIndex(strTooth)
        If WholeColl.Count > 0 AndAlso WholeColl(intIndex).ToothNumber = strTooth Then
            Dim objPath As GraphicsPath = CType(WholeColl(intIndex).Path.Clone, GraphicsPath)
            Dim rctPath As RectangleF = objPath.GetBounds()
            If rctPath.Width > 0 AndAlso rctPath.Height > 0 Then
                Dim objMatrix As New Matrix()
                objMatrix.Translate(rct.X, rct.Y)
                objMatrix.Scale(rct.Width / rctPath.Width, rct.Height / rctPath.Height)
                objMatrix.Translate(-rctPath.X, -rctPath.Y)
                objPath.Transform(objMatrix)
                Return objPath
            End If
        End If
        Dim objBox As New GraphicsPath
        objBox.AddRectangle(rct)
        Return objBox
    End Function

    Private Function ToCanvas(ByVal x As Integer, ByVal y As Integer) As Point
        If mobjPictureBox Is Nothing OrElse mobjPictureBox.Image Is Nothing OrElse mobjPictureBox.SizeMode = PictureBoxSizeMode.Normal Then Return New Point(x, y)
        Dim dblScaleX As Double = mobjPictureBox.ClientSize.Width / CDbl(mobjPictureBox.Image.Width)
        Dim dblScaleY As Double = mobjPictureBox.ClientSize.Height / CDbl(mobjPictureBox.Image.Height)
        If mobjPictureBox.SizeMode = PictureBoxSizeMode.Zoom Then
            Dim dblScale As Double = Math.Min(dblScaleX, dblScaleY)
            Dim dblLeft As Double = (mobjPictureBox.ClientSize.Width - mobjPictureBox.Image.Width * dblScale) / 2
            Dim dblTop As Double = (mobjPictureBox.ClientSize.Height - mobjPictureBox.Image.Height * dblScale) / 2
            Return New Point(CInt((x - dblLeft) / dblScale), CInt((y - dblTop) / dblScale))
        End If
        Return New Point(CInt(x / dblScaleX), CInt(y / dblScaleY))
    End Function

    Private Function ToothAt(ByVal x As Integer, ByVal y As Integer) As String
        Dim pt As Point = ToCanvas(x, y)
        For Each objCell As KeyValuePair(Of String, Rectangle) In ShownTeeth()
            If objCell.Value.Contains(pt) Then Return objCell.Key
        Next
        Return Nothing
    End Function
#End Region

#Region " Drawing "
    ''' <summary>
    ''' Loads the patient's hidden and primary-tooth marks and the treatments of the selected
    ''' category, and draws the chart with them into ImageWithWorks, which the canvas then shows.
    ''' </summary>
    Public Sub DrawPatientTreatment()
        Try
            HiddenTeethHash.Clear()
            NeogilaTeethHash.Clear()
            mobjTreatments = New cPatientTreatmentCollection
            mobjTreatments.oDB = oDB
            If Asthenis IsNot Nothing AndAlso Not String.IsNullOrEmpty(Asthenis.ID) Then
                Dim objMarks As New cPatientTreatmentCollection
                objMarks.oDB = oDB
                objMarks.LoadPatientTreatmentsInCollectionDraw(Asthenis.ID, modEnums.TreatmentCategory.XwrisKatigoria)
                For Each objMark As cPatientTreatment In objMarks
                    If objMark.TreatmentWork = "50" Then HiddenTeethHash(objMark.ToothNumber) = objMark
                    If objMark.TreatmentWork = "51" Then NeogilaTeethHash(objMark.ToothNumber) = objMark
                Next
                mobjTreatments.LoadPatientTreatmentsInCollectionDraw(Asthenis.ID, SelectedTreatmentCategory)
            End If
            RedrawWorks()
            DrawActiveImage()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub RedrawWorks()
        If mobjWorksGraphics Is Nothing Then CreateGraphics()
        mobjWorksGraphics.DrawImage(mobjBackground, 0, 0)
        DrawTeeth(mobjWorksGraphics)
        For Each objTreatment As cPatientTreatment In mobjTreatments
            If objTreatment.TreatmentCategory = modEnums.TreatmentCategory.XwrisKatigoria Then Continue For
            If objTreatment.TreatmentCategory = modEnums.TreatmentCategory.Recommended AndAlso _
               If(objTreatment.AltTreatDescription, "") <> If(SelectedAltTreatDescription, "") Then Continue For
            Dim objWork As cTreatmentWork = GetWork(objTreatment.TreatmentWork)
            If objWork IsNot Nothing Then DrawTreatment(mobjWorksGraphics, objTreatment, objWork)
        Next
    End Sub

    Private Sub DrawTeeth(ByVal g As Graphics)
        Using fnt As New Font(FontFamily.GenericSansSerif, 9)
            For Each objCell As KeyValuePair(Of String, Rectangle) In ShownTeeth()
                Dim rct As Rectangle = objCell.Value
                Dim blnUpper As Boolean = rct.Y < CanvasSize.Height \ 2
                Using objPath As GraphicsPath = ToothOutline(objCell.Key, rct)
                    g.FillPath(Brushes.Ivory, objPath)
                    g.DrawPath(Pens.Gray, objPath)
                End Using
                Dim sq As Rectangle = CrownSquare(rct, blnUpper)
                For intFace As Integer = 0 To 4
                    g.DrawPolygon(Pens.Silver, FacePolygon(sq, intFace))
                Next
                g.DrawString(objCell.Key, fnt, Brushes.Black, rct.X + 8, If(blnUpper, rct.Y - 18, rct.Bottom + 4))
                If IsToothHiden(objCell.Key) Then
                    Using objPen As New Pen(Color.DimGray, 2)
                        g.DrawLine(objPen, rct.Location, New Point(rct.Right, rct.Bottom))
                        g.DrawLine(objPen, New Point(rct.Right, rct.Y), New Point(rct.X, rct.Bottom))
                    End Using
                End If
            Next
        End Using
    End Sub

    Private Function GetWork(ByVal strWorkID As String) As cTreatmentWork
        If String.IsNullOrEmpty(strWorkID) Then Return Nothing
        If Not mobjWorks.ContainsKey(strWorkID) Then
            Dim objWork As New cTreatmentWork(oDB)
            objWork.LipsiStixeiwn(strWorkID)
            mobjWorks(strWorkID) = If(String.IsNullOrEmpty(objWork.ID), Nothing, objWork)
        End If
        Return mobjWorks(strWorkID)
    End Function

    Private Shared Function ColorOf(ByVal strArgb As String, ByVal clrDefault As Color) As Color
        Dim intArgb As Integer
        If Integer.TryParse(strArgb, intArgb) AndAlso intArgb <> 0 Then Return Color.FromArgb(intArgb)
        Return clrDefault
    End Function

    ''' <summary>
    ''' One treatment in its work's colour for the category (existing, plan, other doctor): the
    ''' marked surfaces, or the whole tooth (each tooth of a bridge's range), an X for an
    ''' extraction, a line along the root for root, post and implant works.
    ''' </summary>
    Private Sub DrawTreatment(ByVal g As Graphics, ByVal objTreatment As cPatientTreatment, ByVal objWork As cTreatmentWork)
        Dim clrFill As Color
        Select Case objTreatment.TreatmentCategory
            Case modEnums.TreatmentCategory.Existing : clrFill = ColorOf(objWork.XrwmaYparxousa, Color.SteelBlue)
            Case modEnums.TreatmentCategory.Recommended : clrFill = ColorOf(objWork.XrwmaPlano, Color.IndianRed)
            Case Else : clrFill = ColorOf(objWork.XrwmaAllou, Color.SeaGreen)
        End Select
        Dim lstTeeth As New List(Of String)
        If objWork.EpilogiGefyras AndAlso mobjToothCollection IsNot Nothing AndAlso Val(objTreatment.GefyraApo) > 0 Then
            lstTeeth.AddRange(mobjToothCollection.GetToothRange(objTreatment, NeogilaTeethHash, EpilegmenosFragmos).Select(Function(i) i.ToString))
        End If
        If lstTeeth.Count = 0 Then lstTeeth.Add(objTreatment.ToothNumber)
        Dim intStyle As Integer = CInt(Val(objWork.DesignStyle))
        Dim blnFaces As Boolean = intStyle < oDesignStyleCollection.Count AndAlso oDesignStyleCollection(intStyle).ExeiPollesPlevres
        Dim arrFaces() As Boolean = {objTreatment.Panw, objTreatment.Katw, objTreatment.Aristera, objTreatment.Deksia, objTreatment.KentroA OrElse objTreatment.KentroD}
        Using objBrush As Brush = objWork.GetBrush(Color.FromArgb(200, clrFill), Color.White), objPen As New Pen(clrFill, 3)
            For Each strTooth As String In lstTeeth
                Dim rct As Rectangle = ToothRectangle(strTooth)
                If rct.IsEmpty Then Continue For
                Dim blnUpper As Boolean = rct.Y < CanvasSize.Height \ 2
                Dim sq As Rectangle = CrownSquare(rct, blnUpper)
                Select Case intStyle
                    Case 4
                        g.DrawLine(objPen, rct.Location, New Point(rct.Right, rct.Bottom))
                        g.DrawLine(objPen, New Point(rct.Right, rct.Y), New Point(rct.X, rct.Bottom))
                    Case 5, 6, 7, 11
                        Dim x As Integer = rct.X + rct.Width \ 2
                        g.DrawLine(objPen, x, If(blnUpper, rct.Y + 4, sq.Bottom), x, If(blnUpper, sq.Y, rct.Bottom - 4))
                    Case Else
                        If blnFaces AndAlso arrFaces.Any(Function(b) b) Then
                            For intFace As Integer = 0 To 4
                                If arrFaces(intFace) Then g.FillPolygon(objBrush, FacePolygon(sq, intFace))
                            Next
                        Else
                            g.FillRectangle(objBrush, sq)
                            If objWork.Perigramma Then g.DrawRectangle(objPen, sq)
                        End If
                End Select
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The chart with the works and the active tooth framed, shown in the PictureBox.
    ''' </summary>
    Public Sub DrawActiveImage()
        If ImageWithWorks Is Nothing Then CreateGraphics()
        Dim objImage As New Bitmap(ImageWithWorks)
        Dim rct As Rectangle = If(mobjActiveTooth.ToothID Is Nothing, Rectangle.Empty, ToothRectangle(mobjActiveTooth.ToothID))
        If Not rct.IsEmpty Then
            Using g As Graphics = Graphics.FromImage(objImage), objPen As New Pen(If(PlanoPauseFlag, Color.Red, Color.Orange), 2)
                g.DrawRectangle(objPen, Rectangle.Inflate(rct, 2, 2))
            End Using
        End If
        If mobjPictureBox IsNot Nothing Then
            Dim objOld As Image = mobjPictureBox.Image
            mobjPictureBox.Image = objImage
            If objOld IsNot Nothing AndAlso objOld IsNot ImageWithWorks Then objOld.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' A preview of the selected work on one tooth, in the selected category's colour, drawn
    ''' alone and enlarged to fit the PictureBox (the treatment work screen's three previews).
    ''' </summary>
    Public Sub DrawWhole(ByVal ToothID As String, ByVal blnActive As Boolean)
        If SelectedWork Is Nothing OrElse mobjPictureBox Is Nothing Then Exit Sub
        Dim objTreatment As New cPatientTreatment With {.ToothNumber = ToothID, .TreatmentCategory = SelectedTreatmentCategory,
                                                         .KentroA = True, .AltTreatDescription = SelectedAltTreatDescription}
        Dim rct As Rectangle = ToothRectangle(ToothID)
        If rct.IsEmpty Then Exit Sub
        Dim sngScale As Single = Math.Min(mobjPictureBox.Width / CSng(rct.Width + 10), mobjPictureBox.Height / CSng(rct.Height + 10))
        Dim objImage As New Bitmap(CInt((rct.Width + 10) * sngScale), CInt((rct.Height + 10) * sngScale))
        Using g As Graphics = Graphics.FromImage(objImage)
            g.Clear(Color.White)
            g.ScaleTransform(sngScale, sngScale)
            g.TranslateTransform(-rct.X + 5, -rct.Y + 5)
            Using objPath As GraphicsPath = ToothOutline(ToothID, rct)
                g.FillPath(Brushes.Ivory, objPath)
                g.DrawPath(If(blnActive, Pens.Orange, Pens.Gray), objPath)
            End Using
            DrawTreatment(g, objTreatment, SelectedWork)
        End Using
        mobjPictureBox.Image = objImage
    End Sub

    ''' <summary>
    ''' Fits the chart to its container: Normal keeps the chart's own size, ToCallerSize stretches
    ''' it to the given size, the others zoom it into the given size keeping its proportions.
    ''' </summary>
    Public Sub ScalePictureBox(ByVal intWidth As Integer, ByVal intHeight As Integer, ByVal enStyle As modEnums.TreatmentPlanContainerStyle)
        If mobjPictureBox Is Nothing Then Exit Sub
        Select Case enStyle
            Case modEnums.TreatmentPlanContainerStyle.Normal
                mobjPictureBox.SizeMode = PictureBoxSizeMode.Normal
                If mobjPictureBox.Image IsNot Nothing Then mobjPictureBox.Size = mobjPictureBox.Image.Size
            Case modEnums.TreatmentPlanContainerStyle.ToCallerSize
                mobjPictureBox.SizeMode = PictureBoxSizeMode.StretchImage
                mobjPictureBox.Size = New Size(intWidth, intHeight)
            Case Else
                mobjPictureBox.SizeMode = PictureBoxSizeMode.Zoom
                mobjPictureBox.Size = New Size(intWidth, intHeight)
        End Select
    End Sub
#End Region

#Region " Mouse "
    Public Sub MouseMove(ByVal x As Integer, ByVal y As Integer, ByVal blnForce As Boolean)
        If PlanoPauseFlag AndAlso Not blnForce Then Exit Sub
        Dim strTooth As String = ToothAt(x, y)
        If strTooth = mobjActiveTooth.ToothID Then Exit Sub
        mobjActiveTooth = If(strTooth Is Nothing OrElse mobjToothCollection Is Nothing, New cTooth With {.ToothID = strTooth, .ToothNumber = strTooth},
                             mobjToothCollection(CInt(strTooth)))
        DrawActiveImage()
        If strTooth IsNot Nothing Then RaiseEvent MouseOverTooth(strTooth)
    End Sub

    Public Sub MouseLeave()
        If PlanoPauseFlag Then Exit Sub
        mobjActiveTooth = New cTooth
        DrawActiveImage()
    End Sub

    ''' <summary>
    ''' Freezes the chart on the tooth under the point, or releases it when already frozen.
    ''' </summary>
    Public Sub MouseRightClick(ByVal x As Integer, ByVal y As Integer)
        If PlanoPauseFlag Then
            PlanoPauseFlag = False
            DoNotRecieveMouseLeave = False
            MouseMove(x, y, True)
        Else
            MouseMove(x, y, True)
            PlanoPauseFlag = mobjActiveTooth.ToothID IsNot Nothing
            DoNotRecieveMouseLeave = PlanoPauseFlag
        End If
        DrawActiveImage()
    End Sub

    ''' <summary>
    ''' A left click on a tooth adds the selected work there as a new treatment of the selected
    ''' category: the caller completes and saves it in PatientTreatmentAdd; the chart is then
    ''' redrawn and PatientTreatmentAdded (and PatientCharged for a charged existing treatment)
    ''' follow.
    ''' </summary>
    Private Sub mobjPictureBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mobjPictureBox.MouseClick
        Try
            If e.Button <> MouseButtons.Left Then Exit Sub
            Dim strTooth As String = ToothAt(e.X, e.Y)
            If strTooth Is Nothing OrElse Asthenis Is Nothing Then Exit Sub
            If SelectedWork Is Nothing OrElse IsToothHiden(strTooth) OrElse SelectedTreatmentCategory > modEnums.TreatmentCategory.Others _
               OrElse SelectedTreatmentCategory < modEnums.TreatmentCategory.Existing Then
                RaiseEvent Err(modEnums.TreatDesignErr.CantAddTreatment)
                Exit Sub
            End If
            Dim objTreatment As New cPatientTreatment With {.oDB = oDB, .PatientID = Asthenis.ID, .ToothNumber = strTooth,
                .TreatmentWork = SelectedWork.ID, .TreatmentCategory = SelectedTreatmentCategory, .DateAdded = Now,
                .Price = SelectedWork.Price, .AutoXrewsiAstheni = SelectedWork.AutoXrewsiAstheni, .GefyraApo = strTooth, .GefyraEws = strTooth,
                .AltTreatDescription = If(SelectedTreatmentCategory = modEnums.TreatmentCategory.Recommended, SelectedAltTreatDescription, Nothing)}
            If SelectedWork.ErgasiaFragmou Then objTreatment.PerioxiFragmou = cMapsCollection.GetPerioxiFragmou(strTooth)
            If SelectedWork.exeiImage Then
                Dim objImage As Image = Nothing
                RaiseEvent PatientTreatmentEpilogiEikonas(objImage)
                objTreatment.Photo = objImage
            End If
            Dim objTooth As cTooth = If(mobjToothCollection Is Nothing, New cTooth With {.ToothID = strTooth, .ToothNumber = strTooth}, mobjToothCollection(CInt(strTooth)))
            RaiseEvent PatientTreatmentAdd(objTreatment, objTooth)
            DrawPatientTreatment()
            DrawActiveImage()
            RaiseEvent PatientTreatmentAdded()
            If objTreatment.TreatmentCategory = modEnums.TreatmentCategory.Realized AndAlso objTreatment.AutoXrewsiAstheni Then RaiseEvent PatientCharged()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

End Class
