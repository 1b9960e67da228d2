' Keeps a calendar of feast days and program settings in one typed DataSet that is read from and
' written back to an XML file. cSettingsControler creates the one DSEortologio instance and hands
' it, and the file path, to the three settings objects, so they all share the same tables. The
' feast classes and the settings classes share one access pattern. Reads reload the file only
' while the object's Modified flag is True and then use the in-memory tables. Every write commits
' all pending changes with AcceptChanges and rewrites the whole file as a DiffGram.
Imports System
Imports System.Data
Imports System.IO
''' <summary>
''' Groups the three settings objects and makes sure they work on the same DataSet and the same
''' file.
''' </summary>
Public Class cSettingsControler
    Public Options As New csettingsOptions
    Public Languages As New csettingsLanguages
    Public Database As New cSettingsDatabase
    ''' <summary>
    ''' One DataSet for all three children, so a reload by any of them clears and refills tables the
    ''' others also read.
    ''' </summary>
    Private DBDataset As New DSEortologio
    ''' <summary>
    ''' Assigning this field directly changes only the controller's copy; only the DatabaseFile
    ''' setter passes the path on to Options, Languages and Database.
    ''' </summary>
    Public mDBFile As FileInfo

    ''' <summary>
    ''' Must run before any child is used, since every child method dereferences its DBDataset.
    ''' </summary>
    Public Sub New()
        Options.DBDataset = DBDataset
        Languages.DBDataset = DBDataset
        Database.DBDataset = DBDataset
    End Sub

    ''' <summary>
    ''' The setter copies the same FileInfo into all three children so that each of them reads and
    ''' writes the same XML file.
    ''' </summary>
    Public Property DatabaseFile() As FileInfo
        Get
            DatabaseFile = mDBFile
        End Get
        Set(ByVal Value As FileInfo)
            mDBFile = Value
            Options.DatabaseFile = Value
            Languages.DatabaseFile = Value
            Database.DatabaseFile = Value
        End Set
    End Property
End Class

''' <summary>
''' Reads and edits rows of the Pagosmies table, one row per day and month, through the Day, Month,
''' Name, DBDataset and DatabaseFile members it inherits from cEortesBase.
''' </summary>
Public Class cEortiPagosmia
    Inherits cEortesBase

    Public Paragwga As String
    ''' <summary>
    ''' Inserts a row for the current Day and Month or overwrites the first row already on that
    ''' date, then saves the whole DataSet to the file.
    ''' </summary>
    Public Sub Apothikefsi()
        Dim dv As New DataView(DBDataset.Pagosmies)
        ' The numbers are joined into a DataView filter, so Day 5 and Month 8 give "Day=5 AND
        ' Month=8".
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month
        Dim row As DSEortologio.PagosmiesRow
        If dv.Count <= 0 Then
            row = DBDataset.Pagosmies.NewRow
            row.Day = Day
            row.Month = Month
            row.Name = Name
            DBDataset.Pagosmies.Rows.Add(row)
        Else
            row = dv.Item(0).Row
            row.Day = Day
            row.Month = Month
            row.Name = Name
        End If

        ' Committing first makes the DiffGram hold current values only, not pending inserts or
        ' original versions of edited rows.
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, XmlWriteMode.DiffGram)

    End Sub

    ''' <summary>
    ''' Removes the first row matching Day and Month and saves the file; when no row matches,
    ''' nothing changes and nothing is written.
    ''' </summary>
    Public Sub Diagrafi()
        Dim dv As New DataView(DBDataset.Pagosmies)
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month
        If dv.Count <= 0 Then Exit Sub
        Dim row As DSEortologio.PagosmiesRow = dv.Item(0).Row
        ' Delete only marks the row; the AcceptChanges that follows removes it from the table, so
        ' the file written next no longer holds it.
        row.Delete()
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, XmlWriteMode.DiffGram)
    End Sub
    ''' <summary>
    ''' Reloads the file on every call whatever Modified says, leaves the flag untouched and scans
    ''' rows in order until the first date match.
    ''' </summary>
    Public Function LipsiStoixeiwn_old(ByVal oDate As Date) As Boolean
        ClearTableRows()
        DBDataset.ReadXml(DatabaseFile.FullName)

        Dim row As DSEortologio.PagosmiesRow
        For Each row In DBDataset.Pagosmies
            If row.Day = oDate.Day And row.Month = oDate.Month Then
                Day = row.Day
                Month = row.Month
                Name = row.Name

                Return True
            End If
        Next
        ' Not-found state: Day and Month -1 and an empty Name, which callers can test instead of
        ' the return value.
        Day = -1
        Month = -1
        Name = ""

        Return False
    End Function
    ''' <summary>
    ''' Same result as LipsiStoixeiwn_old, but reads the file only while Modified is True and lets a
    ''' DataView filter find the row.
    ''' </summary>
    Public Function LipsiStoixeiwn(ByVal oDate As Date) As Boolean
        ' Clearing before ReadXml keeps rows from being loaded twice; after Modified is reset,
        ' later calls use the tables already in memory.
        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If

        Dim row As DSEortologio.PagosmiesRow
        Dim dv As New DataView(DBDataset.Pagosmies)

        dv.RowFilter = "Day=" & oDate.Day & " AND Month=" & oDate.Month

        If dv.Count <= 0 Then
            Day = -1
            Month = -1
            Name = ""
            Return False
        End If

        ' When several rows share a date, only the first in view order is used.
        row = dv.Item(0).Row
        Day = row.Day
        Month = row.Month
        Name = row.Name

        Return True
    End Function
    ''' <summary>
    ''' Returns the day numbers of every row in the given month, in view order; with no rows ret is
    ''' never dimensioned and Nothing is returned.
    ''' </summary>
    Public Function LipsiMonthEortes(ByVal Month As Integer) As Integer()
        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If

        Dim i, n As Integer
        Dim ret() As Integer
        Dim dv As New DataView(DBDataset.Pagosmies)

        dv.RowFilter = "Month=" & Month
        n = dv.Count
        ' The count becomes an upper bound, so 3 rows give n = 2 and an array ret(0..2).
        If n > 0 Then
            n = n - 1
            ReDim Preserve ret(n)
            For i = 0 To n
                ret(i) = CType(dv.Item(i).Row, DSEortologio.PagosmiesRow).Day
            Next
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Returns new objects for rows whose name contains the search text, each given this object's
    ''' DBDataset and DatabaseFile so it can be saved or deleted directly; returns Nothing when
    ''' nothing matches.
    ''' </summary>
    Public Function FindEorti(ByVal Name As String) As cEortiPagosmia()
        Dim i As Integer
        Const iStepPlus As Integer = 10
        Dim retEortes(iStepPlus) As cEortiPagosmia

        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If
        ' The search text and each row name go through Ellinika.RemoveTono and ToLower, so the
        ' match ignores case and whatever that helper strips; the equality test is a special case
        ' of the containment test.
        Name = Ellinika.RemoveTono(Name).ToLower
        Dim row As DSEortologio.PagosmiesRow
        Dim strTest As String
        Dim ret As Boolean
        For Each row In DBDataset.Pagosmies
            strTest = Ellinika.RemoveTono(row.Name).ToLower
            If strTest.ToLower = Name Then
                ret = True
            ElseIf strTest.ToLower.IndexOf(Name) > -1 Then
                ret = True
            Else
                ret = False
            End If
            If ret Then
                retEortes(i) = New cEortiPagosmia
                retEortes(i).DatabaseFile = Me.DatabaseFile
                retEortes(i).DBDataset = Me.DBDataset
                retEortes(i).Name = row.Name
                retEortes(i).Day = row.Day
                retEortes(i).Month = row.Month
                i = i + 1
                ' The array starts with upper bound 10; once i reaches the bound it grows to twice
                ' that, e.g. 10 to 20, so the next slot always exists.
                If retEortes.GetUpperBound(0) = i Then ReDim Preserve retEortes(retEortes.GetUpperBound(0) * 2)
            End If
        Next
        If i = 0 Then Return Nothing
        ' Trims to the number of matches, so 3 matches return an array of length 3.
        ReDim Preserve retEortes(i - 1)
        Return retEortes
    End Function
