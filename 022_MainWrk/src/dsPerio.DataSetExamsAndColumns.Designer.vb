' Completes the typed DataSet dsPerio (designer-style code): the DataSet itself, the PerioExams
' table and the row-change delegates of PerioMeasures and PerioGrid.
Option Strict Off
Option Explicit On

Partial Public Class dsPerio
    Private tablePerioMeasures As PerioMeasuresDataTable
    Private tablePerioGrid As PerioGridDataTable
    Private tablePerioExams As PerioExamsDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPerio"
        Me.tablePerioMeasures = New PerioMeasuresDataTable()
        MyBase.Tables.Add(Me.tablePerioMeasures)
        Me.tablePerioGrid = New PerioGridDataTable()
        MyBase.Tables.Add(Me.tablePerioGrid)
        Me.tablePerioExams = New PerioExamsDataTable()
        MyBase.Tables.Add(Me.tablePerioExams)
    End Sub
    Public ReadOnly Property PerioMeasures() As PerioMeasuresDataTable
        Get
            Return Me.tablePerioMeasures
        End Get
    End Property
    Public ReadOnly Property PerioGrid() As PerioGridDataTable
        Get
            Return Me.tablePerioGrid
        End Get
    End Property
    Public ReadOnly Property PerioExams() As PerioExamsDataTable
        Get
            Return Me.tablePerioExams
        End Get
    End Property
    Partial Public Class PerioExamsDataTable
        Inherits Global.System.Data.TypedTableBase(Of PerioExamsRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnExamDate As Global.System.Data.DataColumn
        Private columnProviderID As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnAstheniID As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "PerioExams"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnExamDate = MyBase.Columns.Add("ExamDate", GetType(Date))
            Me.columnProviderID = MyBase.Columns.Add("ProviderID", GetType(Integer))
            Me.columnNotes = MyBase.Columns.Add("Notes", GetType(String))
            Me.columnAstheniID = MyBase.Columns.Add("AstheniID", GetType(Integer))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnExamDate = MyBase.Columns("ExamDate")
            Me.columnProviderID = MyBase.Columns("ProviderID")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnAstheniID = MyBase.Columns("AstheniID")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property ProviderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProviderID
            End Get
        End Property
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As PerioExamsRow
            Get
                Return CType(Me.Rows(index), PerioExamsRow)
            End Get
        End Property
        Public Function NewPerioExamsRow() As PerioExamsRow
            Return CType(Me.NewRow, PerioExamsRow)
        End Function
        Public Sub AddPerioExamsRow(ByVal row As PerioExamsRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PerioExamsDataTable = CType(MyBase.Clone, PerioExamsDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PerioExamsDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PerioExamsRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PerioExamsRow)
        End Function
    End Class
    Partial Public Class PerioExamsRow
        Inherits Global.System.Data.DataRow
        Private tablePerioExams As PerioExamsDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePerioExams = CType(Me.Table, PerioExamsDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablePerioExams.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePerioExams.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tablePerioExams.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tablePerioExams.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property ExamDate() As Date
            Get
                Return CType(Me(Me.tablePerioExams.Columns("ExamDate")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePerioExams.Columns("ExamDate")) = value
            End Set
        End Property
        Public Property ProviderID() As Integer
            Get
                Return CType(Me(Me.tablePerioExams.Columns("ProviderID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePerioExams.Columns("ProviderID")) = value
            End Set
        End Property
        Public Function IsProviderIDNull() As Boolean
            Return Me.IsNull(Me.tablePerioExams.Columns("ProviderID"))
        End Function
        Public Sub SetProviderIDNull()
            Me(Me.tablePerioExams.Columns("ProviderID")) = Global.System.Convert.DBNull
        End Sub
        Public Property Notes() As String
            Get
                Return CType(Me(Me.tablePerioExams.Columns("Notes")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePerioExams.Columns("Notes")) = value
            End Set
        End Property
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tablePerioExams.Columns("Notes"))
        End Function
        Public Sub SetNotesNull()
            Me(Me.tablePerioExams.Columns("Notes")) = Global.System.Convert.DBNull
        End Sub
        Public Property AstheniID() As Integer
            Get
                Return CType(Me(Me.tablePerioExams.Columns("AstheniID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePerioExams.Columns("AstheniID")) = value
            End Set
        End Property
    End Class
    Public Delegate Sub PerioMeasuresRowChangeEventHandler(ByVal sender As Object, ByVal e As PerioMeasuresRowChangeEvent)
    Public Class PerioMeasuresRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As PerioMeasuresRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As PerioMeasuresRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As PerioMeasuresRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub PerioGridRowChangeEventHandler(ByVal sender As Object, ByVal e As PerioGridRowChangeEvent)
    Public Class PerioGridRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As PerioGridRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As PerioGridRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As PerioGridRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
Partial Public Class dsPerio
    Partial Public Class PerioGridDataTable
        Public ReadOnly Property _MGJ_KATW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnMGJ_KATW_GLWS_1
            End Get
        End Property
        Public ReadOnly Property _MGJ_KATW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnMGJ_KATW_GLWS_2
            End Get
        End Property
        Public ReadOnly Property _GINGMARG_KATW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_KATW_GLWS_0
            End Get
        End Property
        Public ReadOnly Property _GINGMARG_KATW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_KATW_GLWS_1
            End Get
        End Property
        Public ReadOnly Property _GINGMARG_KATW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_KATW_GLWS_2
            End Get
        End Property
        Public ReadOnly Property _AUTOCAL_KATW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_KATW_GLWS_0
            End Get
        End Property
        Public ReadOnly Property _AUTOCAL_KATW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_KATW_GLWS_1
            End Get
        End Property
        Public ReadOnly Property _AUTOCAL_KATW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_KATW_GLWS_2
            End Get
        End Property
        Public ReadOnly Property _FURC_KATW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_KATW_GLWS_0
            End Get
        End Property
        Public ReadOnly Property _FURC_KATW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_KATW_GLWS_1
            End Get
        End Property
        Public ReadOnly Property _FURC_KATW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_KATW_GLWS_2
            End Get
        End Property
        Public ReadOnly Property MOBILITY_KATW_PARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOBILITY_KATW_PAR
            End Get
        End Property
        Public ReadOnly Property _FURC_KATW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_KATW_PAR_0
            End Get
        End Property
        Public ReadOnly Property _FURC_KATW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_KATW_PAR_1
            End Get
        End Property
        Public ReadOnly Property _FURC_KATW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_KATW_PAR_2
            End Get
        End Property
        Public ReadOnly Property _AUTOCAL_KATW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_KATW_PAR_0
            End Get
        End Property
        Public ReadOnly Property _AUTOCAL_KATW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_KATW_PAR_1
            End Get
        End Property
        Public ReadOnly Property _AUTOCAL_KATW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_KATW_PAR_2
            End Get
        End Property
        Public ReadOnly Property _GINGMARG_KATW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_KATW_PAR_0
            End Get
        End Property
        Public ReadOnly Property _GINGMARG_KATW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_KATW_PAR_1
            End Get
        End Property
        Public ReadOnly Property _GINGMARG_KATW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_KATW_PAR_2
            End Get
        End Property
        Public ReadOnly Property _MGJ_KATW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnMGJ_KATW_PAR_0
            End Get
        End Property
        Public ReadOnly Property _MGJ_KATW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnMGJ_KATW_PAR_1
            End Get
        End Property
        Public ReadOnly Property _MGJ_KATW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnMGJ_KATW_PAR_2
            End Get
        End Property
        Public ReadOnly Property _PD_KATW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_KATW_PAR_0
            End Get
        End Property
        Public ReadOnly Property _PD_KATW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_KATW_PAR_1
            End Get
        End Property
        Public ReadOnly Property _PD_KATW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_KATW_PAR_2
            End Get
        End Property
        Public ReadOnly Property TEETH_ANWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEETH_ANW
            End Get
        End Property
        Public ReadOnly Property TEETH_KATWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEETH_KATW
            End Get
        End Property
        Public ReadOnly Property TOOTH_18_BLEEDINGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOOTH_18_BLEEDING
            End Get
        End Property
        Public ReadOnly Property _RECESSION_ANW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_ANW_PAR_0
            End Get
        End Property
        Public ReadOnly Property _RECESSION_ANW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_ANW_PAR_1
            End Get
        End Property
        Public ReadOnly Property _RECESSION_ANW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_ANW_PAR_2
            End Get
        End Property
        Public ReadOnly Property _RECESSION_ANW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_ANW_GLWS_0
            End Get
        End Property
        Public ReadOnly Property _RECESSION_ANW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_ANW_GLWS_1
            End Get
        End Property
        Public ReadOnly Property _RECESSION_ANW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_ANW_GLWS_2
            End Get
        End Property
        Public ReadOnly Property _RECESSION_KATW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_KATW_GLWS_0
            End Get
        End Property
        Public ReadOnly Property _RECESSION_KATW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_KATW_GLWS_1
            End Get
        End Property
        Public ReadOnly Property _RECESSION_KATW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_KATW_GLWS_2
            End Get
        End Property
        Public ReadOnly Property _RECESSION_KATW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_KATW_PAR_0
            End Get
        End Property
        Public ReadOnly Property _RECESSION_KATW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_KATW_PAR_1
            End Get
        End Property
        Public ReadOnly Property _RECESSION_KATW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnRECESSION_KATW_PAR_2
            End Get
        End Property
        Public ReadOnly Property DIAGNWSI_ANW_PARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIAGNWSI_ANW_PAR
            End Get
        End Property
        Public ReadOnly Property DIAGNWSI_KATW_PARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIAGNWSI_KATW_PAR
            End Get
        End Property
        Public ReadOnly Property PROGNWSI_ANW_PARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROGNWSI_ANW_PAR
            End Get
        End Property
        Public ReadOnly Property PROGNWSI_KATW_PARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROGNWSI_KATW_PAR
            End Get
        End Property
        Public Function NewPerioGridRow() As PerioGridRow
            Return CType(Me.NewRow, PerioGridRow)
        End Function
        Public Sub AddPerioGridRow(ByVal row As PerioGridRow)
            Me.Rows.Add(row)
        End Sub
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PerioGridRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PerioGridRow)
        End Function
    End Class
    Partial Public Class PerioMeasuresDataTable
        Public Sub New()
            MyBase.New()
            Me.TableName = "PerioMeasures"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnPerioExamID = MyBase.Columns("PerioExamID")
            Me.columnToothID = MyBase.Columns("ToothID")
            Me.columnMetrisiEnum = MyBase.Columns("MetrisiEnum")
            Me.columnMetrisiIndex = MyBase.Columns("MetrisiIndex")
            Me.columnMetrisiValue = MyBase.Columns("MetrisiValue")
            Me.columnEpifaneia = MyBase.Columns("Epifaneia")
            Me.columnPlaque = MyBase.Columns("Plaque")
            Me.columnCalculus = MyBase.Columns("Calculus")
            Me.columnBleeding = MyBase.Columns("Bleeding")
            Me.columnSuppuration = MyBase.Columns("Suppuration")
            Me.columnMeasureDate = MyBase.Columns("MeasureDate")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property PerioExamIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPerioExamID
            End Get
        End Property
        Public ReadOnly Property ToothIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToothID
            End Get
        End Property
        Public ReadOnly Property MetrisiEnumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMetrisiEnum
            End Get
        End Property
        Public ReadOnly Property MetrisiIndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMetrisiIndex
            End Get
        End Property
        Public ReadOnly Property MetrisiValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMetrisiValue
            End Get
        End Property
        Public ReadOnly Property EpifaneiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEpifaneia
            End Get
        End Property
        Public ReadOnly Property PlaqueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlaque
            End Get
        End Property
        Public ReadOnly Property CalculusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalculus
            End Get
        End Property
        Public ReadOnly Property BleedingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBleeding
            End Get
        End Property
        Public ReadOnly Property SuppurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuppuration
            End Get
        End Property
        Public ReadOnly Property MeasureDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeasureDate
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As PerioMeasuresRow
            Get
                Return CType(Me.Rows(index), PerioMeasuresRow)
            End Get
        End Property
        Public Sub AddPerioMeasuresRow(ByVal row As PerioMeasuresRow)
            Me.Rows.Add(row)
        End Sub
    End Class
    Partial Public Class PerioMeasuresRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePerioMeasures = CType(Me.Table, PerioMeasuresDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablePerioMeasures.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePerioMeasures.IDColumn) = value
            End Set
        End Property
        Public Property PerioExamID() As Integer
            Get
                Return CType(Me(Me.tablePerioMeasures.PerioExamIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePerioMeasures.PerioExamIDColumn) = value
            End Set
        End Property
        Public Property ToothID() As Short
            Get
                Return CType(Me(Me.tablePerioMeasures.ToothIDColumn), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePerioMeasures.ToothIDColumn) = value
            End Set
        End Property
        Public Property MetrisiEnum() As Short
            Get
                Return CType(Me(Me.tablePerioMeasures.MetrisiEnumColumn), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePerioMeasures.MetrisiEnumColumn) = value
            End Set
        End Property
        Public Property MetrisiIndex() As Integer
            Get
                Return CType(Me(Me.tablePerioMeasures.MetrisiIndexColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePerioMeasures.MetrisiIndexColumn) = value
            End Set
        End Property
        Public Property MetrisiValue() As Integer
            Get
                Return CType(Me(Me.tablePerioMeasures.MetrisiValueColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePerioMeasures.MetrisiValueColumn) = value
            End Set
        End Property
        Public Property Epifaneia() As Short
            Get
                Return CType(Me(Me.tablePerioMeasures.EpifaneiaColumn), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePerioMeasures.EpifaneiaColumn) = value
            End Set
        End Property
        Public Property Plaque() As Boolean
            Get
                Return CType(Me(Me.tablePerioMeasures.PlaqueColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablePerioMeasures.PlaqueColumn) = value
            End Set
        End Property
    End Class
End Class
