' Keeps notes keyed by day and month in the Simeiwseis table of a dataset that is saved to an XML
' file. Apothikefsi inserts or updates the note for the current Day and Month, Diagrafi deletes
' it, and both commit the dataset and rewrite the whole file. The lookup methods reload the table
' from the file only when Modified is set, then clear that flag and query the table. Day, Month
' and Name hold the current record: saving and deleting read them, and LipsiStoixeiwn fills them.
Imports GenLib.General

Public Class cSimeiwsi
    Inherits cEortesBase

    Public Paragwga As String


    Public Sub Apothikefsi()
        Dim oDV As New DataView(DBDataset.Simeiwseis)
        Dim NewRow As DSEortologio.SimeiwseisRow
        ' The filter is built by joining the integer Day and Month into the expression, for
        ' example "Day=5 AND Month=3". Only the first matching row is used.
        oDV.RowFilter = "Day=" & Day & " AND Month=" & Month
        If oDV.Count <= 0 Then
            NewRow = DBDataset.Simeiwseis.NewRow
            NewRow.Day = Day
            NewRow.Month = Month
            NewRow.Name = Name
            DBDataset.Simeiwseis.Rows.Add(NewRow)
        Else
            ' An existing row keeps its key, so in practice only Name changes here.
            NewRow = CType(oDV(0).Row, DSEortologio.SimeiwseisRow)
            NewRow.Day = Day
            NewRow.Month = Month
            NewRow.Name = Name

        End If
        ' AcceptChanges runs before WriteXml, so the DiffGram holds only current rows and no
        ' before-images or pending changes.
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.DiffGram)
    End Sub

    Public Sub Diagrafi()
        Dim oDV As New DataView(DBDataset.Simeiwseis)
        Dim OldRow As DSEortologio.SimeiwseisRow
        oDV.RowFilter = "Day=" & Day & " AND Month=" & Month
        If oDV.Count <= 0 Then
            Exit Sub
        End If
        OldRow = CType(oDV(0).Row, DSEortologio.SimeiwseisRow)
        ' Delete only marks the row. The AcceptChanges call that follows removes it, so the file
        ' written next no longer contains it.
        OldRow.Delete()
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, System.Data.XmlWriteMode.DiffGram)
    End Sub

    Public Function LipsiStoixeiwn_old(ByVal oDate As DateTime) As Boolean

        ClearTableRows()
        DBDataset.ReadXml(DatabaseFile.FullName)

        Dim Row As DSEortologio.SimeiwseisRow
        For Each Row In DBDataset.Simeiwseis
            If Row.Day = oDate.Day And Row.Month = oDate.Month Then
                Day = Row.Day
                Month = Row.Month
                Name = Row.Name
                Return True
            End If
        Next
        ' When no row matches, the record is reset to Day -1, Month -1 and an empty Name, the same
        ' values LipsiStoixeiwn uses.
        Day = -1
        Month = -1
        Name = ""
        Return False
    End Function

    Public Function LipsiStoixeiwn(ByVal oDate As DateTime) As Boolean
        Dim oDV As DataView
        Dim Row As DSEortologio.SimeiwseisRow

        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        oDV = New DataView(DBDataset.Simeiwseis)
        oDV.RowFilter = "Day=" & oDate.Day & " AND Month=" & oDate.Month

        ' When no row matches, Day and Month become -1 and Name becomes empty, and the method
        ' returns False. Callers should check the result before reading them.
        If oDV.Count <= 0 Then
            Day = -1
            Month = -1
            Name = ""
            Return False
        End If

        Row = CType(oDV(0).Row, DSEortologio.SimeiwseisRow)
        Day = Row.Day
        Month = Row.Month
        Name = Row.Name

        Return True
    End Function

    Public Function LipsiMonthEortes(ByVal Month As Integer) As Integer()
        Dim oDV As DataView
        Dim arr() As Integer
        Dim numRows, ixRows As Integer

        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        oDV = New DataView(DBDataset.Simeiwseis)
        oDV.RowFilter = "Month=" & Month

        ' arr is only sized when rows match, so a month with no notes returns Nothing rather than
        ' an empty array.
        numRows = oDV.Count
        If numRows > 0 Then
            numRows -= 1
            ReDim Preserve arr(numRows)
            For ixRows = 0 To numRows
                arr(ixRows) = CType(oDV.Item(ixRows).Row, DSEortologio.SimeiwseisRow).Day
            Next
        End If

        Return arr
    End Function

    Public Function FindEorti(ByVal Name As String) As cSimeiwsi()
        Dim bXres As Boolean
        Dim lNo As Integer
        Dim logos() As cSimeiwsi = New cSimeiwsi(10) {}
        Dim oRow As DSEortologio.SimeiwseisRow
        Dim s As String

        If Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        ' Matching is a substring test on the lowercased text after Ellinika.RemoveTono. An empty
        ' search Name is found at index 0 of every row, so it matches all rows.
        Name = Ellinika.RemoveTono(Name).ToLower
        For Each oRow In DBDataset.Simeiwseis
            s = Ellinika.RemoveTono(oRow.Name).ToLower
            If s = Name Then
                bXres = True
            ElseIf s.IndexOf(Name) > -1 Then
                bXres = True
            Else
                bXres = False
            End If
            If bXres Then
                logos(lNo) = New cSimeiwsi
                logos(lNo).DatabaseFile = DatabaseFile
                logos(lNo).DBDataset = DBDataset
                logos(lNo).Name = oRow.Name
                logos(lNo).Day = oRow.Day
                logos(lNo).Month = oRow.Month
                lNo += 1
                ' The array starts with 11 slots. When lNo reaches the upper bound it is resized,
                ' for example after 10 matches from bound 10 to bound 20.
                If logos.GetUpperBound(0) = lNo Then
                    ReDim Preserve logos(logos.GetUpperBound(0) * 2)
                End If
            End If
        Next
        ' Returns Nothing when there are no matches. Otherwise the array is trimmed to exactly lNo
        ' elements.
        If lNo = 0 Then Return Nothing
        ReDim Preserve logos(lNo - 1)

        Return logos
    End Function
End Class
