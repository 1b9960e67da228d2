''' <summary>
''' Fixed set of fill patterns offered for drawing treatments, each with a preview image.
''' </summary>
Public Class cTreatmentWorkBrushCollection
    Inherits CollectionBase

    ''' <summary>
    ''' Accepts any entry, including one whose ID is already in the list.
    ''' </summary>
    Public Sub Add(ByVal oTreatmentBrush As cTreatmentWorkBrush)
        ' CollectionBase's list stores the reference exactly as given and rejects Nothing with an
        ' ArgumentNullException before storing anything. The index that List.Add returns is
        ' discarded, so the caller has to use Count - 1 to find the new entry.
        Me.List.Add(oTreatmentBrush)
    End Sub

    ''' <summary>
    ''' Zero-based index; an index outside 0 to Count - 1 throws from the underlying list.
    ''' </summary>
    Default Public Property Item(ByVal iIndex As Integer) As cTreatmentWorkBrush
        Get
            ' List.Item returns Object, and the Return converts it to cTreatmentWorkBrush at run
            ' time. Entries stored through Add or this setter are already of that type, so the
            ' conversion succeeds for them. After LoadCollection, Item(0) is Solid and Item(53) is
            ' ZigZag.
            Return Me.List.Item(iIndex)
        End Get
        Set(ByVal value As cTreatmentWorkBrush)
            ' Replaces the entry in one slot without changing Count or moving any other entry.
            ' CollectionBase rejects Nothing here too. No duplicate check is made, so the same
            ' instance can sit at two indexes. A later LoadCollection call discards a replacement
            ' along with every other entry.
            Me.List.Item(iIndex) = value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the whole list. Each HatchBrush here gets white as its foreground and dark gray as
    ''' its background, so pattern lines appear white on gray. The Solid entry is plain dark gray.
    ''' </summary>
    Public Sub LoadCollection()
        ' One variable is reused for every entry, and the list keeps the reference that was just
        ' added. So each block must begin with New. Setting Description or ID again without a
        ' fresh instance would change the entry already in the list and then add that same object
        ' a second time.
        Dim clsWorkBrush As cTreatmentWorkBrush
        ' Previews are rendered as each entry is added, so changing either color affects only
        ' entries created after the change.
        Dim MaIntensive As System.Drawing.Color = System.Drawing.Color.DarkGray
        ' This color is always the middle argument of the HatchBrush constructor, which takes
        ' style, then foreground, then background. Swapping it with MaIntensive in any block would
        ' invert that one preview while the others stayed as they are.
        Dim clrWorkBrushSurface As System.Drawing.Color = Color.White


        ' Clearing first keeps a second call from appending a second copy of every entry.
        Me.List.Clear()

        ' Solid is the only entry not built from a HatchStyle.
        clsWorkBrush = New cTreatmentWorkBrush()
        ' Each block sets Description, ID and the brush style separately, and nothing checks that
        ' they name the same pattern. Editing a block therefore means changing all three together.
        clsWorkBrush.Description = "Solid"
        ' ID carries the TreatmentBrush value for the pattern, while the list index comes only
        ' from the order of the Add calls. Item(i) therefore cannot be assumed to hold an entry
        ' whose ID is i.
        clsWorkBrush.ID = TreatmentBrush.Solid
        ' A SolidBrush built from MaIntensive alone, so this preview is a single flat color,
        ' unlike the two-tone hatch previews that follow.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.SolidBrush(MaIntensive))
        ' List position follows the order of these Add calls; nothing sorts the entries
        ' afterwards.
        Me.Add(clsWorkBrush)

        ' After Solid, the entries run alphabetically by Description, which puts BackwardDiagonal
        ' at index 1. Inserting a block in the middle shifts every later entry up by one. Any code
        ' that stores list positions rather than IDs would then point at a different pattern.
        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "BackwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.BackwardDiagonal
        ' In every hatch block the HatchStyle has the same member name as the TreatmentBrush ID.
        ' The LargeGrid block is the one exception.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.BackwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DarkDownwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.DarkDownwardDiagonal
        ' DarkDownwardDiagonal is index 2. The Dark, Dashed, Light and Wide diagonal variants
        ' below each pass their own HatchStyle; none reuses the one here.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DarkDownwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DarkHorizontal"
        clsWorkBrush.ID = TreatmentBrush.DarkHorizontal
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DarkHorizontal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DarkUpwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.DarkUpwardDiagonal
        ' DarkUpwardDiagonal lands at index 4, between DarkHorizontal at 3 and DarkVertical at 5.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DarkUpwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DarkVertical"
        clsWorkBrush.ID = TreatmentBrush.DarkVertical
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DarkVertical, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DashedDownwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.DashedDownwardDiagonal
        ' The four Dashed entries take indexes 6 to 9, in the order DownwardDiagonal, Horizontal,
        ' UpwardDiagonal, Vertical.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DashedDownwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DashedHorizontal"
        clsWorkBrush.ID = TreatmentBrush.DashedHorizontal
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DashedHorizontal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DashedUpwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.DashedUpwardDiagonal
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DashedUpwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DashedVertical"
        clsWorkBrush.ID = TreatmentBrush.DashedVertical
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DashedVertical, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DiagonalBrick"
        clsWorkBrush.ID = TreatmentBrush.DiagonalBrick
        ' DiagonalBrick is index 10, and HorizontalBrick follows later at index 17. Both use the
        ' same two colors.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DiagonalBrick, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        ' DiagonalCross is a different HatchStyle from the Cross value passed in the LargeGrid
        ' block further down, so these two previews differ even though both names suggest crossing
        ' lines.
        clsWorkBrush.Description = "DiagonalCross"
        clsWorkBrush.ID = TreatmentBrush.DiagonalCross
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DiagonalCross, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Divot"
        clsWorkBrush.ID = TreatmentBrush.Divot
        ' Divot sits at index 12, ahead of the two Dotted entries at 13 and 14.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Divot, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DottedDiamond"
        clsWorkBrush.ID = TreatmentBrush.DottedDiamond
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DottedDiamond, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "DottedGrid"
        clsWorkBrush.ID = TreatmentBrush.DottedGrid
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.DottedGrid, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "ForwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.ForwardDiagonal
        ' ForwardDiagonal is index 15 and BackwardDiagonal is index 1. The alphabetical order
        ' separates this pair of mirror patterns.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.ForwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Horizontal"
        clsWorkBrush.ID = TreatmentBrush.Horizontal
        ' Plain Horizontal is index 16, and plain Vertical is index 48. The Narrow, Light, Dark
        ' and Dashed variants of each are separate entries elsewhere in the list.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Horizontal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "HorizontalBrick"
        clsWorkBrush.ID = TreatmentBrush.HorizontalBrick
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.HorizontalBrick, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "LargeCheckerBoard"
        clsWorkBrush.ID = TreatmentBrush.LargeCheckerBoard
        ' The two checkerboards are far apart in the list: LargeCheckerBoard is index 18 and
        ' SmallCheckerBoard is index 42.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.LargeCheckerBoard, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "LargeConfetti"
        clsWorkBrush.ID = TreatmentBrush.LargeConfetti
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.LargeConfetti, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "LargeGrid"
        ' The ID and Description keep the LargeGrid name, so a search of this file for
        ' HatchStyle.LargeGrid finds nothing even though the pattern is offered.
        clsWorkBrush.ID = TreatmentBrush.LargeGrid
        ' HatchStyle.Cross has the same value as HatchStyle.LargeGrid, so this preview shows the
        ' large grid pattern.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Cross, clrWorkBrushSurface, MaIntensive))
        ' LargeGrid becomes index 20. SmallGrid, at index 44, is built from its own matching
        ' HatchStyle.
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "LightDownwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.LightDownwardDiagonal
        ' The four Light entries take indexes 21 to 24, in the same DownwardDiagonal, Horizontal,
        ' UpwardDiagonal, Vertical order used for the Dashed group.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.LightDownwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "LightHorizontal"
        clsWorkBrush.ID = TreatmentBrush.LightHorizontal
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.LightHorizontal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "LightUpwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.LightUpwardDiagonal
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.LightUpwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "LightVertical"
        clsWorkBrush.ID = TreatmentBrush.LightVertical
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.LightVertical, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "NarrowHorizontal"
        clsWorkBrush.ID = TreatmentBrush.NarrowHorizontal
        ' NarrowHorizontal and NarrowVertical are indexes 25 and 26, directly before
        ' OutlinedDiamond at 27.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.NarrowHorizontal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "NarrowVertical"
        clsWorkBrush.ID = TreatmentBrush.NarrowVertical
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.NarrowVertical, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "OutlinedDiamond"
        clsWorkBrush.ID = TreatmentBrush.OutlinedDiamond
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.OutlinedDiamond, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        ' From here on the Percent entries show padded text such as "Percent (05%)" rather than
        ' the member name, so their Description cannot be matched back to a TreatmentBrush name.
        clsWorkBrush.Description = "Percent (05%)"
        ' Percent05 draws about 5 percent of the pixels in the white foreground, so its preview
        ' looks almost solid dark gray. As the number rises toward Percent90, the preview turns
        ' mostly white.
        clsWorkBrush.ID = TreatmentBrush.Percent05
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent05, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        ' The zero in "05" keeps the percent entries in numeric order if a caller sorts by
        ' Description as text. Without it, "Percent (5%)" would sort after "Percent (10%)" because
        ' the character 5 comes after 1.
        clsWorkBrush.Description = "Percent (10%)"
        clsWorkBrush.ID = TreatmentBrush.Percent10
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent10, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (20%)"
        clsWorkBrush.ID = TreatmentBrush.Percent20
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent20, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (25%)"
        clsWorkBrush.ID = TreatmentBrush.Percent25
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent25, clrWorkBrushSurface, MaIntensive))
        ' Percent25 and Percent75 sit among the tens in Add order. The full run is 05, 10, 20, 25,
        ' 30, 40, 50, 60, 70, 75, 80, 90, which is twelve entries at indexes 28 to 39.
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (30%)"
        clsWorkBrush.ID = TreatmentBrush.Percent30
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent30, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (40%)"
        clsWorkBrush.ID = TreatmentBrush.Percent40
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent40, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (50%)"
        clsWorkBrush.ID = TreatmentBrush.Percent50
        ' Percent50 is index 34. At an even split, the preview shows white and dark gray in
        ' roughly equal amounts.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent50, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (60%)"
        clsWorkBrush.ID = TreatmentBrush.Percent60
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent60, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (70%)"
        clsWorkBrush.ID = TreatmentBrush.Percent70
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent70, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (75%)"
        clsWorkBrush.ID = TreatmentBrush.Percent75
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent75, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (80%)"
        clsWorkBrush.ID = TreatmentBrush.Percent80
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent80, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Percent (90%)"
        clsWorkBrush.ID = TreatmentBrush.Percent90
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent90, clrWorkBrushSurface, MaIntensive))
        ' Percent90 is the last of the padded descriptions. Every entry after it goes back to
        ' using the plain member name as its text.
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Plaid"
        clsWorkBrush.ID = TreatmentBrush.Plaid
        ' Plaid is index 40, immediately after the percent run ends.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Plaid, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Shingle"
        clsWorkBrush.ID = TreatmentBrush.Shingle
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Shingle, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "SmallCheckerBoard"
        clsWorkBrush.ID = TreatmentBrush.SmallCheckerBoard
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.SmallCheckerBoard, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "SmallConfetti"
        clsWorkBrush.ID = TreatmentBrush.SmallConfetti
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.SmallConfetti, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "SmallGrid"
        clsWorkBrush.ID = TreatmentBrush.SmallGrid
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.SmallGrid, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "SolidDiamond"
        clsWorkBrush.ID = TreatmentBrush.SolidDiamond
        ' SolidDiamond is a hatch pattern, unlike the Solid entry at index 0. A prefix match on
        ' "Solid" against Description finds both entries.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.SolidDiamond, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Sphere"
        clsWorkBrush.ID = TreatmentBrush.Sphere
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Sphere, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Trellis"
        clsWorkBrush.ID = TreatmentBrush.Trellis
        ' Trellis is index 47. Vertical, Wave and Weave follow at 48, 49 and 50.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Trellis, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Vertical"
        clsWorkBrush.ID = TreatmentBrush.Vertical
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Vertical, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Wave"
        clsWorkBrush.ID = TreatmentBrush.Wave
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Wave, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "Weave"
        clsWorkBrush.ID = TreatmentBrush.Weave
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Weave, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "WideDownwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.WideDownwardDiagonal
        ' The two Wide diagonals are indexes 51 and 52. Like every hatch entry, they take the same
        ' white-on-dark-gray pair.
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.WideDownwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "WideUpwardDiagonal"
        clsWorkBrush.ID = TreatmentBrush.WideUpwardDiagonal
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.WideUpwardDiagonal, clrWorkBrushSurface, MaIntensive))
        Me.Add(clsWorkBrush)

        clsWorkBrush = New cTreatmentWorkBrush()
        clsWorkBrush.Description = "ZigZag"
        clsWorkBrush.ID = TreatmentBrush.ZigZag
        clsWorkBrush.LoadSampleBrush(New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.ZigZag, clrWorkBrushSurface, MaIntensive))
        ' ZigZag is the last Add, so a completed LoadCollection leaves Count at 54: Solid plus 53
        ' hatch entries. If a brush constructor or LoadSampleBrush throws partway through, the
        ' Clear has already run. The list then holds only the entries added before the failure.
        Me.Add(clsWorkBrush)


    End Sub


End Class
