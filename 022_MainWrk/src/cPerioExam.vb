' Inserts, updates, loads and deletes one PerioExams row through the cData in objDB, which must be
' set before any of these calls. Insert and Update write a typed dsPerio row back with
' UpdateDataset. LoadObjectWithData and LoadObjectFromRow copy a stored row into the public
' fields.
Imports DataWrk
Imports GenLib.modPublicFunctions
Public Class cPerioExam
    Public ID As Integer
    Public AstheniID As Integer
    Public ExamDate As Date
    Public Provider As New cProvider
    Public Notes As String
    Public objDB As DataWrk.cData

    Public Sub Insert()
        Dim strSQL As String = "SELECT * FROM PerioExams WHERE ID=-1"

        Dim dap As System.Data.IDataAdapter = Me.objDB.GetDataAdapter(strSQL)
        ' Mapping the adapter's default "Table" source onto PerioExams lets UpdateDataset match
        ' the typed table to this adapter.
        dap.TableMappings.Add("Table", "PerioExams")
        Dim ds As New dsPerio
        Dim NewRow As dsPerio.PerioExamsRow = ds.PerioExams.NewPerioExamsRow
        With NewRow
            ' The ID comes from GetNewID and is copied back into Me.ID at the end, so later Update
            ' and Delete calls address the new row. A Provider.ID of 0 or less leaves ProviderID
            ' unassigned.
            .ID = CType(Me.objDB.GetNewID, Integer)
            .ExamDate = Me.ExamDate
            If Me.Provider.ID > 0 Then .ProviderID = Me.Provider.ID
            .Notes = Me.Notes
            .AstheniID = Me.AstheniID
        End With
        ds.PerioExams.Rows.Add(NewRow)

        objDB.DBFace.UpdateDataset(ds, dap)

        Me.ID = NewRow.ID
    End Sub

    Public Sub Update()
        Dim strSQL As String = "SELECT * FROM PerioExams WHERE ID=" & Me.ID
        Dim dap As System.Data.IDataAdapter = Me.objDB.GetDataAdapter(strSQL)
        dap.TableMappings.Add("Table", "PerioExams")
        Dim ds As New dsPerio
        dap.Fill(ds)
        ' Uses the first fetched row, so Update throws when no row has Me.ID. Unlike Insert, a
        ' Provider.ID of 0 or less here writes ProviderID as null.
        Dim NewRow As dsPerio.PerioExamsRow = ds.PerioExams(0)
        With NewRow
            .ID = Me.ID
            .ExamDate = Me.ExamDate
            If Me.Provider.ID > 0 Then
                .ProviderID = Me.Provider.ID
            Else
                NewRow.SetProviderIDNull()
            End If
            .Notes = Me.Notes
            .AstheniID = Me.AstheniID
        End With
        objDB.DBFace.UpdateDataset(ds, dap)
    End Sub

    Public Sub LoadObjectFromRow(ByVal row As dsPerio.PerioExamsRow)
        With row
            Me.ID = .ID
            Me.ExamDate = .ExamDate
            ' A null ProviderID leaves Provider.ID at whatever value it already held.
            If Not .IsProviderIDNull Then Me.Provider.ID = .ProviderID
            Me.Notes = .Notes
            Me.AstheniID = .AstheniID
        End With
    End Sub

    Public Sub Delete()
        Dim SQL(1) As String
        ' Measurements tied to the exam are deleted before the exam row itself.
        SQL(0) = "DELETE FROM PerioMeasures WHERE PerioExamID = " & Me.ID
        SQL(1) = "DELETE FROM PerioExams WHERE ID = " & Me.ID
        Try
            Me.objDB.ExecuteSQLArray(SQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function LoadObjectWithData(ByVal strID As String) As Boolean
        Dim strSQL As String = "SELECT * FROM PerioExams WHERE ID=" & CInt(strID)
        Dim ds As New dsPerio
        Dim ds1 As DataSet = Me.objDB.GetDataSet(strSQL)
        ds.PerioExams.Merge(ds1.Tables(0))
        ' Returns False and leaves every field unchanged when no exam has that ID.
        If ds.PerioExams.Rows.Count <= 0 Then
            Return False
        End If
        Dim row As dsPerio.PerioExamsRow = ds.PerioExams(0)
        With row
            LoadObjectFromRow(row)
        End With
        Return True
    End Function

End Class
