''' <summary>
''' Holds the measurement rows of one exam as cPerioMetrisi objects and copies chosen kinds of
''' measurement from one exam to another. oDB must be set before loading or copying, because both
''' query PerioMeasures through it. Each loaded object gets the same connection so it can later
''' update or delete itself. LoadObjectsInCollection replaces the contents, while CopyMetriseis
''' writes new rows to the database and leaves the collection untouched.
''' </summary>
Public Class cPerioMetriseisCollection
    Inherits System.Collections.CollectionBase
    Private ObjDB As DataWrk.cData

    Public Sub Add(ByVal obj As cPerioMetrisi)
        List.Add(obj)
    End Sub
    Default Public Property Item(ByVal iIndex As Integer) As cPerioMetrisi
        Get
            Return CType(List.Item(iIndex), cPerioMetrisi)
        End Get
        Set(ByVal Value As cPerioMetrisi)
            List.Item(iIndex) = Value
        End Set
    End Property
    Public Property oDB() As DataWrk.cData
        Get
            Return ObjDB
        End Get
        Set(ByVal Value As DataWrk.cData)
            ObjDB = Value
        End Set
    End Property

    Public Sub LoadObjectsInCollection(ByVal PerioExamID As String)
        ' Clearing first makes a reload replace the previous exam's items instead of appending to
        ' them.
        List.Clear()
        Dim strSQL As String
        strSQL = String.Format("SELECT * FROM PerioMeasures WHERE PerioExamID = {0}", PerioExamID)
        Dim dsPerioGrid As New dsPerio()
        Dim ds As DataSet = ObjDB.GetDataSet(strSQL)

        ' Merging into the typed table gives typed PerioMeasuresRow access to the untyped query
        ' result.
        dsPerioGrid.PerioMeasures.Merge(ds.Tables(0))
        For Each row As dsPerio.PerioMeasuresRow In dsPerioGrid.PerioMeasures
            Dim oPerMetrisi As New cPerioMetrisi
            With row
                oPerMetrisi.LoadObjectFromRow(row)
                oPerMetrisi.objDB = oDB
                Me.Add(oPerMetrisi)
            End With
        Next
    End Sub

    Public Sub CopyMetriseis(ByVal SourceExam As cPerioExam, ByVal TargetExam As cPerioExam, ByVal bPD As Boolean, ByVal bRecession As Boolean, _
               ByVal bFurcation As Boolean, ByVal bDiagnosis As Boolean, ByVal bMobility As Boolean, ByVal bPrognosis As Boolean, _
               ByVal bBleeding As Boolean, ByVal bCalculus As Boolean, ByVal bPlaque As Boolean, ByVal bSuppuration As Boolean, ByVal bSkipped As Boolean)
        Dim strSQL As String
        ' This adapter is used only for writing. Its query on ID -1 ties it to the PerioMeasures
        ' table, and the empty typed dataset below collects the rows to insert.
        strSQL = "SELECT * FROM PerioMeasures WHERE ID=-1"
        Dim acPerioMeasures As System.Data.IDataAdapter = ObjDB.GetDataAdapter(strSQL)
        acPerioMeasures.TableMappings.Add("Table", "PerioMeasures")
        Dim dscPerioMeasuresEmpty As New dsPerio
        strSQL = String.Format("SELECT * FROM PerioMeasures WHERE PerioExamID = {0}", SourceExam.ID)
        Dim dsPerioMeasures As New dsPerio
        Dim ds As DataSet = ObjDB.GetDataSet(strSQL)

        ' Ignore drops any result column that the typed table does not define.
        dsPerioMeasures.PerioMeasures.Merge(ds.Tables(0), True, System.Data.MissingSchemaAction.Ignore)
        Dim bInsert As Boolean
        For Each row As dsPerio.PerioMeasuresRow In dsPerioMeasures.PerioMeasures
            bInsert = False
            ' Cases use raw MetrisiEnum numbers; 2 and any unlisted value reach Case Else and are
            ' never copied.
            Select Case row.MetrisiEnum
                Case 0
                    If bPD = True Then bInsert = True
                Case 1
                    If bRecession = True Then bInsert = True
                Case 6
                    If bPrognosis = True Then bInsert = True
                Case 4
                    If bMobility = True Then bInsert = True
                Case 8
                    If bSkipped = True Then bInsert = True
                Case 7
                    ' A flag survives only if it is set on the source row and also requested. The
                    ' other flags are cleared, and the row is copied only if at least one flag
                    ' survives. Example: a source with Bleeding and Plaque, with only bPlaque
                    ' asked, is copied with Plaque alone.
                    Dim bBleed As Boolean = False
                    Dim bCal As Boolean = False
                    Dim bPl As Boolean = False
                    Dim bSup As Boolean = False
                    If (row.Bleeding = True) And (bBleeding = True) Then bBleed = True
                    If (row.Calculus = True) And (bCalculus = True) Then bCal = True
                    If (row.Plaque = True) And (bPlaque = True) Then bPl = True
                    If (row.Suppuration = True) And (bSuppuration = True) Then bSup = True
                    If bBleed = True OrElse bCal = True OrElse bPl = True OrElse bSup = True Then
                        row.Bleeding = bBleed
                        row.Calculus = bCal
                        row.Plaque = bPl
                        row.Suppuration = bSup
                        bInsert = True
                    End If
                Case 3
                    If bFurcation = True Then bInsert = True
                Case 5
                    If bDiagnosis = True Then bInsert = True
                Case Else
            End Select
            If bInsert = True Then
                ' The target exam ID is set on the in-memory source row before the values are
                ' copied, so the new row belongs to TargetExam. Added rows are sent as inserts by
                ' an adapter update.
                row.PerioExamID = TargetExam.ID
                Dim rowNew As dsPerio.PerioMeasuresRow
                rowNew = dscPerioMeasuresEmpty.PerioMeasures.NewPerioMeasuresRow()
                rowNew.ItemArray = row.ItemArray
                dscPerioMeasuresEmpty.PerioMeasures.Rows.Add(rowNew)
                bInsert = False
            End If

        Next
        ObjDB.DBFace.UpdateDataset(dscPerioMeasuresEmpty, acPerioMeasures)
    End Sub
End Class