End Class

''' <summary>
''' Same logic as cEortiPagosmia, applied to the Thriskeftikes table.
''' </summary>
Public Class cEortiThriskeftiki
    Inherits cEortesBase

    Public Paragwga As String
    ''' <summary>
    ''' Upsert keyed on Day and Month, then commit and rewrite the file.
    ''' </summary>
    Public Sub Apothikefsi()
        Dim dv As New DataView(DBDataset.Thriskeftikes)
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month

        Dim row As DSEortologio.ThriskeftikesRow
        If dv.Count <= 0 Then
            row = DBDataset.Thriskeftikes.NewRow
            row.Day = Day
            row.Month = Month
            row.Name = Name
            DBDataset.Thriskeftikes.Rows.Add(row)
        Else
            row = dv.Item(0).Row
            row.Day = Day
            row.Month = Month
            row.Name = Name
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, XmlWriteMode.DiffGram)

    End Sub

    Public Sub Diagrafi()
        Dim dv As New DataView(DBDataset.Thriskeftikes)
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month
        If dv.Count <= 0 Then Exit Sub

        Dim row As DSEortologio.ThriskeftikesRow = dv.Item(0).Row
        row.Delete()
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, XmlWriteMode.DiffGram)
    End Sub

    Public Function LipsiStoixeiwn_old(ByVal oDate As Date) As Boolean
        ClearTableRows()
        DBDataset.ReadXml(DatabaseFile.FullName)

        Dim row As DSEortologio.ThriskeftikesRow
        For Each row In DBDataset.Thriskeftikes
            If row.Day = oDate.Day And row.Month = oDate.Month Then
                Day = row.Day
                Month = row.Month
                Name = row.Name

                Return True
            End If
        Next
        Day = -1
        Month = -1
        Name = ""

        Return False
    End Function
    ''' <summary>
    ''' Fills Day, Month and Name from the first row on oDate's day and month, or sets the -1, -1,
    ''' "" state and returns False.
    ''' </summary>
    Public Function LipsiStoixeiwn(ByVal oDate As Date) As Boolean
        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If

        Dim row As DSEortologio.ThriskeftikesRow
        Dim dv As New DataView(DBDataset.Thriskeftikes)

        dv.RowFilter = "Day=" & oDate.Day & " AND Month=" & oDate.Month
        If dv.Count <= 0 Then
            Day = -1
            Month = -1
            Name = ""
            Return False
        End If

        row = dv.Item(0).Row
        Day = row.Day
        Month = row.Month
        Name = row.Name

        Return True
    End Function

    ''' <summary>
    ''' Day numbers of all rows in Month; Nothing when the month has none.
    ''' </summary>
    Public Function LipsiMonthEortes(ByVal Month As Integer) As Integer()
        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If

        Dim i, n As Integer
        Dim ret() As Integer
        Dim dv As New DataView(DBDataset.Thriskeftikes)

        dv.RowFilter = "Month=" & Month
        n = dv.Count
        If n > 0 Then
            n = n - 1
            ReDim Preserve ret(n)
            For i = 0 To n
                ret(i) = CType(dv.Item(i).Row, DSEortologio.ThriskeftikesRow).Day
            Next
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Containment search on the normalized name; returns trimmed results or Nothing.
    ''' </summary>
    Public Function FindEorti(ByVal Name As String) As cEortiThriskeftiki()
        Dim i As Integer
        Const iStepPlus As Integer = 10
        Dim retEortes(iStepPlus) As cEortiThriskeftiki

        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If
        Name = Ellinika.RemoveTono(Name).ToLower
        Dim row As DSEortologio.ThriskeftikesRow
        Dim strTest As String
        Dim ret As Boolean
        For Each row In DBDataset.Thriskeftikes
            strTest = Ellinika.RemoveTono(row.Name).ToLower
            If strTest = Name Then
                ret = True
            ElseIf strTest.IndexOf(Name) > -1 Then
                ret = True
            Else
                ret = False
            End If
            If ret Then
                retEortes(i) = New cEortiThriskeftiki
                retEortes(i).DatabaseFile = Me.DatabaseFile
                retEortes(i).DBDataset = Me.DBDataset
                retEortes(i).Name = row.Name
                retEortes(i).Day = row.Day
                retEortes(i).Month = row.Month
                i = i + 1
                If retEortes.GetUpperBound(0) = i Then ReDim Preserve retEortes(retEortes.GetUpperBound(0) * 2)
            End If
        Next
        If i = 0 Then Return Nothing
        ReDim Preserve retEortes(i - 1)
        Return retEortes
    End Function
