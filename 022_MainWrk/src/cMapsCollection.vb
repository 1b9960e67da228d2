' Keeps an ordered list of cMap entries for one chart and answers lookups by tooth number or by
' region. LoadMapsInCollection first adds one entry per tooth whose key exists in HashRectCurv.
' Then, for the "Whole" chart only, it adds one entry per PerioxiFragmou value, whose path GetPath
' derives from the bounds of tooth entries that are already loaded, so the tooth loop must run
' before the region loop. GetMap, FindToothMapIndex and ReplaceMapInCollection search the list by
' its ToothNumber text, and region entries carry the enum's numeric value written as text.
' FixEpilegmenoEvros then adjusts the range numbers of a cEpilogiEvrous according to the Fragmos
' kind.
Imports BinLib.cShared
Imports BinLib.Ribbon_Devexpress
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class cMapsCollection
    Inherits CollectionBase

    Public Sub Add(ByVal oMap As cMap)
        List.Add(oMap)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cMap
        Get
            Return CType(List(iIndex), cMap)
        End Get
        Set(ByVal Value As cMap)
            List(iIndex) = Value
        End Set
    End Property

    Public Sub LoadMapsInCollection(ByVal FileTitle As String, _
                                    ByVal MapsPath As String)

        ' Clearing first makes a reload for another FileTitle replace the contents rather than
        ' append to them.
        List.Clear()

        Dim objMap As cMap
        Dim strToothHash As String
        Dim strToothNumber As String
        ' The range 11 to 48 also covers numbers such as 19 or 30 that have no key. Only numbers
        ' whose key is present become entries, so list positions do not follow tooth numbers.
        For iToothNumber As Integer = 11 To 48

            strToothNumber = CStr(iToothNumber)
            strToothHash = FileTitle & "@" & strToothNumber & ".map"

            If HashRectCurv.ContainsKey(strToothHash) Then
                objMap = New cMap
                objMap.FillMeMEMORY(strToothNumber, strToothHash)
                Add(objMap)
            End If

        Next

        'Perioxes Fragmwn

        If FileTitle = "Whole" Then

            ' GetPath reads the bounds of tooth entries such as 18, 28, 38 and 48 from this list.
            ' If one of them is absent, GetMap returns Nothing and the .Path access throws.
            Dim arrValues As Array = [Enum].GetValues(GetType(modEnums.PerioxiFragmou))
            For Each iPerioxi As Integer In arrValues

                objMap = New cMap
                ' The ToothNumber is the enum's numeric value as text, which is the form GetMap
                ' compares against when it looks up a region entry.
                objMap.ToothNumber = CStr(iPerioxi)
                objMap.Path = GetPath(iPerioxi).gPath

                Add(objMap)

            Next


        End If
    End Sub

    ''' <summary>
    ''' Rewrites both range numbers of EpilegmenoEvros in place, and callers see the change through
    ''' the shared object. For Neogilos, listed regions get fixed number pairs, and any other region
    ''' has each existing number converted through cTooth.GetNeogiloToothNumber, so both must
    ''' already be numeric text or CInt throws. For Meiktos, each end is converted only when its
    ''' converted number is a key of NeogilaTeethHash, so the two ends can end up in different
    ''' numberings. Other Fragmos values leave the numbers as they are.
    ''' </summary>
    Public Sub FixEpilegmenoEvros(ByRef NeogilaTeethHash As Dictionary(Of String, cPatientTreatment), _
                                  ByRef EpilegmenoEvros As cEpilogiEvrous, _
                                  ByVal PerioxiFragmou As modEnums.PerioxiFragmou, _
                                  ByVal Fragmos As modEnums.Fragmos, _
                                  ByVal ToothID As String)

        If Fragmos = modEnums.Fragmos.Neogilos Then
            Select Case PerioxiFragmou
                Case modEnums.PerioxiFragmou.AnwGnathos
                    EpilegmenoEvros.EvrosApoDonti = "55"
                    EpilegmenoEvros.EvrosEwsDonti = "65"

                Case modEnums.PerioxiFragmou.AnwAristeroEktimorio
                    EpilegmenoEvros.EvrosApoDonti = "64"
                    EpilegmenoEvros.EvrosEwsDonti = "65"

                Case modEnums.PerioxiFragmou.AnwDeksioEktimorio
                    EpilegmenoEvros.EvrosApoDonti = "54"
                    EpilegmenoEvros.EvrosEwsDonti = "55"

                Case modEnums.PerioxiFragmou.AnwAristeroTetartimorio
                    EpilegmenoEvros.EvrosApoDonti = "61"
                    EpilegmenoEvros.EvrosEwsDonti = "65"

                Case modEnums.PerioxiFragmou.AnwDeksioTetartimorio
                    EpilegmenoEvros.EvrosApoDonti = "51"
                    EpilegmenoEvros.EvrosEwsDonti = "55"

                Case modEnums.PerioxiFragmou.KatwGnathos
                    EpilegmenoEvros.EvrosApoDonti = "75"
                    EpilegmenoEvros.EvrosEwsDonti = "85"

                Case modEnums.PerioxiFragmou.KatwAristeroEktimorio
                    EpilegmenoEvros.EvrosApoDonti = "74"
                    EpilegmenoEvros.EvrosEwsDonti = "75"

                Case modEnums.PerioxiFragmou.KatwDeksioEktimorio
                    EpilegmenoEvros.EvrosApoDonti = "84"
                    EpilegmenoEvros.EvrosEwsDonti = "85"

                Case modEnums.PerioxiFragmou.KatwAristeroTetartimorio
                    EpilegmenoEvros.EvrosApoDonti = "71"
                    EpilegmenoEvros.EvrosEwsDonti = "75"

                Case modEnums.PerioxiFragmou.KatwDeksioTetartimorio
                    EpilegmenoEvros.EvrosApoDonti = "81"
                    EpilegmenoEvros.EvrosEwsDonti = "85"

                ' Regions without a fixed pair take this branch; for example, AnwKentrikoEktimorio
                ' carrying 13 and 23 from GetPath has each number converted on its own.
                Case Else

                    EpilegmenoEvros.EvrosApoDonti = cTooth.GetNeogiloToothNumber(CInt(EpilegmenoEvros.EvrosApoDonti))
                    EpilegmenoEvros.EvrosEwsDonti = cTooth.GetNeogiloToothNumber(CInt(EpilegmenoEvros.EvrosEwsDonti))

            End Select

        ElseIf Fragmos = modEnums.Fragmos.Meiktos Then

            ' The converted number is computed twice, once as the dictionary key and once for the
            ' assignment, and the two ends are decided independently.
            If NeogilaTeethHash.ContainsKey(CStr(cTooth.GetNeogiloToothNumber(CInt(EpilegmenoEvros.EvrosApoDonti)))) Then
                EpilegmenoEvros.EvrosApoDonti = cTooth.GetNeogiloToothNumber(CInt(EpilegmenoEvros.EvrosApoDonti))
            End If

            If NeogilaTeethHash.ContainsKey(CStr(cTooth.GetNeogiloToothNumber(CInt(EpilegmenoEvros.EvrosEwsDonti)))) Then
                EpilegmenoEvros.EvrosEwsDonti = cTooth.GetNeogiloToothNumber(CInt(EpilegmenoEvros.EvrosEwsDonti))
            End If

        End If


        'Olokliros Fragmos
        If PerioxiFragmou = modEnums.PerioxiFragmou.OloklirosFragmos Then
            ' This runs after either branch, so for OloklirosFragmos both ends become -1 whatever
            ' Fragmos is and whatever the branches set above.
            EpilegmenoEvros.EvrosApoDonti = "-1"
            EpilegmenoEvros.EvrosEwsDonti = "-1"
        End If
    End Sub

    ''' <summary>
    ''' Builds a rectangle over a region from the GetBounds of two of its tooth maps. X and Y come
    ''' from the first tooth, the width runs to the second tooth's right edge (X + Width), and the
    ''' height is the first tooth's height. For example, tooth 18 at X 10, Y 5 with height 40 and
    ''' tooth 14 at X 100 with width 20 give (10, 5, 110, 40) for AnwDeksioEktimorio. The region's
    ''' two range numbers are returned with the path.
    ''' </summary>
    Public Function GetPath(ByVal PerioxiFragmou As modEnums.PerioxiFragmou) As cEpilogiEvrous

        Dim gPath As New GraphicsPath
        Dim EvrosApoDonti As String = ""
        Dim EvrosEwsDonti As String = ""

        ' A region that no Case matches returns an empty path with both numbers as empty strings.
        Select Case PerioxiFragmou

            Case modEnums.PerioxiFragmou.AnwDeksioEktimorio
                gPath.AddRectangle(New RectangleF(GetMap("18").Path.GetBounds.X, GetMap("18").Path.GetBounds.Y, GetMap("14").Path.GetBounds.X + GetMap("14").Path.GetBounds.Width - GetMap("18").Path.GetBounds.X, GetMap("18").Path.GetBounds.Height))
                EvrosApoDonti = "14"
                EvrosEwsDonti = "18"

            Case modEnums.PerioxiFragmou.AnwDeksioTetartimorio
                gPath.AddRectangle(New RectangleF(GetMap("18").Path.GetBounds.X, GetMap("18").Path.GetBounds.Y, GetMap("11").Path.GetBounds.X + GetMap("11").Path.GetBounds.Width - GetMap("18").Path.GetBounds.X, GetMap("18").Path.GetBounds.Height))
                EvrosApoDonti = "11"
                EvrosEwsDonti = "18"

            Case modEnums.PerioxiFragmou.AnwAristeroEktimorio
                gPath.AddRectangle(New RectangleF(GetMap("24").Path.GetBounds.X, GetMap("24").Path.GetBounds.Y, GetMap("28").Path.GetBounds.X + GetMap("28").Path.GetBounds.Width - GetMap("24").Path.GetBounds.X, GetMap("24").Path.GetBounds.Height))
                EvrosApoDonti = "24"
                EvrosEwsDonti = "28"

            Case modEnums.PerioxiFragmou.AnwAristeroTetartimorio
                gPath.AddRectangle(New RectangleF(GetMap("21").Path.GetBounds.X, GetMap("21").Path.GetBounds.Y, GetMap("28").Path.GetBounds.X + GetMap("28").Path.GetBounds.Width - GetMap("21").Path.GetBounds.X, GetMap("21").Path.GetBounds.Height))
                EvrosApoDonti = "21"
                EvrosEwsDonti = "28"

            Case modEnums.PerioxiFragmou.AnwKentrikoEktimorio
                gPath.AddRectangle(New RectangleF(GetMap("13").Path.GetBounds.X, GetMap("13").Path.GetBounds.Y, GetMap("23").Path.GetBounds.X + GetMap("23").Path.GetBounds.Width - GetMap("13").Path.GetBounds.X, GetMap("13").Path.GetBounds.Height))
                EvrosApoDonti = "13"
                EvrosEwsDonti = "23"

            Case modEnums.PerioxiFragmou.OloklirosFragmos
                ' This is the only case that also spans vertically: the height runs from the top
                ' of 18 to the bottom edge (Y + Height) of 38.
                gPath.AddRectangle(New RectangleF(GetMap("18").Path.GetBounds.X, GetMap("18").Path.GetBounds.Y, GetMap("38").Path.GetBounds.X + GetMap("38").Path.GetBounds.Width - GetMap("18").Path.GetBounds.X, GetMap("38").Path.GetBounds.Y + GetMap("38").Path.GetBounds.Height - GetMap("18").Path.GetBounds.Y))
                EvrosApoDonti = "18"
                EvrosEwsDonti = "38"

            Case modEnums.PerioxiFragmou.KatwDeksioEktimorio
                gPath.AddRectangle(New RectangleF(GetMap("48").Path.GetBounds.X, GetMap("48").Path.GetBounds.Y, GetMap("44").Path.GetBounds.X + GetMap("44").Path.GetBounds.Width - GetMap("48").Path.GetBounds.X, GetMap("48").Path.GetBounds.Height))
                ' The pair is not always given in the rectangle's left-to-right order; here the
                ' rectangle starts at 48 while EvrosApoDonti is 44.
                EvrosApoDonti = "44"
                EvrosEwsDonti = "48"

            Case modEnums.PerioxiFragmou.KatwDeksioTetartimorio
                gPath.AddRectangle(New RectangleF(GetMap("48").Path.GetBounds.X, GetMap("48").Path.GetBounds.Y, GetMap("41").Path.GetBounds.X + GetMap("41").Path.GetBounds.Width - GetMap("48").Path.GetBounds.X, GetMap("48").Path.GetBounds.Height))
                EvrosApoDonti = "41"
                EvrosEwsDonti = "48"

            Case modEnums.PerioxiFragmou.KatwAristeroEktimorio
                gPath.AddRectangle(New RectangleF(GetMap("34").Path.GetBounds.X, GetMap("34").Path.GetBounds.Y, GetMap("38").Path.GetBounds.X + GetMap("38").Path.GetBounds.Width - GetMap("34").Path.GetBounds.X, GetMap("34").Path.GetBounds.Height))
                EvrosApoDonti = "34"
                EvrosEwsDonti = "38"

            Case modEnums.PerioxiFragmou.KatwAristeroTetartimorio
                gPath.AddRectangle(New RectangleF(GetMap("31").Path.GetBounds.X, GetMap("31").Path.GetBounds.Y, GetMap("38").Path.GetBounds.X + GetMap("38").Path.GetBounds.Width - GetMap("31").Path.GetBounds.X, GetMap("31").Path.GetBounds.Height))
                EvrosApoDonti = "31"
                EvrosEwsDonti = "38"

            Case modEnums.PerioxiFragmou.KatwKentrikoEktimorio
                gPath.AddRectangle(New RectangleF(GetMap("43").Path.GetBounds.X, GetMap("43").Path.GetBounds.Y, GetMap("33").Path.GetBounds.X + GetMap("33").Path.GetBounds.Width - GetMap("43").Path.GetBounds.X, GetMap("43").Path.GetBounds.Height))
                EvrosApoDonti = "33"
                EvrosEwsDonti = "43"

            Case modEnums.PerioxiFragmou.AnwGnathos

                gPath.AddRectangle(New RectangleF(GetMap("18").Path.GetBounds.X, GetMap("18").Path.GetBounds.Y, GetMap("28").Path.GetBounds.X + GetMap("28").Path.GetBounds.Width - GetMap("18").Path.GetBounds.X, GetMap("18").Path.GetBounds.Height))
                EvrosApoDonti = "18"
                EvrosEwsDonti = "28"

            Case modEnums.PerioxiFragmou.KatwGnathos

                gPath.AddRectangle(New RectangleF(GetMap("48").Path.GetBounds.X, GetMap("48").Path.GetBounds.Y, GetMap("38").Path.GetBounds.X + GetMap("38").Path.GetBounds.Width - GetMap("48").Path.GetBounds.X, GetMap("48").Path.GetBounds.Height))
                EvrosApoDonti = "38"
                EvrosEwsDonti = "48"

        End Select

        Dim EpilogiEvrous As New cEpilogiEvrous(gPath, EvrosApoDonti, EvrosEwsDonti)


        Return EpilogiEvrous

    End Function

    ''' <summary>
    ''' Builds a new map for the tooth and puts it in place of the entry with the same ToothNumber.
    ''' Because FindToothMapIndex yields 0 when nothing matches, the test on the entry at that index
    ''' keeps a non-matching first entry from being overwritten. The new map is returned even when
    ''' nothing was replaced.
    ''' </summary>
    Public Function ReplaceMapInCollection(ByVal FileTitle As String, _
                                           ByVal MapsPath As String, _
                                           ByVal ToothFaces As cToothFaces, _
                                           ByVal Tooth As cTooth) As cMap

        Dim objMap As New cMap
        objMap.FillMeMEMORY(Tooth, FileTitle, MapsPath, ToothFaces)
        Dim iIndex As Integer = FindToothMapIndex(Tooth.ToothID)
        If Count > 0 AndAlso Me(iIndex).ToothNumber = Tooth.ToothID Then Me.Item(iIndex) = objMap

        Return objMap

    End Function

    ''' <summary>
    ''' Returns the entry whose ToothNumber equals the given number, or Nothing when none does. When
    ''' TreatmentWork is a region work (ErgasiaFragmou), it first looks for the entry of the tooth's
    ''' region by the enum's numeric text. It searches from the end because region entries are
    ''' appended after the tooth entries.
    ''' </summary>
    Public Function GetMap(ByVal ToothNumber As String, _
                           Optional ByRef TreatmentWork As cTreatmentWork = Nothing) _
                           As cMap

        If (Not TreatmentWork Is Nothing) Then
            If TreatmentWork.ErgasiaFragmou Then
                For i As Integer = (Count - 1) To 0 Step -1
                    If Me(i).ToothNumber = CStr(GetPerioxiFragmou(ToothNumber)) Then
                        Return Me(i)
                    End If
                Next
            End If
        End If

        ' This loop is also reached when no region entry matched, so it falls back to the tooth's
        ' own entry.
        For i As Integer = 0 To (Count - 1)
            If Me(i).ToothNumber = ToothNumber Then Return Me(i)
        Next

    End Function

    ''' <summary>
    ''' The resource key is the enum member name, and the overloads differ only in how the region is
    ''' given.
    ''' </summary>
    Public Shared Function GetPerioxiFragmouDescription(ByVal ToothNumber As String, _
                                                        ByRef rm As Resources.ResourceManager) As String

        Return rm.GetString(GetPerioxiFragmou(ToothNumber).ToString)

    End Function

    Public Shared Function GetPerioxiFragmouDescription(ByRef rm As Resources.ResourceManager, _
                                                        ByVal enumPerioxiFragmou As modEnums.PerioxiFragmou) As String

        Return rm.GetString(enumPerioxiFragmou.ToString)

    End Function


    Public Shared Function GetPerioxiFragmouAbbreviation(ByRef rm As Resources.ResourceManager, _
                                                        ByVal enumPerioxiFragmou As modEnums.PerioxiFragmou) As String

        ' The abbreviation key appends Abbr to the member name; for example, AnwGnathos reads
        ' AnwGnathosAbbr.
        Return rm.GetString(enumPerioxiFragmou.ToString & "Abbr")

    End Function
    Public Shared Function GetPerioxiFragmouDescription(ByVal PerioxiFragmou As modEnums.PerioxiFragmou, _
                                                        ByRef rm As Resources.ResourceManager) As String


        Return rm.GetString(PerioxiFragmou.ToString)

    End Function

    ''' <summary>
    ''' Groups tooth numbers into regions by explicit lists; for example, 11, 21, 31 and 41 give
    ''' OloklirosFragmos, while 12 and 22 give AnwGnathos. Non-numeric text throws in CInt. A number
    ''' that no Case lists, such as 19 or 51, falls off the end and returns the enum's zero value.
    ''' </summary>
    Public Shared Function GetPerioxiFragmou(ByVal ToothNumber As String) As modEnums.PerioxiFragmou

        Select Case CInt(ToothNumber)

            Case 16, 17, 18
                Return modEnums.PerioxiFragmou.AnwDeksioTetartimorio

            Case 14, 15
                Return modEnums.PerioxiFragmou.AnwDeksioEktimorio

            Case 13, 23
                Return modEnums.PerioxiFragmou.AnwKentrikoEktimorio

            Case 24, 25
                Return modEnums.PerioxiFragmou.AnwAristeroEktimorio

            Case 26, 27, 28
                Return modEnums.PerioxiFragmou.AnwAristeroTetartimorio


            Case 46, 47, 48
                Return modEnums.PerioxiFragmou.KatwDeksioTetartimorio

            Case 44, 45
                Return modEnums.PerioxiFragmou.KatwDeksioEktimorio

            Case 33, 43
                Return modEnums.PerioxiFragmou.KatwKentrikoEktimorio

            Case 34, 35
                Return modEnums.PerioxiFragmou.KatwAristeroEktimorio

            Case 36, 37, 38
                Return modEnums.PerioxiFragmou.KatwAristeroTetartimorio

            Case 11, 21, 31, 41
                Return modEnums.PerioxiFragmou.OloklirosFragmos

            Case 12, 22
                Return modEnums.PerioxiFragmou.AnwGnathos

            Case 32, 42
                Return modEnums.PerioxiFragmou.KatwGnathos
        End Select
    End Function


    ''' <summary>
    ''' Returns the index of the first entry whose ToothNumber matches, or 0 when none does.
    ''' </summary>
    Public Function FindToothMapIndex(ByVal ToothNumber As String) As Integer

        ' The result is a list position, not a tooth number. Since 0 also comes back on no match,
        ' callers must check the entry at that position.
        For i As Integer = 0 To (Count - 1)
            If Me(i).ToothNumber = ToothNumber Then
                Return i
            End If
        Next

    End Function
End Class
