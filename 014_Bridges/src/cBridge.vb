' Holds one row of the Bridges table in public fields and moves it between the database and an
' external program launch. Insert, Update, Delete and LoadObjectWithData each build SQL against
' Bridges through objDB, so objDB must be set before any of them runs. LoadObjectFromRow copies a
' typed row into the fields. Before a launch, FillParameters replaces bracketed placeholders in
' BridgeParameters with caller values. LaunchBridgeApplication then starts BridgeApplication once
' for each "|"-separated argument, and SetFocusWithNewThread hands window focusing to a Win32Lib
' helper.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DataWrk
Imports System.Windows.Forms

Public Class cBridge
    Public ID As Integer
    Public ButtonTitle As String
    Public BridgeApplication As String 'το path της εφαρμογής
    Public BridgeParameters As String 'οι παράμετροι που θα σταλούν στο bridge app
    Public BridgeHide As Boolean 'Εάν το Bridge πρέπει να κρυφτεί από την οθόνη. Δε χρειάζεται να εμφανιστεί σαν επιλογή
    Public Timeout As Integer 'το χρονικό διάστημα που θα περιμένουμε την εναρξη - φόρτωση της εφαρμογής για να δοση το focus
    Public ProcessName As String '--Το processname που θα παει το focus. 
    Public objDB As cData

    Public Sub Insert()
        ' The query only gives the adapter its Bridges select; the new row is built in an empty
        ' dsBridges and nothing is filled here.
        Dim sSQL As String = "SELECT * FROM Bridges WHERE ID=-1"
        Dim myAdapter As IDataAdapter = objDB.GetDataAdapter(sSQL)
        ' Maps the adapter's default "Table" result name to the typed Bridges table, so
        ' UpdateDataset writes to the right table.
        myAdapter.TableMappings.Add("Table", "Bridges")
        Dim oDS As New dsBridges

        Dim MyRow As dsBridges.BridgesRow = oDS.Bridges.NewBridgesRow()


        With MyRow
            ' The key comes from objDB.GetNewID, not from the database, and is copied back into
            ' the ID field after the save.
            .ID = objDB.GetNewID()
            .ButtonTitle = ButtonTitle
            .BridgeApplication = BridgeApplication
            .BridgeParameters = BridgeParameters
            .BridgeHide = BridgeHide
            .ProcessName = ProcessName
            .Timeout = Timeout
        End With

        oDS.Bridges.Rows.Add(MyRow)

        objDB.DBFace.UpdateDataset(oDS, myAdapter)

        ' From here on, Update and Delete on this same object act on the new row.
        ID = MyRow.ID
    End Sub
    Public Sub Update()
        Dim sSQL As String = "SELECT * FROM Bridges WHERE ID=" & ID
        Dim myAdapter As IDataAdapter = objDB.GetDataAdapter(sSQL)
        myAdapter.TableMappings.Add("Table", "Bridges")
        Dim oDS As New dsBridges

        myAdapter.Fill(oDS)
        ' Assumes a row with this ID exists; if the query returns none, oDS.Bridges(0) throws.
        Dim MyRow As dsBridges.BridgesRow = oDS.Bridges(0)

        With MyRow
            .ButtonTitle = ButtonTitle
            .BridgeApplication = BridgeApplication
            .BridgeParameters = BridgeParameters
            .BridgeHide = BridgeHide
            .ProcessName = ProcessName
            .Timeout = Timeout
        End With

        objDB.DBFace.UpdateDataset(oDS, myAdapter)
    End Sub
    ''' <summary>
    ''' objDB is not set here, so callers must assign it separately, as cBridgesCollection does
    ''' after each load.
    ''' </summary>
    Public Sub LoadObjectFromRow(ByVal row As dsBridges.BridgesRow)
        With row
            ID = .ID
            ButtonTitle = .ButtonTitle
            BridgeApplication = .BridgeApplication
            BridgeParameters = .BridgeParameters
            BridgeHide = .BridgeHide
            ProcessName = .ProcessName
            Timeout = .Timeout
        End With

    End Sub
    Public Sub Delete()
        Dim sSQL As String = "DELETE FROM Bridges WHERE ID = " & ID
        Try
            objDB.ExecuteSQL(sSQL, Nothing)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns False both when strID is not an integer, such as "abc", and when no row has that ID.
    ''' On True the fields hold the first matching row.
    ''' </summary>
    Public Function LoadObjectWithData(ByVal strID As String) As Boolean
        Dim iID As Integer
        If Not Integer.TryParse(strID, iID) Then
            Return False
        End If
        Dim sSQL As String = "SELECT * FROM Bridges WHERE ID=" & iID

        Dim oDS As New dsBridges
        Dim dt As DataSet = objDB.GetDataSet(sSQL)

        ' Merging the untyped result into the typed Bridges table gives typed row access; columns
        ' are matched by name.
        oDS.Bridges.Merge(dt.Tables(0))
        If (oDS.Bridges.Rows.Count > 0) Then
            Dim row As dsBridges.BridgesRow = oDS.Bridges(0)

            With row
                LoadObjectFromRow(row)
            End With
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Overwrites the stored template in place. For example, "[.ID.]|[.PhoneNumber.]" with id "42"
    ''' and Phone1 "2101234567" becomes "42|2101234567". [.PhoneNumber.] is filled with Phone1, the
    ''' same value as [.Phone1.].
    ''' </summary>
    Public Sub FillParameters(ByVal id As String, ByVal FirstName As String, ByVal LastName As String, ByVal Phone1 As String, ByVal Phone2 As String, ByVal Phone3 As String, ByVal Phone4 As String, ByVal sAppPath As String, ByVal strBirthDate As String, ByVal strAMKA As String, ByVal strCity As String, ByVal strAddress As String)
        BridgeParameters = BridgeParameters.Replace("[.ID.]", id)
        BridgeParameters = BridgeParameters.Replace("[.FirstName.]", FirstName)
        BridgeParameters = BridgeParameters.Replace("[.LastName.]", LastName)
        BridgeParameters = BridgeParameters.Replace("[.Phone1.]", Phone1)
        BridgeParameters = BridgeParameters.Replace("[.Phone2.]", Phone2)
        BridgeParameters = BridgeParameters.Replace("[.Phone3.]", Phone3)
        BridgeParameters = BridgeParameters.Replace("[.Phone4.]", Phone4)
        BridgeParameters = BridgeParameters.Replace("[.AppPath.]", sAppPath)
        BridgeParameters = BridgeParameters.Replace("[.Birthdate.]", strBirthDate)
        BridgeParameters = BridgeParameters.Replace("[.AMKA.]", strAMKA)
        BridgeParameters = BridgeParameters.Replace("[.City.]", strCity)
        BridgeParameters = BridgeParameters.Replace("[.Address.]", strAddress)
        BridgeParameters = BridgeParameters.Replace("[.PhoneNumber.]", Phone1)

    End Sub

    Public Function LaunchBridgeApplication(ByVal sAppPath As String) As Diagnostics.Process
        Dim myProcess As New Diagnostics.Process
        Dim myProcessStartInfo As New Diagnostics.ProcessStartInfo

        ' [.AppPath.] is replaced here in the application path as well. In BridgeParameters it is
        ' replaced only by FillParameters.
        myProcessStartInfo.FileName = BridgeApplication.Replace("[.AppPath.]", sAppPath)
        myProcessStartInfo.WindowStyle = ProcessWindowStyle.Normal
        ' With shell execute, FileName may be a document or URL opened by its associated program,
        ' not only an executable.
        myProcessStartInfo.UseShellExecute = True

        'να υποστερίζει περισσοτέρες από μία παραμέτρους που χωρίζονται με "|"
        If BridgeParameters.Trim <> "" Then

            ' Each non-blank segment starts a separate process with that segment as its whole
            ' argument string, so "a||b" starts the program twice, with "a" and then "b". Only the
            ' last Process is returned. A value such as "|" passes the check above but starts
            ' nothing, which returns the unstarted Process created at the top.
            For Each str As String In BridgeParameters.Split("|")
                If str.Trim = "" Then
                    Continue For
                End If
                myProcessStartInfo.Arguments = str

                myProcess = Diagnostics.Process.Start(myProcessStartInfo)
            Next
        Else
            myProcess = Diagnostics.Process.Start(myProcessStartInfo)
        End If

        Return (myProcess)
    End Function
    ''' <summary>
    ''' Copies every field, including the shared objDB reference. Because strings are immutable,
    ''' FillParameters on the copy leaves the original's template unchanged.
    ''' </summary>
    Public Sub New(ByVal oBridge As cBridge)
        With oBridge
            Me.ID = .ID
            Me.ButtonTitle = .ButtonTitle
            Me.BridgeApplication = .BridgeApplication
            Me.BridgeParameters = .BridgeParameters
            Me.BridgeHide = .BridgeHide
            Me.ProcessName = .ProcessName
            Me.Timeout = .Timeout
            Me.objDB = .objDB
        End With
    End Sub

    ''' <summary>
    ''' Only forwards to Win32Lib. The Timeout field is not read here, so the caller must pass it
    ''' in.
    ''' </summary>
    Public Sub SetFocusWithNewThread(ByVal strAppName As String, ByVal timeout As Integer, ByVal errorsAllowed As Integer, ByVal ErrorSleepDuration As Integer)
        Dim oWin32WindowsForms As Win32Lib.cWin32WindowsForms = New Win32Lib.cWin32WindowsForms()
        oWin32WindowsForms.SetFocusWithNewThread(strAppName, timeout, errorsAllowed, ErrorSleepDuration)

    End Sub

    Public Sub New()

    End Sub
End Class
