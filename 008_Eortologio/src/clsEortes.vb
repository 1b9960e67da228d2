' Stores feast records in one shared typed dataset that is read from and written back to an XML
' file: national feasts on a fixed day and month, and movable feasts given as a day offset from
' Easter. cEortesControler creates the dataset once and gives it and the file to each record
' object, so all of them read and write the same tables. Lookups reload the file only while
' Modified is True and then set it False, so the first lookup on each object reads the file. Saves
' and deletes find the row by its key through a DataView filter, change it, accept changes and
' rewrite the whole file as a DiffGram. Movable feasts become dates by adding ApoPasxa days to an
' Easter date computed in one of three calendar modes.
Option Strict Off
Option Explicit On

Imports GenLib
''' <summary>
''' Holds the fields of the current record plus references to the shared dataset and file; the
''' derived classes copy row values into these fields and back.
''' </summary>
Public Class cEortesBase

    ''' <summary>
    ''' Day and Month form the key of a fixed-date record; lookups that find nothing set both to -1.
    ''' </summary>
    Public Day As Integer
    Public Month As Integer
    Public Name As String
    Public Link As String
    ''' <summary>
    ''' Starts True so the first lookup loads the file; the lookups set it to False and none of the
    ''' methods here set it back to True, so later reads use the rows already in memory.
    ''' </summary>
    Public Modified As Boolean = True

    ''' <summary>
    ''' Assigned from outside, by cEortesControler or by the search methods, and shared by every
    ''' object that received it rather than owned by this one.
    ''' </summary>
    Public DBDataset As DSEortologio
    Public DatabaseFile As System.IO.FileInfo

    Public Ellinika As New cEllinika

    ''' <summary>
    ''' Empties every table before a reload, so ReadXml does not add the file's rows on top of those
    ''' already held.
    ''' </summary>
    Protected Sub ClearTableRows()
        DBDataset.Onomastikes.Rows.Clear()
        DBDataset.Ethnikes.Rows.Clear()
        DBDataset.Thriskeftikes.Rows.Clear()
        DBDataset.Pagosmies.Rows.Clear()
        DBDataset.Kinites.Rows.Clear()
        DBDataset.Simeiwseis.Rows.Clear()
        DBDataset.Options.Rows.Clear()
        DBDataset.Languages.Rows.Clear()
        DBDataset.Database.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Reloads unconditionally and leaves Modified as it was.
    ''' </summary>
    Public Sub LoadDatabase()
        ClearTableRows()
        DBDataset.ReadXml(DatabaseFile.FullName)
    End Sub

    ''' <summary>
    ''' Returns Name, so an object converted to text shows its feast name.
    ''' </summary>
    Public Overloads Overrides Function ToString() As String
        ToString = Name
    End Function
End Class
''' <summary>
''' Owns the one dataset and passes it to the six record objects, so a save through one object is
''' visible to the reads of the others without reloading.
''' </summary>
Public Class cEortesControler

    Public Onomastiki As New cEortiOnomastiki
    Public Thriskeftiki As New cEortiThriskeftiki
    Public Ethniki As New cEortiEthniki
    Public Pagosmia As New cEortiPagosmia
    Public Kiniti As New cEortiKiniti
    Public Simeiwsi As New cSimeiwsi

    Private DBDataset As New DSEortologio
    Public mDBFile As IO.FileInfo
    ''' <summary>
    ''' The setter passes the file to all six objects; assigning mDBFile directly changes only the
    ''' getter's result.
    ''' </summary>
    Public Property DatabaseFile() As IO.FileInfo
        Get
            DatabaseFile = mDBFile
        End Get
        Set(ByVal Value As IO.FileInfo)
            mDBFile = Value
            Onomastiki.DatabaseFile = Value
            Thriskeftiki.DatabaseFile = Value
            Ethniki.DatabaseFile = Value
            Pagosmia.DatabaseFile = Value
            Kiniti.DatabaseFile = Value
            Simeiwsi.DatabaseFile = Value
        End Set
    End Property

    Public Sub New()
        Onomastiki.DBDataset = DBDataset
        Thriskeftiki.DBDataset = DBDataset
        Ethniki.DBDataset = DBDataset
        Pagosmia.DBDataset = DBDataset
        Kiniti.DBDataset = DBDataset
        Simeiwsi.DBDataset = DBDataset
    End Sub
End Class
''' <summary>
''' National feasts keyed by Day and Month, with no year.
''' </summary>
Public Class cEortiEthniki
    Inherits cEortesBase
    Public Paragwga As String

    ''' <summary>
    ''' Insert-or-update by the current Day and Month: for example, Day 25 and Month 3 give the
    ''' filter "Day=25 AND Month=3", and the first matching row is updated, otherwise a new row is
    ''' added. Only Day, Month and Name are stored; Paragwga is not written.
    ''' </summary>
    Public Sub Apothikefsi()
        Dim mDV As New DataView(DBDataset.Ethnikes)
        mDV.RowFilter = "Day=" & Day & " AND Month=" & Month
        Dim mEthnikesRow As DSEortologio.EthnikesRow
        If mDV.Count <= 0 Then
            mEthnikesRow = DBDataset.Ethnikes.NewRow
            mEthnikesRow.Day = Day
            mEthnikesRow.Month = Month
            mEthnikesRow.Name = Name

            DBDataset.Ethnikes.Rows.Add(mEthnikesRow)
        Else
            mEthnikesRow = mDV.Item(0).Row
            mEthnikesRow.Day = Day
            mEthnikesRow.Month = Month
            mEthnikesRow.Name = Name
        End If
        ' AcceptChanges commits every table before writing, so the DiffGram carries current values
        ' with no pending changes.
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Deletes the first row matching the current Day and Month; with no match it returns without
    ''' writing the file.
    ''' </summary>
    Public Sub Diagrafi()
        Dim mDV As New DataView(DBDataset.Ethnikes)
        Dim mEthnikesRow As DSEortologio.EthnikesRow
        mDV.RowFilter = "Day=" & Day & " AND Month=" & Month
        If mDV.Count <= 0 Then
            Exit Sub
        Else
            mEthnikesRow = mDV.Item(0).Row
        End If
        ' Delete followed by AcceptChanges removes the row completely, so the rewritten file no
        ' longer contains it.
        mEthnikesRow.Delete()
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Reads the file on every call, whatever Modified holds, and scans the rows in table order
    ''' until the first day-and-month match.
    ''' </summary>
    Public Function LipsiStoixeiwn_old(ByVal oDate As Date) As Boolean
        ClearTableRows()
        DBDataset.ReadXml(DatabaseFile.FullName)
        For Each mEthnikesRow As DSEortologio.EthnikesRow In DBDataset.Ethnikes
            If mEthnikesRow.Day = oDate.Day And mEthnikesRow.Month = oDate.Month Then
                Day = mEthnikesRow.Day
                Month = mEthnikesRow.Month
                Name = mEthnikesRow.Name
                Return True
            End If
        Next
        Day = -1
        Month = -1
        Name = ""
        Return False
    End Function

    ''' <summary>
    ''' Fills this object's Day, Month and Name from the first row with the day and month of oDate,
    ''' ignoring the year. It returns False and sets -1, -1 and an empty name when no row matches.
    ''' </summary>
    Public Function LipsiStoixeiwn(ByVal oDate As Date) As Boolean

        If Modified = True Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim mDV As New DataView(DBDataset.Ethnikes)
        mDV.RowFilter = "Day=" & oDate.Day & " AND Month=" & oDate.Month
        If mDV.Count <= 0 Then
            Day = -1
            Month = -1
            Name = ""
            Return False
        End If

        Dim mEthnikesRow As DSEortologio.EthnikesRow = mDV.Item(0).Row
        Day = mEthnikesRow.Day
        Month = mEthnikesRow.Month
        Name = mEthnikesRow.Name
        Return True
    End Function
    ''' <summary>
    ''' The Month parameter shadows the field, so the filter uses the argument and the field is left
    ''' unchanged.
    ''' </summary>
    Public Function LipsiMonthEortes(ByVal Month As Integer) As Integer()
        Dim myEorti() As Integer
        Dim i, j As Integer
        If Modified = True Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If
        Dim mDV As New DataView(DBDataset.Ethnikes)
        mDV.RowFilter = "Month=" & Month
        i = mDV.Count
        ' i becomes the upper bound: three rows give i = 2 and an array of slots 0 to 2. With no
        ' rows the array is never dimensioned and Nothing is returned.
        If i > 0 Then
            i = i - 1
            ReDim Preserve myEorti(i)
            For j = 0 To i
                myEorti(j) = CType(mDV.Item(j).Row, DSEortologio.EthnikesRow).Day
            Next
        End If
        LipsiMonthEortes = myEorti
    End Function
    ''' <summary>
    ''' Returns new objects that share this dataset and file, one for each row whose name contains
    ''' the search text, with both strings passed through Ellinika.RemoveTono and lowered. Returns
    ''' Nothing when no row matches.
    ''' </summary>
    Public Function FindEorti(ByVal Name As String) As cEortiEthniki()
        Dim myEortes(10) As cEortiEthniki
        Dim found As Boolean
        Dim i As Integer
        If Modified = True Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        ' The parameter shadows the field, so this changes only the local search text and not this
        ' object's Name.
        Name = Ellinika.RemoveTono(Name).ToLower

        For Each mEthnikesRow As DSEortologio.EthnikesRow In DBDataset.Ethnikes
            Dim myS As String = Ellinika.RemoveTono(mEthnikesRow.Name).ToLower

            ' Equality is already covered by the IndexOf test, so any name containing the text
            ' matches. An empty search text matches every row.
            If myS.ToLower = Name Then
                found = True
            ElseIf (myS.ToLower.IndexOf(Name) > -1) Then
                found = True
            Else
                found = False
            End If
            If found = True Then
                myEortes(i) = New cEortiEthniki
                myEortes(i).DatabaseFile = DatabaseFile
                myEortes(i).DBDataset = DBDataset
                myEortes(i).Name = mEthnikesRow.Name
                myEortes(i).Day = mEthnikesRow.Day
                myEortes(i).Month = mEthnikesRow.Month
                i = i + 1
                ' Starts with slots 0 to 10. When i reaches the upper bound it doubles, for
                ' example from 10 to 20, so a free slot is always ready for the next match. The
                ' array is trimmed to i entries at the end.
                If myEortes.GetUpperBound(0) = i Then
                    ReDim Preserve myEortes(myEortes.GetUpperBound(0) * 2)
                End If
            End If
        Next
        If i = 0 Then
            Return Nothing
        Else
            ReDim Preserve myEortes(i - 1)
            Return myEortes
        End If
    End Function
