' Maps one row of the AsthenwnRandevou table to this object and writes it back through SQL text
' run on the DataWrk.cData instance held in oObjDB, which must be assigned before any database
' method is called. Insert takes a fresh ID from the ASTHENWNRANDEVOU_ID_GEN generator and stamps
' CreationTime, Modify updates the row with the same ID and stamps LastModificationTime, and
' LoadObjectWithData fills the properties back from a row. Two bulk methods act on every row
' relative to the current clock, and three query functions return one Enarksi of a given IDAstheni
' as formatted text, or an empty string when no row qualifies.
Imports System.Data.SqlClient
Imports GenLib.cDateFuncs
Public Class cAstheniRandevou
    Private m_ID As String
    Public Property ID() As String
        Get
            ID = m_ID
        End Get
        Set(ByVal Value As String)
            m_ID = Value
        End Set
    End Property
    Private m_IDAstheni As String
    Public Property IDAstheni() As String
        Get
            IDAstheni = m_IDAstheni
        End Get
        Set(ByVal Value As String)
            m_IDAstheni = Value
        End Set
    End Property
    Private m_Enarksi As String
    Public Property Enarksi() As String
        Get
            Enarksi = m_Enarksi
        End Get
        Set(ByVal Value As String)
            m_Enarksi = Value
        End Set
    End Property
    Private m_Liksi As String
    Public Property Liksi() As String
        Get
            Liksi = m_Liksi
        End Get
        Set(ByVal Value As String)
            m_Liksi = Value
        End Set
    End Property
    Private m_Simioseis As String
    Public Property Simioseis() As String
        Get
            Simioseis = m_Simioseis
        End Get
        Set(ByVal Value As String)
            m_Simioseis = Value
        End Set
    End Property
    Private m_AutoDelete As Boolean
    Public Property AutoDelete() As Boolean
        Get
            AutoDelete = m_AutoDelete
        End Get
        Set(ByVal Value As Boolean)
            m_AutoDelete = Value
        End Set
    End Property
    Private m_AutoKatastasi As Boolean
    Public Property AutoKatastasi() As Boolean
        Get
            AutoKatastasi = m_AutoKatastasi
        End Get
        Set(ByVal Value As Boolean)
            m_AutoKatastasi = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as Integer while the property exposes modEnums.KatastasiRandevou, so each get and set
    ''' converts implicitly and the value goes into SQL as its integer in the Katastasi column.
    ''' Inside this class, KatastasiRandevou.Checked and KatastasiRandevou.UnChecked resolve to the
    ''' enum members, not to this instance's value.
    ''' </summary>
    Private m_KatastasiRandevou As Integer
    Public Property KatastasiRandevou() As modEnums.KatastasiRandevou
        Get
            KatastasiRandevou = m_KatastasiRandevou
        End Get
        Set(ByVal Value As modEnums.KatastasiRandevou)
            m_KatastasiRandevou = Value
        End Set
    End Property
    ''' <summary>
    ''' Shared by every method that touches the database; none of them create or open it, so it has
    ''' to be set through oObjDB first.
    ''' </summary>
    Private ObjDB As DataWrk.cData
    Public Property oObjDB() As DataWrk.cData
        Get
            oObjDB = ObjDB
        End Get
        Set(ByVal Value As DataWrk.cData)
            ObjDB = Value
        End Set
    End Property
    Private m_CreationTime As Date
    Public Property CreationTime() As Date
        Get
            CreationTime = m_CreationTime
        End Get
        Set(ByVal Value As Date)
            m_CreationTime = Value
        End Set
    End Property
    Private m_LastModificationTime As Date
    Public Property LastModificationTime() As Date
        Get
            LastModificationTime = m_LastModificationTime
        End Get
        Set(ByVal Value As Date)
            m_LastModificationTime = Value
        End Set
    End Property
    Private m_OutlookEntryId As String
    Public Property OutlookEntryId() As String
        Get
            OutlookEntryId = m_OutlookEntryId
        End Get
        Set(ByVal Value As String)
            m_OutlookEntryId = Value
        End Set
    End Property
    Private m_SyncID As Integer
    Public Property SyncID() As Integer
        Get
            SyncID = m_SyncID
        End Get
        Set(ByVal Value As Integer)
            m_SyncID = Value
        End Set
    End Property
    ''' <summary>
    ''' Of these public fields only AllDay is written, by Insert and Modify; the others are not read
    ''' or written by any method here.
    ''' </summary>
    Public AstheniOnoma As String
    Public AstheniEponimo As String
    Public AstheniPatronimo As String
    Public AstheniTil1 As String
    Public AstheniTil2 As String
    Public AstheniTil3 As String
    Public AstheniTil4 As String

    Public AstheniPerTil1 As String
    Public AstheniPerTil2 As String
    Public AstheniPerTil3 As String
    Public AstheniPerTil4 As String
    Public AllDay As Boolean
    ''' <summary>
    ''' Declared without a type, so these two are Object.
    ''' </summary>
    Public ProviderAbbreviation
    Public OperatoryAbbreviation
    Public EnarksiDate As Date


    ''' <summary>
    ''' Strings are passed through GetStrForSQL and placed inside single quotes, booleans come from
    ''' DBFace.GetBool, and the date is wrapped on both sides by DBFace.GetDateSQLChar so the
    ''' literal matches the database in use. LastModificationTime is not written, so a new row keeps
    ''' that column empty.
    ''' </summary>
    Public Sub Insert()
        Dim strSQL As String
        Dim objDataFunc As New DataWrk.DataFunctions
        ' The ID is drawn before the SQL is built because it is part of the statement; calling
        ' Insert twice on one object draws two IDs and produces two rows.
        ID = oObjDB.GetNewIdentity("ASTHENWNRANDEVOU_ID_GEN")
        CreationTime = Now
        strSQL = "INSERT INTO AsthenwnRandevou (ID,IDAstheni,Enarksi,Liksi,Simioseis,AutoDelete,AutoKatastasi,Katastasi, CreationTime, AllDay) " & _
                        "VALUES ('" & DataWrk.DataFunctions.GetStrForSQL(ID) & "','" & _
                        DataWrk.DataFunctions.GetStrForSQL(IDAstheni) & "','" & _
                        DataWrk.DataFunctions.GetStrForSQL(Enarksi) & "','" & _
                        DataWrk.DataFunctions.GetStrForSQL(Liksi) & "','" & _
                        DataWrk.DataFunctions.GetStrForSQL(Simioseis) & "'," & _
                        ObjDB.DBFace.GetBool(AutoDelete) & "," & _
                        ObjDB.DBFace.GetBool(AutoKatastasi) & "," & _
                        KatastasiRandevou & "," & _
                        ObjDB.DBFace.GetDateSQLChar & DataWrk.DataFunctions.getMySQLDateAndTime(CreationTime) & ObjDB.DBFace.GetDateSQLChar & _
                        "," & _
                        ObjDB.DBFace.GetBool(AllDay) & _
                        ")"
        ExecuteSQL(strSQL)
    End Sub
    ''' <summary>
    ''' Rewrites every column except ID and CreationTime for the row whose ID equals this object's
    ''' ID, so ID must already be set, normally by Insert or LoadObjectWithData.
    ''' </summary>
    Public Sub Modify()
        Dim strSQL As String
        Dim objDataFunc As New DataWrk.DataFunctions
        LastModificationTime = Now
        strSQL = "Update AsthenwnRandevou SET IDAstheni='" & _
                                            DataWrk.DataFunctions.GetStrForSQL(IDAstheni) & "',Enarksi='" & _
                                            DataWrk.DataFunctions.GetStrForSQL(Enarksi) & "',Liksi='" & _
                                            DataWrk.DataFunctions.GetStrForSQL(Liksi) & "',Simioseis='" & _
                                            DataWrk.DataFunctions.GetStrForSQL(Simioseis) & "', Katastasi=" & _
                                            KatastasiRandevou & ",AutoDelete=" & _
                                            ObjDB.DBFace.GetBool(AutoDelete) & ",AutoKatastasi=" & _
                                            ObjDB.DBFace.GetBool(AutoKatastasi) & ", LastModificationTime=" & _
                                            ObjDB.DBFace.GetDateSQLChar & DataWrk.DataFunctions.getMySQLDateAndTime(LastModificationTime) & ObjDB.DBFace.GetDateSQLChar & ",AllDay=" & ObjDB.DBFace.GetBool(AllDay) & " WHERE ID='" & DataWrk.DataFunctions.GetStrForSQL(ID) & "'"
        ExecuteSQL(strSQL)
    End Sub
    ''' <summary>
    ''' Removes the row named by strID, not by this object's ID; AddToSyncHelper is not used in the
    ''' statement.
    ''' </summary>
    Public Overloads Sub Delete(ByVal strID As String, Optional ByVal AddToSyncHelper As Boolean = True)
        Dim strSQL As String
        strSQL = "DELETE FROM AsthenwnRandevou WHERE ID = '" & DataWrk.DataFunctions.GetStrForSQL(strID) & "'"
        ExecuteSQL(strSQL)
    End Sub

    ''' <summary>
    ''' Bulk update independent of this object's fields: every row whose Enarksi is earlier than
    ''' now, with AutoKatastasi true and Katastasi still UnChecked, becomes Checked. For example, a
    ''' row that started yesterday with AutoKatastasi true moves to Checked, while the same row with
    ''' AutoKatastasi false keeps UnChecked. All changed rows get this call's LastModificationTime.
    ''' </summary>
    Public Sub ModifyAutoKatastasi()
        Dim strSQL As String
        Dim objDateFuncs As New GenLib.cDateFuncs
        LastModificationTime = Now
        strSQL = "UPDATE AsthenwnRandevou SET Katastasi=" & KatastasiRandevou.Checked & ", LastModificationTime=" & ObjDB.DBFace.GetDateSQLChar & DataWrk.DataFunctions.getMySQLDateAndTime(LastModificationTime) & ObjDB.DBFace.GetDateSQLChar & " WHERE Enarksi < '" & objDateFuncs.GetAmericanDateAndTime(Now) & "' AND AutoKatastasi=" & ObjDB.DBFace.GetBool(True) & " AND Katastasi=" & KatastasiRandevou.UnChecked
        ExecuteSQL(strSQL)
    End Sub
    ''' <summary>
    ''' Deletes every row flagged AutoDelete whose Liksi is already past; a row whose Enarksi is
    ''' past but whose Liksi is still ahead is kept.
    ''' </summary>
    Public Sub DeleteAutoDelete()
        Dim strSQL As String
        Dim objDateFuncs As New GenLib.cDateFuncs
        strSQL = "DELETE FROM AsthenwnRandevou WHERE AutoDelete=" & ObjDB.DBFace.GetBool(True) & " AND Liksi < '" & objDateFuncs.GetAmericanDateAndTime(Now) & "'"
        ExecuteSQL(strSQL)
    End Sub

    ''' <summary>
    ''' Only the first row the reader returns is used. Enarksi and Liksi land in String properties
    ''' through implicit conversion, and the two timestamps are assigned only when not null, so a
    ''' null column leaves the previous value in place.
    ''' </summary>
    Public Sub LoadObjectWithData(ByVal strID As String)
        Dim dr As IDataReader
        Dim strSQL As String
        strSQL = "SELECT AsthenwnRandevou.* " & _
                "FROM AsthenwnRandevou WHERE AsthenwnRandevou.ID = '" & DataWrk.DataFunctions.GetStrForSQL(strID) & "'"

        Try
            dr = oObjDB.GetDataReader(strSQL)
            dr.Read()
            ID = dr.Item("ID")
            IDAstheni = dr.Item("IDAstheni")
            Enarksi = dr.Item("Enarksi")
            Liksi = dr.Item("Liksi")
            Simioseis = dr.Item("Simioseis")
            KatastasiRandevou = dr.Item("Katastasi")
            AutoKatastasi = dr.Item("AutoKatastasi")
            AutoDelete = dr.Item("AutoDelete")
            If Not IsDBNull(dr.Item("LastModificationTime")) Then
                LastModificationTime = dr.Item("LastModificationTime")
            End If
            If Not IsDBNull(dr.Item("CreationTime")) Then
                CreationTime = dr.Item("CreationTime")
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success and on failure, so the reader is closed even when a column read
            ' throws.
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Single path for all write statements; errors from oObjDB.ExecuteSQL are rethrown to the
    ''' caller.
    ''' </summary>
    Public Sub ExecuteSQL(ByVal strSQL As String)
        Try
            oObjDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' MIN over Checked rows of one IDAstheni yields the earliest Enarksi; with no matching rows
    ''' MIN gives NULL.
    ''' </summary>
    Public Function FirstRandevou(ByVal IDAstheni As String) As String
        Dim dr As IDataReader
        Dim strStatus As String
        Dim strSQL As String = "SELECT MIN(Enarksi) as MIN_Enarksi FROM AsthenwnRandevou WHERE IDAstheni = '" & DataWrk.DataFunctions.GetStrForSQL(IDAstheni) & "' AND Katastasi=" & KatastasiRandevou.Checked
        Try
            dr = ObjDB.GetDataReader(strSQL)
            dr.Read()
            ' Concatenating with an empty string turns a DBNull result into an empty string, which
            ' is returned unformatted.
            strStatus = dr.Item("MIN_Enarksi") & ""
            If strStatus = "" Then
                Return strStatus
            End If


            ' The pattern gives abbreviated weekday, day without leading zero, abbreviated month,
            ' year and 24-hour time, using the current culture's names.
            Return Format(CDate(strStatus), "ddd, d MMM yyy, HH:mm")
        Catch ex As Exception
            Throw ex
        Finally
            If dr IsNot Nothing Then
                dr.Close()
                dr.Dispose()
            End If
        End Try
    End Function

    'μόνο τα checked Πρως το παρόν
    Public Function LastRandevou(ByVal IDAstheni As String) As String
        ' Rows are ordered by Liksi descending and only the first is read, so the row that ends
        ' latest decides, but its Enarksi is what gets returned. With no rows Read is false and an
        ' empty string is returned.
        Dim dr As IDataReader
        Dim cmd As IDbCommand
        Dim strTmp As String
        Dim strSQL As String = "SELECT Enarksi, Liksi FROM AsthenwnRandevou WHERE IDAstheni='" & DataWrk.DataFunctions.GetStrForSQL(IDAstheni) & "' AND Katastasi=" & KatastasiRandevou.Checked & " ORDER BY Liksi DESC"
        Try
            dr = ObjDB.GetDataReader(strSQL, cmd)
            If dr.Read Then
                strTmp = dr.Item("Enarksi") & ""
                Return Format(CDate(strTmp), "ddd, d MMM yyy, HH:mm")
            Else
                Return ""

            End If

        Catch ex As Exception
            Throw ex
        Finally
            If dr IsNot Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            ' The command filled in by GetDataReader is disposed together with the reader.
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Unlike FirstRandevou and LastRandevou, this reads UnChecked rows, the ones
    ''' ModifyAutoKatastasi has not yet moved, and keeps only those with Enarksi at or after now.
    ''' </summary>
    Public Function NextRandevou(ByVal IDAstheni As String) As String
        Dim dr As IDataReader
        Dim tmpDateFuncs As New GenLib.cDateFuncs
        Dim strStatus As String
        ' The same delimiter as Insert and Modify wraps the current time so the comparison is
        ' against a date literal.
        Dim strTmp As String = ObjDB.DBFace.GetDateSQLChar
        Dim strSQL As String = "SELECT MIN(Enarksi) as NEXT_Enarksi FROM AsthenwnRandevou WHERE IDAstheni = '" & DataWrk.DataFunctions.GetStrForSQL(IDAstheni) & "' AND Katastasi=" & KatastasiRandevou.UnChecked & " AND Enarksi >= " & strTmp & tmpDateFuncs.GetAmericanDateAndTime(DateTime.Now) & strTmp
        Try
            dr = ObjDB.GetDataReader(strSQL)
            dr.Read()
            ' An empty MIN result, meaning no upcoming UnChecked row, becomes an empty string and
            ' is returned before formatting.
            strStatus = dr.Item("NEXT_Enarksi") & ""
            If strStatus = "" Then
                Return strStatus
            End If
            Return Format(CDate(strStatus), "ddd, d MMM yyy, HH:mm")
        Catch ex As Exception
            Throw ex
        Finally
            If dr IsNot Nothing Then
                dr.Close()
                dr.Dispose()
            End If
        End Try
    End Function


End Class
