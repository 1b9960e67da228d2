' Typed DataSet ReportAsthenisLogTreatDataset (designer-style code): tables ReportAsthenisLogTreat.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class ReportAsthenisLogTreatDataset
    Inherits Global.System.Data.DataSet
    Private tableReportAsthenisLogTreat As ReportAsthenisLogTreatDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ReportAsthenisLogTreatDataset"
        Me.tableReportAsthenisLogTreat = New ReportAsthenisLogTreatDataTable()
        MyBase.Tables.Add(Me.tableReportAsthenisLogTreat)
    End Sub
    Public ReadOnly Property ReportAsthenisLogTreat() As ReportAsthenisLogTreatDataTable
        Get
            Return Me.tableReportAsthenisLogTreat
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ReportAsthenisLogTreatDataset = CType(MyBase.Clone, ReportAsthenisLogTreatDataset)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableReportAsthenisLogTreat = CType(MyBase.Tables("ReportAsthenisLogTreat"), ReportAsthenisLogTreatDataTable)
        If (Not (Me.tableReportAsthenisLogTreat) Is Nothing) Then Me.tableReportAsthenisLogTreat.InitVars()
    End Sub
    Partial Public Class ReportAsthenisLogTreatDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReportAsthenisLogTreatRow)
        Private columnTransactionDate As Global.System.Data.DataColumn
        Private columnPerigrafi As Global.System.Data.DataColumn
        Private columnSortOrder As Global.System.Data.DataColumn
        Private columnDisplayColor As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ReportAsthenisLogTreat"
            Me.columnTransactionDate = MyBase.Columns.Add("TransactionDate", GetType(Date))
            Me.columnPerigrafi = MyBase.Columns.Add("Perigrafi", GetType(String))
            Me.columnSortOrder = MyBase.Columns.Add("SortOrder", GetType(Integer))
            Me.columnDisplayColor = MyBase.Columns.Add("DisplayColor", GetType(Integer))
        End Sub
        Friend Sub InitVars()
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
            Me.columnPerigrafi = MyBase.Columns("Perigrafi")
            Me.columnSortOrder = MyBase.Columns("SortOrder")
            Me.columnDisplayColor = MyBase.Columns("DisplayColor")
        End Sub
        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportAsthenisLogTreatRow
            Get
                Return CType(Me.Rows(index), ReportAsthenisLogTreatRow)
            End Get
        End Property
        Public Function NewReportAsthenisLogTreatRow() As ReportAsthenisLogTreatRow
            Return CType(Me.NewRow, ReportAsthenisLogTreatRow)
        End Function
        Public Sub AddReportAsthenisLogTreatRow(ByVal row As ReportAsthenisLogTreatRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ReportAsthenisLogTreatDataTable = CType(MyBase.Clone, ReportAsthenisLogTreatDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReportAsthenisLogTreatDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReportAsthenisLogTreatRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReportAsthenisLogTreatRow)
        End Function
    End Class
    Partial Public Class ReportAsthenisLogTreatRow
        Inherits Global.System.Data.DataRow
        Private tableReportAsthenisLogTreat As ReportAsthenisLogTreatDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReportAsthenisLogTreat = CType(Me.Table, ReportAsthenisLogTreatDataTable)
        End Sub
        Public Property TransactionDate() As Date
            Get
                Return CType(Me(Me.tableReportAsthenisLogTreat.Columns("TransactionDate")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableReportAsthenisLogTreat.Columns("TransactionDate")) = value
            End Set
        End Property
        Public Function IsTransactionDateNull() As Boolean
            Return Me.IsNull(Me.tableReportAsthenisLogTreat.Columns("TransactionDate"))
        End Function
        Public Sub SetTransactionDateNull()
            Me(Me.tableReportAsthenisLogTreat.Columns("TransactionDate")) = Global.System.Convert.DBNull
        End Sub
        Public Property Perigrafi() As String
            Get
                Return CType(Me(Me.tableReportAsthenisLogTreat.Columns("Perigrafi")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAsthenisLogTreat.Columns("Perigrafi")) = value
            End Set
        End Property
        Public Property SortOrder() As Integer
            Get
                Return CType(Me(Me.tableReportAsthenisLogTreat.Columns("SortOrder")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAsthenisLogTreat.Columns("SortOrder")) = value
            End Set
        End Property
    End Class
End Class
