' Turns stored .map shape data into a GraphicsPath for a tooth and keeps it in Path along with the
' tooth's identifier. Each loader builds a file name from a folder, a title, "@" and the tooth
' (plus a face code in the cTooth overloads). It then obtains a
' BinLib.cRectanglesAndCurvesCollection for that name and passes it to BinLib.cRectCurvToPath.
' FillMe and GetPath obtain the collection through BinLib.cSerialize.DeserializeRectCurv, and the
' FillMeMEMORY overloads obtain it through BinLib.cShared.GetRectCurveColl. GetPath returns its
' path instead of storing it and takes the folder from MapsPath; the other methods take the folder
' or full name as arguments.
Imports System.Drawing.Drawing2D

Public Class cMap
    Private mstrToothNumber As String
    ''' <summary>
    ''' Starts as an empty GraphicsPath, so Path is not Nothing before any fill. Each successful
    ''' fill replaces this object rather than adding figures to it.
    ''' </summary>
    Private moPath As New System.Drawing.Drawing2D.GraphicsPath
    ''' <summary>
    ''' Folder prefix read only by GetPath. The overloads that take a MapsPath argument use that
    ''' argument instead and leave this value untouched.
    ''' </summary>
    Private mstrMapsPath As String

    Public Property MapsPath() As String
        Get
            Return mstrMapsPath
        End Get
        Set(ByVal value As String)
            mstrMapsPath = value
        End Set
    End Property

    Public Property ToothNumber() As String
        Get
            Return mstrToothNumber
        End Get
        Set(ByVal Value As String)
            mstrToothNumber = Value
        End Set
    End Property

    Public Property Path() As System.Drawing.Drawing2D.GraphicsPath
        Get
            Return moPath
        End Get
        Set(ByVal Value As System.Drawing.Drawing2D.GraphicsPath)
            moPath = Value
        End Set
    End Property

    Public Function GetPath(ByVal ToothNumber As String, ByVal FileTitle As String) As GraphicsPath
        Dim oRectCurvCol As New BinLib.cRectanglesAndCurvesCollection
        Dim sFileName As String
        Dim oSerialize As New BinLib.cSerialize
        Dim oRectCurvToPath As New BinLib.cRectCurvToPath
        Try
            sFileName = MapsPath & FileTitle & "@" & ToothNumber & ".map"

            oRectCurvCol = oSerialize.DeserializeRectCurv(sFileName)
            GetPath = oRectCurvToPath.GetPathFromRectCurv(oRectCurvCol)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Loads from a complete file name supplied by the caller; no folder, title or "@" joining
    ''' happens here.
    ''' </summary>
    Public Sub FillMe(ByVal ToothNumber As String, ByVal FileName As String)
        Dim oRectCurvCol As New BinLib.cRectanglesAndCurvesCollection
        Dim oSerialize As New BinLib.cSerialize
        Dim oRectCurvToPath As New BinLib.cRectCurvToPath
        Try

            ' Path is assigned only after both the load and the conversion return, so a failure in
            ' either leaves the previous Path and ToothNumber in place.
            oRectCurvCol = oSerialize.DeserializeRectCurv(FileName)
            Path = oRectCurvToPath.GetPathFromRectCurv(oRectCurvCol)
            ' Me is required because the parameter of the same name hides the property. Without
            ' it, the parameter would be assigned to itself and the stored ToothNumber would not
            ' change.
            Me.ToothNumber = ToothNumber
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Works like the two-argument FillMe, but the collection comes from
    ''' BinLib.cShared.GetRectCurveColl, keyed by the given file name, instead of from
    ''' BinLib.cSerialize.
    ''' </summary>
    Public Sub FillMeMEMORY(ByVal ToothNumber As String, ByVal FileName As String)
        Dim oRectCurvCol As New BinLib.cRectanglesAndCurvesCollection
        Dim oRectCurvToPath As New BinLib.cRectCurvToPath
        Try
            oRectCurvCol = BinLib.cShared.GetRectCurveColl(FileName)
            Path = oRectCurvToPath.GetPathFromRectCurv(oRectCurvCol)
            Me.ToothNumber = ToothNumber
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Inside this method MapsPath means the parameter, which hides the property, so the stored
    ''' MapsPath is neither read nor changed.
    ''' </summary>
    Public Sub FillMe(ByVal ToothNumber As String, ByVal FileTitle As String, ByVal MapsPath As String)
        Dim oRectCurvCol As New BinLib.cRectanglesAndCurvesCollection
        Dim sFileName As String
        Dim oSerialize As New BinLib.cSerialize
        Dim oRectCurvToPath As New BinLib.cRectCurvToPath
        Try
            ' Same layout as GetPath: folder, title, "@", tooth, ".map", with the folder needing
            ' its trailing separator.
            sFileName = MapsPath & FileTitle & "@" & ToothNumber & ".map"

            oRectCurvCol = oSerialize.DeserializeRectCurv(sFileName)
            Path = oRectCurvToPath.GetPathFromRectCurv(oRectCurvCol)
            Me.ToothNumber = ToothNumber
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Combines the folder-and-title naming of the three-argument FillMe with the BinLib.cShared
    ''' lookup used by FillMeMEMORY.
    ''' </summary>
    Public Sub FillMeMEMORY(ByVal ToothNumber As String, ByVal FileTitle As String, ByVal MapsPath As String)
        Dim oRectCurvCol As New BinLib.cRectanglesAndCurvesCollection
        Dim sFileName As String
        Dim oRectCurvToPath As New BinLib.cRectCurvToPath
        Try
            sFileName = MapsPath & FileTitle & "@" & ToothNumber & ".map"

            oRectCurvCol = BinLib.cShared.GetRectCurveColl(sFileName)
            Path = oRectCurvToPath.GetPathFromRectCurv(oRectCurvCol)
            Me.ToothNumber = ToothNumber
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds one path from several face files of a single tooth. Which files are read depends on
    ''' the ToothFaces flags and, for the Panw and Katw groups, on Tooth.toothFace. Each name is
    ''' folder, title, "@", Tooth.ToothID, "@", a code from cShared.FaceFileTitles and ".map". All
    ''' selected collections go to GetPathFromRectCurvArray in the order they were added.
    ''' </summary>
    Public Sub FillMe(ByVal Tooth As cTooth, ByVal FileTitle As String, ByVal MapsPath As String, ByVal ToothFaces As cToothFaces)
        Dim Start As DateTime = DateTime.Now
        Dim oRectCurvCol1 As New BinLib.cRectanglesAndCurvesCollection
        Dim oRectCurvCol2 As New BinLib.cRectanglesAndCurvesCollection
        Dim sFileName As String
        Dim oSerialize As New BinLib.cSerialize
        Dim oRectCurvToPath As New BinLib.cRectCurvToPath
        ' Grows by one element for every file read. It is still Nothing when no flag selects a
        ' file, and it is passed on in that state.
        Dim oRectCurvColArray() As BinLib.cRectanglesAndCurvesCollection
        ' Serves both as the number of collections read so far and as the index of the next free
        ' slot.
        Dim iCount As Integer = 0
        Try
            ' Files in the Panw group use the Par prefix; the Katw group below uses Glws with the
            ' same face suffixes.
            If ToothFaces.Panw = True Then
                ' For FaceMas, each of Afxenika, Vothriou and Epifaneias that is set adds its own
                ' file, so this group can contribute up to three entries.
                If Tooth.toothFace = modEnums.toothFace.FaceMas Then
                    If ToothFaces.Afxenika = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Afxenika & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ' ReDim Preserve to upper bound iCount keeps the earlier entries and makes
                        ' room for exactly one more. With iCount 2, the array gets indices 0 to 2
                        ' and the new collection lands at 2.
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                    If ToothFaces.Vothriou = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Vothriou & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                    If ToothFaces.Epifaneias = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Epifaneias & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                End If
                ' For FaceKopt, exactly one file is read whenever Panw is set: Epifaneias if that
                ' flag is set, otherwise Afxenika, even when the Afxenika flag is False. A
                ' toothFace other than FaceMas or FaceKopt adds nothing from this group.
                If Tooth.toothFace = modEnums.toothFace.FaceKopt Then
                    If ToothFaces.Epifaneias = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Epifaneias & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    Else
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Afxenika & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                End If
            End If

            ' Checked independently of Panw. With both set, FaceMas and only Afxenika, the array
            ' gets Par+Afxenika at 0 and then Glws+Afxenika at 1.
            If ToothFaces.Katw = True Then
                If Tooth.toothFace = modEnums.toothFace.FaceMas Then
                    If ToothFaces.Afxenika = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Afxenika & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                    ' Here Epifaneias is added before Vothriou, the reverse of the Panw group,
                    ' which changes the order of the collections handed to the converter.
                    If ToothFaces.Epifaneias = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Epifaneias & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                    If ToothFaces.Vothriou = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Vothriou & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                End If
                ' Same FaceKopt rule as the Panw group, with the Glws prefix: one file, falling
                ' back to Afxenika when Epifaneias is not set.
                If Tooth.toothFace = modEnums.toothFace.FaceKopt Then
                    If ToothFaces.Epifaneias = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Epifaneias & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    Else
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Afxenika & ".map"
                        oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                End If
            End If

            ' The Aristera, Deksia, KentroA and KentroD files use a single face code with no Par
            ' or Glws prefix and are read for any toothFace. Example: FaceKopt, Panw True,
            ' Epifaneias False and Aristera True yield two entries, Par+Afxenika at 0 and Apw at
            ' 1.
            If ToothFaces.Aristera = True Then
                sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Apw & ".map"
                oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                ReDim Preserve oRectCurvColArray(iCount)
                oRectCurvColArray(iCount) = oRectCurvCol2
                iCount = iCount + 1
            End If
            If ToothFaces.Deksia = True Then
                sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Egys & ".map"
                oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                ReDim Preserve oRectCurvColArray(iCount)
                oRectCurvColArray(iCount) = oRectCurvCol2
                iCount = iCount + 1
            End If

            ' The two centre flags are appended last, KentroA before KentroD, after every surface
            ' and side file.
            If ToothFaces.KentroA = True Then
                sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.MasA & ".map"
                oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                ReDim Preserve oRectCurvColArray(iCount)
                oRectCurvColArray(iCount) = oRectCurvCol2
                iCount = iCount + 1
            End If
            If ToothFaces.KentroD = True Then
                sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.MasD & ".map"
                oRectCurvCol2 = oSerialize.DeserializeRectCurv(sFileName)
                ReDim Preserve oRectCurvColArray(iCount)
                oRectCurvColArray(iCount) = oRectCurvCol2
                iCount = iCount + 1
            End If

            ' Reached only after every selected file has loaded. An earlier exception skips this
            ' line and leaves Path and ToothNumber as they were.
            Path = oRectCurvToPath.GetPathFromRectCurvArray(oRectCurvColArray)
            ' No parameter hides the property here, so this assigns the ToothNumber property
            ' directly.
            ToothNumber = Tooth.ToothID
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same selection rules, prefixes, order and array growth as the cTooth FillMe
    ''' overload. Only the source differs: each collection is fetched from
    ''' BinLib.cShared.GetRectCurveColl by the built file name.
    ''' </summary>
    Public Sub FillMeMEMORY(ByVal Tooth As cTooth, ByVal FileTitle As String, ByVal MapsPath As String, ByVal ToothFaces As cToothFaces)
        Dim Start As DateTime = DateTime.Now
        Dim oRectCurvCol1 As New BinLib.cRectanglesAndCurvesCollection
        Dim oRectCurvCol2 As New BinLib.cRectanglesAndCurvesCollection
        Dim sFileName As String
        Dim oRectCurvToPath As New BinLib.cRectCurvToPath
        Dim oRectCurvColArray() As BinLib.cRectanglesAndCurvesCollection
        Dim iCount As Integer = 0
        Try
            If ToothFaces.Panw = True Then
                If Tooth.toothFace = modEnums.toothFace.FaceMas Then
                    If ToothFaces.Afxenika = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Afxenika & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                    If ToothFaces.Vothriou = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Vothriou & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                    If ToothFaces.Epifaneias = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Epifaneias & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                End If
                ' As in FillMe, FaceKopt always adds one Par file, using Afxenika when Epifaneias
                ' is not set.
                If Tooth.toothFace = modEnums.toothFace.FaceKopt Then
                    If ToothFaces.Epifaneias = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Epifaneias & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    Else
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Par & cShared.FaceFileTitles.Afxenika & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                End If
            End If

            If ToothFaces.Katw = True Then
                If Tooth.toothFace = modEnums.toothFace.FaceMas Then
                    If ToothFaces.Afxenika = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Afxenika & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                    ' Epifaneias again precedes Vothriou in the Glws group, matching the order
                    ' used by FillMe.
                    If ToothFaces.Epifaneias = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Epifaneias & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                    If ToothFaces.Vothriou = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Vothriou & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                End If
                If Tooth.toothFace = modEnums.toothFace.FaceKopt Then
                    If ToothFaces.Epifaneias = True Then
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Epifaneias & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    Else
                        sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Glws & cShared.FaceFileTitles.Afxenika & ".map"
                        oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                        ReDim Preserve oRectCurvColArray(iCount)
                        oRectCurvColArray(iCount) = oRectCurvCol2
                        iCount = iCount + 1
                    End If
                End If
            End If

            ' Side and centre files are read for any toothFace, exactly as in FillMe.
            If ToothFaces.Aristera = True Then
                sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Apw & ".map"
                oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                ReDim Preserve oRectCurvColArray(iCount)
                oRectCurvColArray(iCount) = oRectCurvCol2
                iCount = iCount + 1
            End If
            If ToothFaces.Deksia = True Then
                sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.Egys & ".map"
                oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                ReDim Preserve oRectCurvColArray(iCount)
                oRectCurvColArray(iCount) = oRectCurvCol2
                iCount = iCount + 1
            End If

            If ToothFaces.KentroA = True Then
                sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.MasA & ".map"
                oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                ReDim Preserve oRectCurvColArray(iCount)
                oRectCurvColArray(iCount) = oRectCurvCol2
                iCount = iCount + 1
            End If
            If ToothFaces.KentroD = True Then
                sFileName = MapsPath & FileTitle & "@" & Tooth.ToothID & "@" & cShared.FaceFileTitles.MasD & ".map"
                oRectCurvCol2 = BinLib.cShared.GetRectCurveColl(sFileName)
                ReDim Preserve oRectCurvColArray(iCount)
                oRectCurvColArray(iCount) = oRectCurvCol2
                iCount = iCount + 1
            End If

            ' Stored only if every lookup and the conversion succeed; otherwise the exception
            ' propagates and the previous Path remains.
            Path = oRectCurvToPath.GetPathFromRectCurvArray(oRectCurvColArray)
            ToothNumber = Tooth.ToothID
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