End Class

''' <summary>
''' Same pattern on the Onomastikes table, which also carries a Paragwga column that is stored,
''' loaded and searched.
''' </summary>
Public Class cEortiOnomastiki
    Inherits cEortesBase

    Public Paragwga As String
    ''' <summary>
    ''' Unlike the other two classes, both insert and update also write Paragwga.
    ''' </summary>
    Public Sub Apothikefsi()
        Dim dv As New DataView(DBDataset.Onomastikes)
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month
        Dim row As DSEortologio.OnomastikesRow
        If dv.Count <= 0 Then
            row = DBDataset.Onomastikes.NewRow
            row.Day = Day
            row.Month = Month
            row.Name = Name
            row.Paragwga = Paragwga
            DBDataset.Onomastikes.Rows.Add(row)
        Else
            row = dv.Item(0).Row
            row.Day = Day
            row.Month = Month
            row.Name = Name
            row.Paragwga = Paragwga
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, XmlWriteMode.DiffGram)

    End Sub

    Public Sub Diagrafi()
        Dim dv As New DataView(DBDataset.Onomastikes)
        dv.RowFilter = "Day=" & Day & " AND Month=" & Month
        If dv.Count <= 0 Then Exit Sub

        Dim row As DSEortologio.OnomastikesRow = dv.Item(0).Row
        row.Delete()
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Unconditional reload and linear scan, filling Paragwga too and clearing it to "" when
    ''' nothing matches.
    ''' </summary>
    Public Function LipsiStoixeiwn_slow(ByVal oDate As Date) As Boolean
        ClearTableRows()
        DBDataset.ReadXml(DatabaseFile.FullName)

        Dim row As DSEortologio.OnomastikesRow
        For Each row In DBDataset.Onomastikes
            If row.Day = oDate.Day And row.Month = oDate.Month Then
                Day = row.Day
                Month = row.Month
                Name = row.Name
                Paragwga = row.Paragwga
                Return True
            End If
        Next
        Day = -1
        Month = -1
        Name = ""
        Paragwga = ""
        Return False
    End Function
    ''' <summary>
    ''' Filtered lookup that also copies Paragwga; the not-found state clears it to "".
    ''' </summary>
    Public Function LipsiStoixeiwn(ByVal oDate As Date) As Boolean
        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If

        Dim row As DSEortologio.OnomastikesRow
        Dim dv As New DataView(DBDataset.Onomastikes)

        dv.RowFilter = "Day=" & oDate.Day & " AND Month=" & oDate.Month
        If dv.Count <= 0 Then
            Day = -1
            Month = -1
            Name = ""
            Paragwga = ""
            Return False
        End If

        row = dv.Item(0).Row
        Day = row.Day
        Month = row.Month
        Name = row.Name
        Paragwga = row.Paragwga
        Return True
    End Function
    Public Function LipsiMonthEortes(ByVal Month As Integer) As Integer()
        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If

        Dim i, n As Integer
        Dim ret() As Integer
        Dim dv As New DataView(DBDataset.Onomastikes)

        dv.RowFilter = "Month=" & Month
        n = dv.Count
        If n > 0 Then
            n = n - 1
            ReDim Preserve ret(n)
            For i = 0 To n
                ret(i) = CType(dv.Item(i).Row, DSEortologio.OnomastikesRow).Day
            Next
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Copies every Onomastikes row into a new object holding Day, Month, Name and Paragwga.
    ''' </summary>
    Public Function LipsiEortesCollection() As cEortiOnomastiki()
        Dim i As Integer
        Const iStepPlus As Integer = 30
        Dim retEortes(iStepPlus) As cEortiOnomastiki

        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If

        Dim row As DSEortologio.OnomastikesRow
        For Each row In DBDataset.Onomastikes
            retEortes(i) = New cEortiOnomastiki
            retEortes(i).Day = row.Day
            retEortes(i).Month = row.Month
            retEortes(i).Name = row.Name
            retEortes(i).Paragwga = row.Paragwga
            i = i + 1
            ' Grows once i passes the upper bound: from 30 to 60 after the 31st row.
            If retEortes.GetUpperBound(0) < i Then ReDim Preserve retEortes(retEortes.GetUpperBound(0) * 2)
        Next


        ' The array is returned at its grown length, so slots after the last row are Nothing; with
        ' 5 rows, slots 5 to 30 are empty and callers must stop at the first Nothing.
        Return retEortes
    End Function
    ''' <summary>
    ''' A row matches when the normalized search text is in its name or in its Paragwga, so a search
    ''' can find a row through its Paragwga alone.
    ''' </summary>
    Public Function FindEorti(ByVal Name As String) As cEortiOnomastiki()
        Dim i As Integer
        Const iStepPlus As Integer = 10
        Dim retEortes(iStepPlus) As cEortiOnomastiki

        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If
        Name = Ellinika.RemoveTono(Name).ToLower
        Dim row As DSEortologio.OnomastikesRow
        Dim strTest, sParagwga As String
        Dim ret As Boolean
        For Each row In DBDataset.Onomastikes
            strTest = Ellinika.RemoveTono(row.Name).ToLower
            sParagwga = Ellinika.RemoveTono(row.Paragwga).ToLower
            If strTest = Name Then
                ret = True
            ElseIf strTest.IndexOf(Name) > -1 Then
                ret = True
            ElseIf sParagwga.IndexOf(Name) > -1 Then
                ret = True
            Else
                ret = False
            End If
            If ret Then
                retEortes(i) = New cEortiOnomastiki
                retEortes(i).DatabaseFile = Me.DatabaseFile
                retEortes(i).DBDataset = Me.DBDataset
                retEortes(i).Name = row.Name
                retEortes(i).Paragwga = row.Paragwga
                retEortes(i).Day = row.Day
                retEortes(i).Month = row.Month
                i = i + 1
                If retEortes.GetUpperBound(0) = i Then ReDim Preserve retEortes(retEortes.GetUpperBound(0) * 2)
            End If
        Next
        If i = 0 Then Return Nothing
        ReDim Preserve retEortes(i - 1)
        Return retEortes
    End Function
End Class

''' <summary>
''' Shared state of the settings classes: the DataSet, the file, and a flag that forces a reload on
''' the next read.
''' </summary>
Public Class cSettingsBase
    Public DBDataset As DSEortologio
    Public DatabaseFile As FileInfo
    ''' <summary>
    ''' Starts True, so the first read of each object loads the file; the save methods shown here
    ''' leave it alone because they change the in-memory tables directly.
    ''' </summary>
    Public Modified As Boolean = True

    ''' <summary>
    ''' Empties only the Options, Database and Languages tables before a reload.
    ''' </summary>
    Protected Sub ClearTableRows()
        DBDataset.Options.Rows.Clear()
        DBDataset.Database.Rows.Clear()
        DBDataset.Languages.Rows.Clear()
    End Sub
