''' <summary>
''' Holds one stored measurement: its kind, index, value, tooth, surface, exam, four flags and date,
''' and maps it to and from a PerioMeasures row. Rows are read through LoadObjectFromRow, directly
''' or via LoadObjectWithData, and written with Insert, Update or Delete. The string conversions
''' build and parse the grid column prefixes used by cPerioGrid. Clone makes an independent copy by
''' binary serialization, which the Serializable mark allows.
''' </summary>
<Serializable()> _
Public Class cPerioMetrisi
    'Χαρακτηριστικά
    Public MetrisiEnum As PerioMetrisi
    ''' <summary>
    ''' Position within its kind. It is used as the |index suffix of grid captions and as the second
    ''' dimension of cPerioGrid's measurement array.
    ''' </summary>
    Public MetrisiIndex As Integer
    Public MetrisiValue As Integer
    ''' <summary>
    ''' Created up front so LoadObjectFromRow can set ToothID without a null check.
    ''' </summary>
    Public Tooth As New cTooth
    Public Epifaneia As Epifaneia
    Public PerioExamID As Integer
    Public DiathesimesMetriseis As New List(Of PerioMetrisi)
    Public Plaque As Boolean
    Public Calculus As Boolean
    Public Bleeding As Boolean
    Public Suppuration As Boolean
    Public ID As Integer
    Public MeasureDate As DateTime

    ''' <summary>
    ''' Connection for every database method here; it must be set before any of them is called.
    ''' </summary>
    Public objDB As DataWrk.cData

    Public Sub Insert()
        Dim sSQL As String

        ' Values are concatenated into the SQL text: enums as their numbers, booleans through
        ' DBFace.GetBool, and the date wrapped on both sides by DBFace.GetDateSQLChar.
        sSQL = "INSERT INTO PERIOMEASURES " & _
                "(PERIOEXAMID,TOOTHID,METRISIENUM,METRISIINDEX,METRISIVALUE,EPIFANEIA,PLAQUE,CALCULUS,BLEEDING,SUPPURATION,MEASUREDATE) " & _
                "VALUES (" & Me.PerioExamID & "," & Me.Tooth.ToothID & "," & CShort(Me.MetrisiEnum) & "," & Me.MetrisiIndex & "," & _
                    Me.MetrisiValue & "," & CShort(Me.Epifaneia) & "," & objDB.DBFace.GetBool(Me.Plaque) & "," & objDB.DBFace.GetBool(Me.Calculus) & "," & _
                   objDB.DBFace.GetBool(Me.Bleeding) & "," & objDB.DBFace.GetBool(Me.Suppuration) & "," & objDB.DBFace.GetDateSQLChar & DataWrk.getMySQLDateAndTime(Me.MeasureDate) & _
                   objDB.DBFace.GetDateSQLChar & ")"

        objDB.ExecuteSQL(sSQL)
        Me.ID = 0
    End Sub
    Public Sub Update(ByVal Filtered As Boolean)
        Dim sSQL As String
        ' Unfiltered finds the row by ID. Filtered uses the five-column key of exam, tooth, kind,
        ' index and Epifaneia, which does not depend on ID.
        If Not Filtered Then
            sSQL = "SELECT * FROM PerioMeasures WHERE ID = " & Me.ID
        Else
            Dim sArr(4) As String
            sArr(0) = Me.PerioExamID
            sArr(1) = Me.Tooth.ToothID
            sArr(2) = CInt(Me.MetrisiEnum)
            sArr(3) = Me.MetrisiIndex
            sArr(4) = CInt(Me.Epifaneia)
            sSQL = String.Format("SELECT * FROM PerioMeasures WHERE PerioExamID={0} AND ToothID={1} AND MetrisiEnum={2} AND MetrisiIndex={3} AND Epifaneia={4}", sArr)
        End If
        Dim adPerioMeasures As System.Data.IDataAdapter
        adPerioMeasures = objDB.GetDataAdapter(sSQL)
        adPerioMeasures.TableMappings.Add("Table", "PerioMeasures")
        Dim dsPeriosql As New dsPerio
        adPerioMeasures.Fill(dsPeriosql)

        Dim catUpdateRow As dsPerio.PerioMeasuresRow
        ' Only the first matching row is changed, and if the query finds none, Item(0) throws.
        catUpdateRow = dsPeriosql.PerioMeasures.Item(0)

        With catUpdateRow
            .PerioExamID = Me.PerioExamID
            .ToothID = Me.Tooth.ToothID
            .MetrisiEnum = CInt(Me.MetrisiEnum)
            .MetrisiIndex = Me.MetrisiIndex
            .MetrisiValue = Me.MetrisiValue
            .Epifaneia = CInt(Me.Epifaneia)
            .Plaque = Me.Plaque
            .Calculus = Me.Calculus
            .Bleeding = Me.Bleeding
            .Suppuration = Me.Suppuration
            .MeasureDate = Me.MeasureDate

        End With

        ' After the assignments the row is in Modified state, so an adapter update sends it as an
        ' update.
        objDB.DBFace.UpdateDataset(dsPeriosql, adPerioMeasures)
    End Sub
    Public Sub LoadObjectFromRow(ByVal row As dsPerio.PerioMeasuresRow)
        With row
            Me.ID = .ID
            Me.PerioExamID = .PerioExamID
            Me.Tooth.ToothID = CStr(.ToothID)
            Me.MetrisiEnum = CType(.MetrisiEnum, PerioMetrisi)
            Me.MetrisiIndex = .MetrisiIndex
            Me.MetrisiValue = .MetrisiValue
            Me.Epifaneia = CType(.Epifaneia, Epifaneia)
            Me.Plaque = .Plaque
            Me.Calculus = .Calculus
            Me.Bleeding = .Bleeding
            Me.Suppuration = .Suppuration
            Me.MeasureDate = .MeasureDate
        End With
    End Sub
    ''' <summary>
    ''' Filtered deletion removes every row that matches the five-column key, not just one.
    ''' </summary>
    Public Sub Delete(ByVal Filtered As Boolean)
        Dim sSQL As String
        If Not Filtered Then
            sSQL = "DELETE FROM PerioMeasures WHERE ID = " & Me.ID
        Else
            Dim sArr(4) As String
            sArr(0) = Me.PerioExamID
            sArr(1) = Me.Tooth.ToothID
            sArr(2) = CInt(Me.MetrisiEnum)
            sArr(3) = Me.MetrisiIndex
            sArr(4) = CInt(Me.Epifaneia)
            sSQL = String.Format("DELETE FROM PerioMeasures WHERE PerioExamID={0} AND ToothID={1} AND MetrisiEnum={2} AND MetrisiIndex={3} AND Epifaneia={4}", sArr)
        End If


        Try
            objDB.ExecuteSQL(sSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteMissingTooth()
        Dim sSQL As String
        ' Removes only this tooth's SkippedTooth marker for this exam; CStr of the enum yields its
        ' number.
        sSQL = String.Format("DELETE FROM PerioMeasures WHERE ToothID = {0} AND PerioExamID = {1} AND MetrisiEnum = {2}", Me.Tooth.ToothID, Me.PerioExamID, CStr(PerioMetrisi.SkippedTooth))
        Try
            objDB.ExecuteSQL(sSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function LoadObjectWithData(ByVal strID As String) As Boolean
        Dim sSQL As String
        sSQL = "SELECT * FROM PerioMeasures WHERE ID=" & strID
        Dim dsMeasures As New dsPerio
        Dim ds As DataSet = objDB.GetDataSet(sSQL)
        dsMeasures.PerioMeasures.Merge(ds.Tables(0))
        ' When no row exists for the ID, the object is left unchanged and False is returned.
        If dsMeasures.PerioMeasures.Rows.Count <= 0 Then
            Return False
        End If
        Dim row As dsPerio.PerioMeasuresRow = dsMeasures.PerioMeasures.Item(0)
        With row
            Me.LoadObjectFromRow(row)
        End With
        Return True
    End Function

    ''' <summary>
    ''' Sets only tooth, surface, index and the available kinds. The list is stored by reference, so
    ''' later changes the caller makes to it show here.
    ''' </summary>
    Public Sub New(ByVal oTooth As cTooth, ByVal enumEpifaneia As Epifaneia, ByVal sMetrisiIndex As Short, ByVal arrDiathesimesMetriseis As List(Of PerioMetrisi))
        Me.Tooth = oTooth
        Me.Epifaneia = enumEpifaneia
        Me.MetrisiIndex = sMetrisiIndex
        Me.DiathesimesMetriseis = arrDiathesimesMetriseis
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Kinds not listed give an empty prefix, so their captions start with an underscore.
    ''' </summary>
    Public Function MetrisiEnumToString() As String
        Select Case Me.MetrisiEnum
            Case PerioMetrisi.PocketDepth
                Return "PD"
            Case PerioMetrisi.Recession
                Return "RECESSION"
            Case PerioMetrisi.AutoCal
                Return "AUTOCAL"
            Case PerioMetrisi.Furcation
                Return "FURC"
            Case PerioMetrisi.Mobility
                Return "MOBILITY"
            Case PerioMetrisi.Diagnosis
                Return "DIAGNWSI"
            Case PerioMetrisi.Prognosis
                Return "PROGNWSI"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Reverses MetrisiEnumToString using the text before the first underscore, so
    ''' "RECESSION_..._PAR|2" gives Recession. An unknown prefix falls back to PocketDepth, and an
    ''' empty name throws because the split yields no element.
    ''' </summary>
    Public Function GetMetrisiEnumFromRowName(ByVal sRowName As String) As PerioMetrisi
        Dim splited() As String = sRowName.Split("_".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Select Case splited(0)
            Case "PD"
                Return PerioMetrisi.PocketDepth
            Case "RECESSION"
                Return PerioMetrisi.Recession
            Case "AUTOCAL"
                Return PerioMetrisi.AutoCal
            Case "FURC"
                Return PerioMetrisi.Furcation
            Case "MOBILITY"
                Return PerioMetrisi.Mobility
            Case "DIAGNWSI"
                Return PerioMetrisi.Diagnosis
            Case "PROGNWSI"
                Return PerioMetrisi.Prognosis
            Case Else
                Return PerioMetrisi.PocketDepth
        End Select
    End Function

    Public Function EpifaneiaEnumToString() As String
        Select Case Me.Epifaneia
            Case Epifaneia.Pareiaka
                Return "PAR"
            Case Epifaneia.Glwssika
                Return "GLWS"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Compares only index, Epifaneia and tooth, and ignores kind, value and exam. This overload
    ''' does not replace Object.Equals, and a Nothing argument throws.
    ''' </summary>
    Public Function Equals(ByVal Metrisi As cPerioMetrisi) As Boolean
        Dim bEquals As Boolean = False
        If Metrisi.MetrisiIndex = Me.MetrisiIndex AndAlso Metrisi.Epifaneia = Me.Epifaneia AndAlso Metrisi.Tooth.ToothID = Me.Tooth.ToothID Then
            bEquals = True
        End If
        Return bEquals
    End Function

    Public Function Clone() As cPerioMetrisi
        ' Serialization copies the whole object graph, so Tooth and the list become new instances.
        ' Every referenced field type, objDB included, must be serializable.
        Dim ms As New System.IO.MemoryStream
        Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()

        formatter.Serialize(ms, Me)
        ' Rewinding is needed because Serialize leaves the stream positioned at its end.
        ms.Seek(0, IO.SeekOrigin.Begin)

        Return CType(formatter.Deserialize(ms), cPerioMetrisi)
    End Function
End Class
