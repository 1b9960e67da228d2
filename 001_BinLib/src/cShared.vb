' Loads a serialized set of rectangle-and-curve collections from MapsPath once, keyed by name in a
' shared hashtable. InitHash must run with MapsPath set before GetRectCurveColl can find anything.
Imports System.IO

Public Class cShared
    Public Shared HashRectCurv As New Hashtable
    Public Shared HashLoaded As Boolean
    Public Shared MapsPath As String


    Public Shared Function GetRectCurveColl(ByVal key) As cRectanglesAndCurvesCollection

        Dim rectcurvecoll As cRectanglesAndCurvesCollection
        ' Only the text after the last backslash is used as the key, so "C:\maps\a.map" looks up
        ' "a.map". A key with no backslash is used whole. An unknown key returns Nothing.
        rectcurvecoll = HashRectCurv(CStr(key).Substring(CStr(key).LastIndexOf("\") + 1))
        Return rectcurvecoll

    End Function

    Public Shared Sub InitHash()
        If Not HashLoaded Then
            Dim mySerializer As New cSerialize
            Dim mydirinfo As New DirectoryInfo(MapsPath)
            Dim thecollection As cCollOfRectCurvColl = CType(mySerializer.DeserializeObject(MapsPath + "\maps.col"), cCollOfRectCurvColl)
            For Each ThePoly As cRectanglesAndCurvesCollection In thecollection
                ' Hashtable.Add throws if two collections share a name.
                HashRectCurv.Add(ThePoly.Name, ThePoly)
            Next ThePoly

            HashLoaded = True
        End If
    End Sub
End Class
