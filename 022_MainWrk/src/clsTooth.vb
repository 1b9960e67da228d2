''' <summary>
''' Models one tooth on a dental chart and holds the shared rules for its two-digit tooth numbers.
''' Each cTooth stores its identifiers, display text, chart anchor points and its faces, and its
''' instance methods classify the tooth by jaw and pick labels from a ResourceManager. Shared
''' helpers convert between Universal (1–32) and FDI numbering, pair permanent numbers with primary
''' ones by an offset of 40, and decide whether a tooth belongs to the selected dentition.
''' cToothCollection indexes teeth by position and keeps an ordered list of tooth numbers across the
''' arch. GetToothRange walks that list to expand a treatment's start and end tooth into every tooth
''' between them.
''' </summary>
<Serializable()> _
Public Class cTooth
    Public ToothFacesColl As cToothFacesCollection
    ''' <summary>
    ''' Three chart reference points of the tooth, normally assigned together through
    ''' SetToothCenters.
    ''' </summary>
    Public CTop, CMiddle, CBottom As Point
    Public ToothFaceLocation As Point
    Public ToothFaceSize As Size
    ''' <summary>
    ''' Holds numeric text: GetGnathos and GetPerioxiDescription convert it to Integer, so a
    ''' non-numeric value makes those methods throw.
    ''' </summary>
    Private mstrToothID As String
    Private mstrToothNumber As String
    Private mstrToothDescription As String
    Private mintToothFace As modEnums.toothFace
  
    Public Sub New()

    End Sub

    Public Sub SetToothCenters(ByVal Top As Point, ByVal Middle As Point, ByVal Bottom As Point)
        CTop = Top : CMiddle = Middle : CBottom = Bottom
    End Sub

    Public Property ToothID() As String
        Get
            Return mstrToothID
        End Get
        Set(ByVal value As String)
            mstrToothID = value
        End Set
    End Property

    Public Property ToothNumber() As String
        Get
            Return mstrToothNumber
        End Get
        Set(ByVal value As String)
            mstrToothNumber = value
        End Set
    End Property

    Public Property ToothDescription() As String
        Get
            Return mstrToothDescription
        End Get
        Set(ByVal value As String)
            mstrToothDescription = value
        End Set
    End Property

    Public Property toothFace() As modEnums.toothFace
        Get
            Return mintToothFace
        End Get
        Set(ByVal value As modEnums.toothFace)
            mintToothFace = value
        End Set
    End Property

    ''' <summary>
    ''' Returning the description lets list controls show the tooth's readable name.
    ''' </summary>
    Public Overloads Overrides Function ToString() As String
        Return mstrToothDescription
    End Function

    ''' <summary>
    ''' Universal numbers run from 1 at the upper right back tooth around to 32, so "3" maps to 16
    ''' and "17" to 38. Any string outside "1"–"32", such as "01", matches no case and the function
    ''' returns the Integer default 0.
    ''' </summary>
    Public Shared Function UniversalNumberingToFDI(ByVal sUniversalToothNumber As String) As Integer
        Select Case sUniversalToothNumber
            Case "1" : Return 18
            Case "2" : Return 17
            Case "3" : Return 16
            Case "4" : Return 15
            Case "5" : Return 14
            Case "6" : Return 13
            Case "7" : Return 12
            Case "8" : Return 11
            Case "9" : Return 21
            Case "10" : Return 22
            Case "11" : Return 23
            Case "12" : Return 24
            Case "13" : Return 25
            Case "14" : Return 26
            Case "15" : Return 27
            Case "16" : Return 28
            Case "17" : Return 38
            Case "18" : Return 37
            Case "19" : Return 36
            Case "20" : Return 35
            Case "21" : Return 34
            Case "22" : Return 33
            Case "23" : Return 32
            Case "24" : Return 31
            Case "25" : Return 41
            Case "26" : Return 42
            Case "27" : Return 43
            Case "28" : Return 44
            Case "29" : Return 45
            Case "30" : Return 46
            Case "31" : Return 47
            Case "32" : Return 48
        End Select
    End Function

    ''' <summary>
    ''' Exact inverse of UniversalNumberingToFDI, for example 46 gives "30". A number with no case,
    ''' including primary numbers such as 55, falls through and returns Nothing.
    ''' </summary>
    Public Shared Function FDINumberingToUniversal(ByVal iFDI As Integer) As String
        Select Case iFDI
            Case 18 : Return "1"
            Case 17 : Return "2"
            Case 16 : Return "3"
            Case 15 : Return "4"
            Case 14 : Return "5"
            Case 13 : Return "6"
            Case 12 : Return "7"
            Case 11 : Return "8"
            Case 21 : Return "9"
            Case 22 : Return "10"
            Case 23 : Return "11"
            Case 24 : Return "12"
            Case 25 : Return "13"
            Case 26 : Return "14"
            Case 27 : Return "15"
            Case 28 : Return "16"
            Case 38 : Return "17"
            Case 37 : Return "18"
            Case 36 : Return "19"
            Case 35 : Return "20"
            Case 34 : Return "21"
            Case 33 : Return "22"
            Case 32 : Return "23"
            Case 31 : Return "24"
            Case 41 : Return "25"
            Case 42 : Return "26"
            Case 43 : Return "27"
            Case 44 : Return "28"
            Case 45 : Return "29"
            Case 46 : Return "30"
            Case 47 : Return "31"
            Case 48 : Return "32"
        End Select
    End Function

    Public Function GetGnathos() As modEnums.Gnathos
        ' Permanent upper teeth end at 28, so the first test also catches every smaller value.
        ' Primary upper teeth are 51–65, and everything else, including 71–85, counts as the lower
        ' jaw.
        Dim iToothID As Integer = ToothID
        ' Permanent FDI numbers 11-28 and primary numbers 51-65 are the upper jaw.
        If iToothID < 29 Or (iToothID >= 51 And iToothID <= 65) Then
            Return modEnums.Gnathos.Anw
        Else
            Return modEnums.Gnathos.Katw
        End If
    End Function

    Public Function GnathosToString() As String
        If GetGnathos() = modEnums.Gnathos.Anw Then
            Return "ANW"
        Else
            Return "KATW"
        End If
    End Function

    ''' <summary>
    ''' The facial side is jaw-independent. The inner side uses the "YPEROIA" key on the upper jaw
    ''' and "LINGUAL" on the lower jaw.
    ''' </summary>
    Public Function GetEpifaneiaDescription(ByVal enEpifaneia As modEnums.Epifaneia, ByVal ResMan As System.Resources.ResourceManager) As String
        If enEpifaneia = modEnums.Epifaneia.Pareiaka Then
            Return ResMan.GetString("FACIAL")
        ElseIf GetGnathos() = modEnums.Gnathos.Anw Then
            Return ResMan.GetString("YPEROIA")
        Else
            Return ResMan.GetString("LINGUAL")
        End If
    End Function

    Public Function GetPerioxiDescription(ByVal cellIndex As Integer, ByVal ResMan As System.Resources.ResourceManager) As String
        Dim iToothID As Integer = ToothID
        Dim sPerioxiIdentifier As String

        ' For IDs 11–18 and 41–48 the cell index is used as-is. Other teeth mirror it, so tooth 21
        ' with cellIndex 0 reads "PERIOXH_2" while tooth 11 with cellIndex 0 reads "PERIOXH_0".
        If (iToothID <= 18 And iToothID >= 11) Or (iToothID >= 41 And iToothID <= 48) Then
            sPerioxiIdentifier = cellIndex.ToString
        Else
            If cellIndex = 0 Then
                sPerioxiIdentifier = "2"
            ElseIf cellIndex = 1 Then
                sPerioxiIdentifier = "1"
            ElseIf cellIndex = 2 Then
                sPerioxiIdentifier = "0"
            End If
        End If
        Return ResMan.GetString(String.Format("PERIOXH_{0}", sPerioxiIdentifier))
    End Function

    ''' <summary>
    ''' Only the threshold is checked: 49 and above counts as primary, so 55 is primary and 48 is
    ''' not.
    ''' </summary>
    Public Shared Function IsPrimary(ByVal ToothID As Integer) As Boolean
        If ToothID > 48 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Maps a primary number back to its permanent position, for example 55 to 15 and 85 to 45.
    ''' Permanent numbers pass through unchanged.
    ''' </summary>
    Public Shared Function GetPermamentToothID(ByVal iToothID As Integer) As Integer
        If IsPrimary(iToothID) Then
            Return iToothID - 40
        Else
            Return iToothID
        End If
    End Function

    ''' <summary>
    ''' Adds 40 only at positions x1–x5 in each quadrant, the positions that have a primary
    ''' counterpart, so 14 gives 54. Molars such as 16 and numbers already primary come back
    ''' unchanged. The first test is a bare upper bound, so every value up to 15, not only 11–15,
    ''' gets 40 added.
    ''' </summary>
    Public Shared Function GetNeogiloToothNumber(ByVal iToothNumber As Integer) As Integer
        If (iToothNumber <= 15) Or ((iToothNumber >= 21) And (iToothNumber <= 25)) Or ((iToothNumber >= 41) And (iToothNumber <= 45)) Or ((iToothNumber >= 31) And (iToothNumber <= 35)) Then
            Return iToothNumber + 40
        Else
            Return iToothNumber
        End If
    End Function

    ''' <summary>
    ''' True when the tooth has a counterpart in the other dentition. For example, 53 and 13 both
    ''' give True, while 16 gives False because GetNeogiloToothNumber leaves it unchanged.
    ''' </summary>
    Public Shared Function ExeiAntistoixoNeogiloOrMonimo(ByVal iToothNumber As Integer) As Boolean
        If IsPrimary(iToothNumber) Then
            Return True
        ElseIf GetNeogiloToothNumber(iToothNumber) <> iToothNumber Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' ToothID arrives as text and is converted implicitly for IsPrimary. Neogilos admits only
    ''' primary numbers and Monimos only permanent ones. Any other fragmos value returns False.
    ''' </summary>
    Public Shared Function ToothExistInFragmo(ByVal ToothID As String, ByVal fragmos As modEnums.Fragmos, ByRef NeogilaTeethHash As Dictionary(Of String, cPatientTreatment)) As Boolean
        Select Case fragmos
            Case modEnums.Fragmos.Neogilos
                If IsPrimary(ToothID) Then Return True
            ' In a mixed dentition the dictionary keys are the primary teeth present. With key
            ' "54", tooth 54 is included and tooth 14 is excluded. A molar like 16 looks up its
            ' own number, because GetNeogiloToothNumber returns it unchanged.
            Case modEnums.Fragmos.Meiktos
                If IsPrimary(ToothID) Then
                    If NeogilaTeethHash.ContainsKey(ToothID) Then Return True
                Else
                    If NeogilaTeethHash.ContainsKey(GetNeogiloToothNumber(ToothID)) Then Return False
                    Return True
                End If
            Case modEnums.Fragmos.Monimos
                If Not IsPrimary(ToothID) Then Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Sorts permanent and primary numbers into the four quadrants. Any other number matches no
    ''' case and returns the enum's zero value.
    ''' </summary>
    Public Shared Function GetTetartimorio(ByVal iToothID As Integer) As modEnums.Tetartimorio
        Select Case iToothID
            Case 11, 12, 13, 14, 15, 16, 17, 18, 51, 52, 53, 54, 55
                Return modEnums.Tetartimorio.AnwAristera
            Case 21, 22, 23, 24, 25, 26, 27, 28, 61, 62, 63, 64, 65
                Return modEnums.Tetartimorio.AnwDeksia
            Case 41, 42, 43, 44, 45, 46, 47, 48, 81, 82, 83, 84, 85
                Return modEnums.Tetartimorio.KatwAristera
            Case 31, 32, 33, 34, 35, 36, 37, 38, 71, 72, 73, 74, 75
                Return modEnums.Tetartimorio.KatwDeksia
        End Select
    End Function

    ''' <summary>
    ''' A single tooth with no area selected returns that tooth's number or description and sets
    ''' isTooth. Differing GefyraApo and GefyraEws produce a "from - to" range of tooth numbers.
    ''' Otherwise the selected area is rendered as its abbreviation, its description, or both.
    ''' </summary>
    Public Shared Function GetToothDescriptionForPatientTreatment(ByVal TeethCollection As cToothCollection, ByVal rm As System.Resources.ResourceManager, ByVal ToothID As Integer, ByVal GefyraApo As Integer, ByVal GefyraEws As Integer, ByVal PerioxiFragmou As modEnums.PerioxiFragmou, ByVal ReturnPerioxiErgasiasFormatting As modEnums.PerioxiErgasiasFormatting, Optional ByRef isTooth As Boolean = False, Optional ByVal ReturnToothDescription As Boolean = False) As String
        Dim sPerioxi As String
        If PerioxiFragmou = modEnums.PerioxiFragmou.XwrisEpilogi AndAlso GefyraApo = GefyraEws Then
            isTooth = True
            ' TeethCollection.Item is positional, so this relies on the collection holding each
            ' tooth at the index equal to its ID.
            Return String.Format("{0}", IIf(ReturnToothDescription, TeethCollection.Item(ToothID).ToothDescription, TeethCollection.Item(ToothID).ToothNumber))
        Else
            If GefyraApo <> GefyraEws Then
                Return String.Format("{0} - {1}", TeethCollection.Item(GefyraApo).ToothNumber, TeethCollection.Item(GefyraEws).ToothNumber)
            Else
                If ReturnPerioxiErgasiasFormatting = modEnums.PerioxiErgasiasFormatting.Abbreviation Then
                    sPerioxi = "{0}"
                ElseIf ReturnPerioxiErgasiasFormatting = modEnums.PerioxiErgasiasFormatting.Description Then
                    sPerioxi = "{1}"
                Else
                    sPerioxi = "{0} - {1}"
                End If
                ' Both values are always passed, and the chosen format string decides which of
                ' them appear.
                Return String.Format(sPerioxi, cMapsCollection.GetPerioxiFragmouAbbreviation(rm, PerioxiFragmou), cMapsCollection.GetPerioxiFragmouDescription(rm, PerioxiFragmou))
            End If
        End If
    End Function

End Class

''' <summary>
''' Strongly typed list of cTooth on top of CollectionBase. The order of insertion sets each tooth's
''' index.
''' </summary>
Public Class cToothCollection
    Inherits CollectionBase

    Public Sub Add(ByVal oTooth As cTooth)
        List.Add(oTooth)
    End Sub

    ''' <summary>
    ''' Index is a list position, not a tooth number. Callers pass tooth numbers here, so the list
    ''' must be padded so that each tooth sits at its own number.
    ''' </summary>
    Default Public Property Item(ByVal iIndex As Integer) As cTooth
        Get
            Return CType(List.Item(iIndex), cTooth)
        End Get
        Set(ByVal Value As cTooth)
            List.Item(iIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts empty, and GetToothRange returns no teeth until it is filled.
    ''' </summary>
    Private _PermamentTeethList As New List(Of Integer)
    Public Property PermamentTeethList() As List(Of Integer)
        Get
            Return _PermamentTeethList
        End Get
        Set(ByVal value As List(Of Integer))
            _PermamentTeethList = value
        End Set
    End Property


    ''' <summary>
    ''' Fills the 52 numbers in chart order: upper right 18→11, upper left 21→28, lower left 38→31,
    ''' then lower right 41→48. Each primary tooth follows its permanent counterpart, so a range
    ''' between two endpoints is one contiguous slice.
    ''' </summary>
    Private Sub LoadPermamentTeethList()
        PermamentTeethList.Add(18)
        PermamentTeethList.Add(17)
        PermamentTeethList.Add(16)
        PermamentTeethList.Add(15)
        PermamentTeethList.Add(55)
        PermamentTeethList.Add(14)
        PermamentTeethList.Add(54)
        PermamentTeethList.Add(13)
        PermamentTeethList.Add(53)
        PermamentTeethList.Add(12)
        PermamentTeethList.Add(52)
        PermamentTeethList.Add(11)
        PermamentTeethList.Add(51)
        PermamentTeethList.Add(21)
        PermamentTeethList.Add(61)
        PermamentTeethList.Add(22)
        PermamentTeethList.Add(62)
        PermamentTeethList.Add(23)
        PermamentTeethList.Add(63)
        PermamentTeethList.Add(24)
        PermamentTeethList.Add(64)
        PermamentTeethList.Add(25)
        PermamentTeethList.Add(65)
        PermamentTeethList.Add(26)
        PermamentTeethList.Add(27)
        PermamentTeethList.Add(28)
        PermamentTeethList.Add(38)
        PermamentTeethList.Add(37)
        PermamentTeethList.Add(36)
        PermamentTeethList.Add(35)
        PermamentTeethList.Add(75)
        PermamentTeethList.Add(34)
        PermamentTeethList.Add(74)
        PermamentTeethList.Add(33)
        PermamentTeethList.Add(73)
        PermamentTeethList.Add(32)
        PermamentTeethList.Add(72)
        PermamentTeethList.Add(31)
        PermamentTeethList.Add(71)
        PermamentTeethList.Add(41)
        PermamentTeethList.Add(81)
        PermamentTeethList.Add(42)
        PermamentTeethList.Add(82)
        PermamentTeethList.Add(43)
        PermamentTeethList.Add(83)
        PermamentTeethList.Add(44)
        PermamentTeethList.Add(84)
        PermamentTeethList.Add(45)
        PermamentTeethList.Add(85)
        PermamentTeethList.Add(46)
        PermamentTeethList.Add(47)
        PermamentTeethList.Add(48)
    End Sub

    ''' <summary>
    ''' Goes through FDI conversion to a positional index, so "3" returns Item(16). An unknown
    ''' number converts to 0 and returns the first entry.
    ''' </summary>
    Public Function GetToothFromUniversalNumber(ByVal iUniversalToothNumber As String) As cTooth
        Return Item(cTooth.UniversalNumberingToFDI(iUniversalToothNumber))
    End Function

    ''' <summary>
    ''' Both endpoints must exist in the given dentition, or an empty list is returned.
    ''' </summary>
    Public Function GetToothRange(ByVal PT As cPatientTreatment, ByRef NeogilaTeethHash As Dictionary(Of String, cPatientTreatment), ByVal fragmos As modEnums.Fragmos) As List(Of Integer)
        Dim IsGefyraApoInList, IsGefyraEwsInList As Boolean
        Dim iCurrentTooth As Integer
        Dim Teeth As New List(Of Integer)
        Dim GefyraEws As Integer
        Dim GefyraApo As Integer

        GefyraApo = PT.GefyraApo
        GefyraEws = PT.GefyraEws

        ' A single tooth with no area is turned into a one-tooth range. This writes to the
        ' caller's PT, so the object is changed after the call.
        If PT.PerioxiFragmou = modEnums.PerioxiFragmou.XwrisEpilogi AndAlso PT.GefyraApo = PT.GefyraEws Then
            PT.GefyraApo = CInt(PT.ToothNumber)
            PT.GefyraEws = CInt(PT.ToothNumber)
        End If

        GefyraApo = PT.GefyraApo
        GefyraEws = PT.GefyraEws
        If cTooth.ToothExistInFragmo(GefyraApo.ToString, fragmos, NeogilaTeethHash) AndAlso cTooth.ToothExistInFragmo(GefyraEws.ToString, fragmos, NeogilaTeethHash) Then
            ' Collection starts at whichever endpoint appears first, so reversed endpoints give
            ' the same result. For example, Monimos from 13 to 22 yields 13, 12, 11, 21, 22,
            ' skipping the interleaved primary numbers.
            For Each iCurrentTooth In PermamentTeethList
                If iCurrentTooth = GefyraApo Then IsGefyraApoInList = True
                If iCurrentTooth = GefyraEws Then IsGefyraEwsInList = True
                If (IsGefyraApoInList Or IsGefyraEwsInList) AndAlso cTooth.ToothExistInFragmo(iCurrentTooth.ToString, fragmos, NeogilaTeethHash) Then Teeth.Add(iCurrentTooth)
                ' When both endpoints are the same tooth, both flags become True on that tooth,
                ' and the loop stops after adding it.
                If IsGefyraApoInList And IsGefyraEwsInList Then Exit For
            Next
        End If
        Return Teeth
    End Function

End Class