End Class
''' <summary>
''' Movable feasts keyed by ApoPasxa together with Calendar, so the same offset can exist once for
''' each calendar mode.
''' </summary>
Public Class cEortiKiniti
    Inherits cEortesBase
    Public Paragwga As String
    Public ApoPasxa As Integer   'Afora th mera ths Pasxas
    Public Calendar As cCalendars.Calendar 'To Hmerologio sto opoio isxiei
    ''' <summary>
    ''' Insert-or-update keyed by ApoPasxa and the integer value of Calendar. For example, ApoPasxa
    ''' -2 gives "ApoPasxa=-2 AND Calendar=" followed by that integer. Name and Paragwga are stored
    ''' with the key.
    ''' </summary>
    Public Sub Apothikefsi()
        Dim mDV As New DataView(DBDataset.Kinites)
        mDV.RowFilter = "ApoPasxa=" & ApoPasxa & " AND Calendar=" & CInt(Calendar).ToString
        Dim mKinitesRow As DSEortologio.KinitesRow
        If mDV.Count <= 0 Then
            mKinitesRow = DBDataset.Kinites.NewRow
            mKinitesRow.ApoPasxa = ApoPasxa
            mKinitesRow.Name = Name
            mKinitesRow.Paragwga = Paragwga
            mKinitesRow.Calendar = CInt(Calendar)

            DBDataset.Kinites.Rows.Add(mKinitesRow)
        Else
            mKinitesRow = mDV.Item(0).Row
            mKinitesRow.ApoPasxa = ApoPasxa
            mKinitesRow.Name = Name
            mKinitesRow.Paragwga = Paragwga
            mKinitesRow.Calendar = CInt(Calendar)
        End If
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Deletes the first row with the current ApoPasxa and Calendar; with no match it returns
    ''' without writing the file.
    ''' </summary>
    Public Sub Diagrafi()
        Dim mDV As New DataView(DBDataset.Kinites)
        Dim mKinitesRow As DSEortologio.KinitesRow
        mDV.RowFilter = "ApoPasxa=" & ApoPasxa & " AND Calendar=" & CInt(Calendar)
        If mDV.Count <= 0 Then
            Exit Sub
        Else
            mKinitesRow = mDV.Item(0).Row
        End If
        mKinitesRow.Delete()
        DBDataset.AcceptChanges()
        DBDataset.WriteXml(DatabaseFile.FullName, Data.XmlWriteMode.DiffGram)
    End Sub

    ''' <summary>
    ''' Computes Easter for dt's year in each of the three calendar modes, moves each row by its
    ''' ApoPasxa from the Easter date of its own mode, and collects the rows that land on dt.
    ''' </summary>
    Public Function LipsiStoixeiwn(ByVal dt As Date) As cEortiKiniti()
        Dim myEortes() As cEortiKiniti
        Dim i As Integer

        If Modified = True Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim myC As New cCalendars
        Dim mKinitesRow As DSEortologio.KinitesRow
        Dim PasxaGreg As Date
        Dim PasxaGreg2 As Date
        Dim PasxaGreg3 As Date
        Dim oDate As Date
        Dim s As String = ""
        PasxaGreg = myC.EasterMallen(dt.Year, cCalendars.Calendar.GregorianDate)
        PasxaGreg2 = myC.EasterMallen(dt.Year, cCalendars.Calendar.GregorianDate_B)
        PasxaGreg3 = myC.EasterMallen(dt.Year, cCalendars.Calendar.JulianDate_A)

        ' Room for three matches; the array is trimmed to the actual count after the loop.
        ReDim myEortes(2)
        For Each mKinitesRow In DBDataset.Kinites
            Select Case mKinitesRow.Calendar
                Case cCalendars.Calendar.GregorianDate
                    oDate = PasxaGreg.AddDays(mKinitesRow.ApoPasxa)
                Case cCalendars.Calendar.GregorianDate_B
                    oDate = PasxaGreg2.AddDays(mKinitesRow.ApoPasxa)
                Case cCalendars.Calendar.JulianDate_A
                    oDate = PasxaGreg3.AddDays(mKinitesRow.ApoPasxa)
            End Select
            ' Compares dates only. For example, Easter on 20 April with ApoPasxa 49 gives 8 June,
            ' so the row matches only when dt is 8 June of that year.
            If oDate.Date.Equals(dt.Date) Then
                myEortes(i) = New cEortiKiniti
                myEortes(i).DBDataset = DBDataset
                myEortes(i).DatabaseFile = DatabaseFile
                myEortes(i).ApoPasxa = mKinitesRow.ApoPasxa
                myEortes(i).Name = mKinitesRow.Name
                myEortes(i).Paragwga = mKinitesRow.Paragwga
                myEortes(i).Calendar = mKinitesRow.Calendar
                i = i + 1
            End If
        Next
        ' With no match, clears this object's own fields as well as returning Nothing.
        If i = 0 Then
            Day = -1
            Month = -1
            Name = ""
            Paragwga = ""
            Return Nothing
        End If
        ReDim Preserve myEortes(i - 1)
        Return myEortes
    End Function
    ''' <summary>
    ''' Returns one object per movable row, with Day and Month set to the date it falls on in the
    ''' given year. The array is sized to the row count, and an empty table returns Nothing.
    ''' </summary>
    Public Function LipsiKinitwnEtous(ByVal year As Integer) As cEortiKiniti()
        Dim myEortes() As cEortiKiniti
        Dim i As Integer

        If Modified = True Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If

        Dim myC As New cCalendars
        Dim mKinitesRow As DSEortologio.KinitesRow
        Dim PasxaGreg As Date
        Dim PasxaGreg2 As Date
        Dim PasxaGreg3 As Date
        Dim oDate As Date
        Dim s As String = ""
        PasxaGreg = myC.EasterMallen(year, cCalendars.Calendar.GregorianDate)
        PasxaGreg2 = myC.EasterMallen(year, cCalendars.Calendar.GregorianDate_B)
        PasxaGreg3 = myC.EasterMallen(year, cCalendars.Calendar.JulianDate_A)

        ReDim myEortes(DBDataset.Kinites.Rows.Count - 1)
        For Each mKinitesRow In DBDataset.Kinites
            Select Case mKinitesRow.Calendar
                Case cCalendars.Calendar.GregorianDate
                    oDate = PasxaGreg.AddDays(mKinitesRow.ApoPasxa)
                Case cCalendars.Calendar.GregorianDate_B
                    oDate = PasxaGreg2.AddDays(mKinitesRow.ApoPasxa)
                Case cCalendars.Calendar.JulianDate_A
                    oDate = PasxaGreg3.AddDays(mKinitesRow.ApoPasxa)
            End Select
            myEortes(i) = New cEortiKiniti
            myEortes(i).DBDataset = DBDataset
            myEortes(i).DatabaseFile = DatabaseFile
            myEortes(i).ApoPasxa = mKinitesRow.ApoPasxa
            myEortes(i).Name = mKinitesRow.Name
            myEortes(i).Paragwga = mKinitesRow.Paragwga
            myEortes(i).Month = oDate.Month
            myEortes(i).Day = oDate.Day
            myEortes(i).Calendar = mKinitesRow.Calendar
            i = i + 1
        Next
        If i = 0 Then
            Return Nothing
        End If
        Return myEortes
    End Function
    Public Function LipsiMonthEortes(ByVal Month As Integer, ByVal Year As Integer) As Integer()
        ' Starts with 32 slots and grows when more are needed. Days come back in row order, and the
        ' same day repeats when two feasts fall on it.
        Dim myEorti(31) As Integer
        Dim i As Integer
        If Modified = True Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If
        Dim myC As New cCalendars
        Dim mKinitesRow As DSEortologio.KinitesRow
        Dim PasxaGreg As Date
        Dim PasxaGreg2 As Date
        Dim PasxaGreg3 As Date
        Dim oDate As Date
        ' Inclusive bounds of the requested month; for example, June 2025 gives 1 June to 30 June.
        Dim monthfirst As New Date(Year, Month, 1)
        Dim monthlast As New Date(Year, Month, Date.DaysInMonth(Year, Month))

        PasxaGreg = myC.EasterMallen(Year, cCalendars.Calendar.GregorianDate)
        PasxaGreg2 = myC.EasterMallen(Year, cCalendars.Calendar.GregorianDate_B)
        PasxaGreg3 = myC.EasterMallen(Year, cCalendars.Calendar.JulianDate_A)

        For Each mKinitesRow In DBDataset.Kinites
            Select Case mKinitesRow.Calendar
                Case cCalendars.Calendar.GregorianDate
                    oDate = PasxaGreg.AddDays(mKinitesRow.ApoPasxa)
                Case cCalendars.Calendar.GregorianDate_B
                    oDate = PasxaGreg2.AddDays(mKinitesRow.ApoPasxa)
                Case cCalendars.Calendar.JulianDate_A
                    oDate = PasxaGreg3.AddDays(mKinitesRow.ApoPasxa)
            End Select
            If oDate >= monthfirst And oDate <= monthlast Then
                ' Once i passes the last slot the array grows to i * 2, so the 33rd match (i = 32)
                ' enlarges it to slots 0 to 64.
                If i > myEorti.GetUpperBound(0) Then
                    ReDim Preserve myEorti(i * 2)
                End If
                myEorti(i) = oDate.Day
                i = i + 1
            End If
        Next
        ' With no match i is 0, and this produces an empty array rather than Nothing.
        ReDim Preserve myEorti(i - 1)
        Return myEorti
    End Function

    ''' <summary>
    ''' Matches on the name or on Paragwga, after both pass through RemoveTono and are lowered. The
    ''' returned objects carry Name, ApoPasxa and Calendar only, with no Day, Month or Paragwga
    ''' filled in.
    ''' </summary>
    Public Function FindEorti(ByVal Name As String) As cEortiKiniti()
        Dim myEortes(10) As cEortiKiniti
        Dim found As Boolean
        Dim i As Integer
        If Modified = True Then
            ClearTableRows()
            DBDataset.ReadXml(DatabaseFile.FullName)
            Modified = False
        End If
        ' Changes only the local search text, because the parameter shadows the Name field.
        Name = Ellinika.RemoveTono(Name).ToLower

        For Each mKinitesRow As DSEortologio.KinitesRow In DBDataset.Kinites
            Dim myS As String = Ellinika.RemoveTono(mKinitesRow.Name).ToLower
            Dim myP As String = Ellinika.RemoveTono(mKinitesRow.Paragwga).ToLower
            If myS = Name Then
                found = True
            ElseIf (myS.IndexOf(Name) > -1) Then
                found = True
            ElseIf (myP.IndexOf(Name) > -1) Then
                found = True
            Else
                found = False
            End If
            If found = True Then
                myEortes(i) = New cEortiKiniti
                myEortes(i).DatabaseFile = DatabaseFile
                myEortes(i).DBDataset = DBDataset
                myEortes(i).Name = mKinitesRow.Name
                myEortes(i).ApoPasxa = mKinitesRow.ApoPasxa
                myEortes(i).Calendar = mKinitesRow.Calendar
                i = i + 1
                ' Same doubling as the national search: it starts at 11 slots, grows when i
                ' reaches the upper bound, and is trimmed to i entries before returning.
                If myEortes.GetUpperBound(0) = i Then
                    ReDim Preserve myEortes(myEortes.GetUpperBound(0) * 2)
                End If
            End If
        Next
        If i = 0 Then
            Return Nothing
        Else
            ReDim Preserve myEortes(i - 1)
            Return myEortes
        End If
    End Function
End Class