End Class

''' <summary>
''' Stores settings as key and value rows in the Options table.
''' </summary>
Public Class csettingsOptions
    Inherits cSettingsBase

    ''' <summary>
    ''' Updates the first row with this key or adds one, then commits and rewrites the file.
    ''' </summary>
    Public Sub SetOption(ByVal Key As String, ByVal Value As String)
        Dim dfSetting As New DataView(DBDataset.Options)
        ' Single quotes are doubled so the key fits inside the quoted filter, e.g. a'b becomes
        ' Key='a''b'.
        dfSetting.RowFilter = "Key='" & Replace(Key, "'", "''") & "'"

        Dim settingItem As DSEortologio.OptionsRow
        If dfSetting.Count <= 0 Then
            settingItem = DBDataset.Options.NewRow
            settingItem.Key = Key
            settingItem.Value = Value

            DBDataset.Options.Rows.Add(settingItem)
        Else
            settingItem = dfSetting.Item(0).Row
            settingItem.Key = Key
            settingItem.Value = Value
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Returns the value of the first row with this key, or sDefault when no row has it.
    ''' </summary>
    Public Function GetOption(ByVal Key As String, ByVal sDefault As String) As String
        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If

        Dim dvGreeting As New DataView(DBDataset.Options)
        dvGreeting.RowFilter = "Key='" & Replace(Key, "'", "''") & "'"
        If dvGreeting.Count <= 0 Then Return sDefault

        Dim settingItem As DSEortologio.OptionsRow = dvGreeting.Item(0).Row
        Return settingItem.Value
    End Function
End Class

''' <summary>
''' Keeps settings as columns of a single row in the Database table, chosen by the iKey enum.
''' </summary>
Public Class cSettingsDatabase
    Inherits cSettingsBase

    Public Enum iKey
        Filename
        Descripton
        Active
    End Enum

    ''' <summary>
    ''' Maps each enum value to its column name; Descripton maps to the column "Description", and a
    ''' value not listed returns Nothing.
    ''' </summary>
    Default Public ReadOnly Property pKey(ByVal eKey As iKey) As String
        Get
            Select Case eKey
                Case Is = iKey.Filename : Return "Filename"
                Case Is = iKey.Active : Return "Active"
                Case Is = iKey.Descripton : Return "Description"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Writes one column of row 0, creating that row when the table is empty, so the other columns
    ''' of a new row stay null until set.
    ''' </summary>
    Public Sub SetOption(ByVal sKey As iKey, ByVal Value As String)
        Dim row As DSEortologio.DatabaseRow
        If DBDataset.Database.Rows.Count <= 0 Then
            row = DBDataset.Database.NewRow
            row.Item(pKey(sKey)) = Value
            DBDataset.Database.Rows.Add(row)
        Else
            row = DBDataset.Database.Rows(0)
            row.Item(pKey(sKey)) = Value
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Reloads while Modified is True, then reads the chosen column of row 0.
    ''' </summary>
    Public Function GetOption(ByVal sKey As iKey, ByVal sDefault As String) As String
        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If
        ' sDefault is returned when there is no row at all or the column holds no value. Otherwise
        ' the column value is returned.
        If DBDataset.Database.Count <= 0 Then Return sDefault
        If DBDataset.Database.Rows(0).IsNull(pKey(sKey)) Then Return sDefault

        ' The column value is an Object and is converted to String on return.
        Return DBDataset.Database.Rows(0).Item(pKey(sKey))
    End Function
End Class

''' <summary>
''' Same single-row scheme for the Languages table, with four enum keys mapped to columns.
''' </summary>
Public Class csettingsLanguages
    Inherits cSettingsBase

    Public Enum iKey
        Available
        Descripton
        Active
        FirstRun
    End Enum

    Default Public ReadOnly Property pKey(ByVal eKey As iKey) As String
        Get
            Select Case eKey
                Case Is = iKey.Active : Return "Active"
                Case Is = iKey.Available : Return "Available"
                Case Is = iKey.Descripton : Return "Description"
                Case Is = iKey.FirstRun : Return "FirstRun"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Sets one column of row 0, adding that row first when the table is empty, then commits and
    ''' rewrites the file.
    ''' </summary>
    Public Sub SetOption(ByVal sKey As iKey, ByVal Value As String)
        Dim row As DSEortologio.LanguagesRow
        If DBDataset.Languages.Rows.Count <= 0 Then
            row = DBDataset.Languages.NewRow
            row.Item(pKey(sKey)) = Value
            DBDataset.Languages.Rows.Add(row)
        Else
            row = DBDataset.Languages.Rows(0)
            row.Item(pKey(sKey)) = Value
        End If

        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Returns sDefault when the table is empty or the column is null, otherwise the column of row
    ''' 0.
    ''' </summary>
    Public Function GetOption(ByVal sKey As iKey, ByVal sDefault As String) As String
        If Me.Modified Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Me.Modified = False
        End If
        If DBDataset.Languages.Count <= 0 Then Return sDefault
        If DBDataset.Languages.Rows(0).IsNull(pKey(sKey)) Then Return sDefault

        Return DBDataset.Languages.Rows(0).Item(pKey(sKey))
    End Function
End Class
