' Typed DataSet ReportOdontiatrikesErgasiesSynolaDataset (designer-style code): tables ReportOdontiatrikesErgasiesSynola.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class ReportOdontiatrikesErgasiesSynolaDataset
    Inherits Global.System.Data.DataSet
    Private tableReportOdontiatrikesErgasiesSynola As ReportOdontiatrikesErgasiesSynolaDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ReportOdontiatrikesErgasiesSynolaDataset"
        Me.tableReportOdontiatrikesErgasiesSynola = New ReportOdontiatrikesErgasiesSynolaDataTable()
        MyBase.Tables.Add(Me.tableReportOdontiatrikesErgasiesSynola)
    End Sub
    Public ReadOnly Property ReportOdontiatrikesErgasiesSynola() As ReportOdontiatrikesErgasiesSynolaDataTable
        Get
            Return Me.tableReportOdontiatrikesErgasiesSynola
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ReportOdontiatrikesErgasiesSynolaDataset = CType(MyBase.Clone, ReportOdontiatrikesErgasiesSynolaDataset)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableReportOdontiatrikesErgasiesSynola = CType(MyBase.Tables("ReportOdontiatrikesErgasiesSynola"), ReportOdontiatrikesErgasiesSynolaDataTable)
        If (Not (Me.tableReportOdontiatrikesErgasiesSynola) Is Nothing) Then Me.tableReportOdontiatrikesErgasiesSynola.InitVars()
    End Sub
    Partial Public Class ReportOdontiatrikesErgasiesSynolaDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReportOdontiatrikesErgasiesSynolaRow)
        Private columnTreatmentWork As Global.System.Data.DataColumn
        Private columnTreatAllCount As Global.System.Data.DataColumn
        Private columnTreatWithPriceCount As Global.System.Data.DataColumn
        Private columnPriceTotal As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ReportOdontiatrikesErgasiesSynola"
            Me.columnTreatmentWork = MyBase.Columns.Add("TreatmentWork", GetType(Integer))
            Me.columnTreatAllCount = MyBase.Columns.Add("TreatAllCount", GetType(Integer))
            Me.columnTreatWithPriceCount = MyBase.Columns.Add("TreatWithPriceCount", GetType(Integer))
            Me.columnPriceTotal = MyBase.Columns.Add("PriceTotal", GetType(Double))
            Me.columnDescription = MyBase.Columns.Add("Description", GetType(String))
        End Sub
        Friend Sub InitVars()
            Me.columnTreatmentWork = MyBase.Columns("TreatmentWork")
            Me.columnTreatAllCount = MyBase.Columns("TreatAllCount")
            Me.columnTreatWithPriceCount = MyBase.Columns("TreatWithPriceCount")
            Me.columnPriceTotal = MyBase.Columns("PriceTotal")
            Me.columnDescription = MyBase.Columns("Description")
        End Sub
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportOdontiatrikesErgasiesSynolaRow
            Get
                Return CType(Me.Rows(index), ReportOdontiatrikesErgasiesSynolaRow)
            End Get
        End Property
        Public Function NewReportOdontiatrikesErgasiesSynolaRow() As ReportOdontiatrikesErgasiesSynolaRow
            Return CType(Me.NewRow, ReportOdontiatrikesErgasiesSynolaRow)
        End Function
        Public Sub AddReportOdontiatrikesErgasiesSynolaRow(ByVal row As ReportOdontiatrikesErgasiesSynolaRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ReportOdontiatrikesErgasiesSynolaDataTable = CType(MyBase.Clone, ReportOdontiatrikesErgasiesSynolaDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReportOdontiatrikesErgasiesSynolaDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReportOdontiatrikesErgasiesSynolaRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReportOdontiatrikesErgasiesSynolaRow)
        End Function
    End Class
    Partial Public Class ReportOdontiatrikesErgasiesSynolaRow
        Inherits Global.System.Data.DataRow
        Private tableReportOdontiatrikesErgasiesSynola As ReportOdontiatrikesErgasiesSynolaDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReportOdontiatrikesErgasiesSynola = CType(Me.Table, ReportOdontiatrikesErgasiesSynolaDataTable)
        End Sub
        Public Property TreatmentWork() As Integer
            Get
                Return CType(Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("TreatmentWork")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("TreatmentWork")) = value
            End Set
        End Property
        Public Property TreatAllCount() As Integer
            Get
                Return CType(Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("TreatAllCount")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("TreatAllCount")) = value
            End Set
        End Property
        Public Property TreatWithPriceCount() As Integer
            Get
                Return CType(Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("TreatWithPriceCount")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("TreatWithPriceCount")) = value
            End Set
        End Property
        Public Property PriceTotal() As Double
            Get
                Return CType(Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("PriceTotal")), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("PriceTotal")) = value
            End Set
        End Property
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("Description")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportOdontiatrikesErgasiesSynola.Columns("Description")) = value
            End Set
        End Property
    End Class
End Class
