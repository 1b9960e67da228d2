' Typed DataSet ReportAsfalistikaTameiaSynolla (designer-style code): tables ReportAsfalistikaTameiaSynolla.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class ReportAsfalistikaTameiaSynolla
    Inherits Global.System.Data.DataSet
    Private tableReportAsfalistikaTameiaSynolla As ReportAsfalistikaTameiaSynollaDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ReportAsfalistikaTameiaSynolla"
        Me.tableReportAsfalistikaTameiaSynolla = New ReportAsfalistikaTameiaSynollaDataTable()
        MyBase.Tables.Add(Me.tableReportAsfalistikaTameiaSynolla)
    End Sub
    Public ReadOnly Property _ReportAsfalistikaTameiaSynolla() As ReportAsfalistikaTameiaSynollaDataTable
        Get
            Return Me.tableReportAsfalistikaTameiaSynolla
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ReportAsfalistikaTameiaSynolla = CType(MyBase.Clone, ReportAsfalistikaTameiaSynolla)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableReportAsfalistikaTameiaSynolla = CType(MyBase.Tables("ReportAsfalistikaTameiaSynolla"), ReportAsfalistikaTameiaSynollaDataTable)
        If (Not (Me.tableReportAsfalistikaTameiaSynolla) Is Nothing) Then Me.tableReportAsfalistikaTameiaSynolla.InitVars()
    End Sub
    Partial Public Class ReportAsfalistikaTameiaSynollaDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReportAsfalistikaTameiaSynollaRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnCountAsfalTameio As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ReportAsfalistikaTameiaSynolla"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnDescription = MyBase.Columns.Add("Description", GetType(String))
            Me.columnCountAsfalTameio = MyBase.Columns.Add("CountAsfalTameio", GetType(Integer))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnCountAsfalTameio = MyBase.Columns("CountAsfalTameio")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportAsfalistikaTameiaSynollaRow
            Get
                Return CType(Me.Rows(index), ReportAsfalistikaTameiaSynollaRow)
            End Get
        End Property
        Public Function NewReportAsfalistikaTameiaSynollaRow() As ReportAsfalistikaTameiaSynollaRow
            Return CType(Me.NewRow, ReportAsfalistikaTameiaSynollaRow)
        End Function
        Public Sub AddReportAsfalistikaTameiaSynollaRow(ByVal row As ReportAsfalistikaTameiaSynollaRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ReportAsfalistikaTameiaSynollaDataTable = CType(MyBase.Clone, ReportAsfalistikaTameiaSynollaDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReportAsfalistikaTameiaSynollaDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReportAsfalistikaTameiaSynollaRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReportAsfalistikaTameiaSynollaRow)
        End Function
    End Class
    Partial Public Class ReportAsfalistikaTameiaSynollaRow
        Inherits Global.System.Data.DataRow
        Private tableReportAsfalistikaTameiaSynolla As ReportAsfalistikaTameiaSynollaDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReportAsfalistikaTameiaSynolla = CType(Me.Table, ReportAsfalistikaTameiaSynollaDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableReportAsfalistikaTameiaSynolla.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAsfalistikaTameiaSynolla.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableReportAsfalistikaTameiaSynolla.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableReportAsfalistikaTameiaSynolla.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableReportAsfalistikaTameiaSynolla.Columns("Description")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAsfalistikaTameiaSynolla.Columns("Description")) = value
            End Set
        End Property
        Public Property CountAsfalTameio() As Integer
            Get
                Return CType(Me(Me.tableReportAsfalistikaTameiaSynolla.Columns("CountAsfalTameio")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAsfalistikaTameiaSynolla.Columns("CountAsfalTameio")) = value
            End Set
        End Property
    End Class
End Class
