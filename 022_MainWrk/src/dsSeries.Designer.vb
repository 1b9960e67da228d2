' Typed DataSet dsSeries (designer-style code): tables SERIES.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsSeries
    Inherits Global.System.Data.DataSet
    Private tableSERIES As SERIESDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsSeries"
        Me.tableSERIES = New SERIESDataTable()
        MyBase.Tables.Add(Me.tableSERIES)
    End Sub
    Public ReadOnly Property SERIES() As SERIESDataTable
        Get
            Return Me.tableSERIES
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsSeries = CType(MyBase.Clone, dsSeries)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableSERIES = CType(MyBase.Tables("SERIES"), SERIESDataTable)
        If (Not (Me.tableSERIES) Is Nothing) Then Me.tableSERIES.InitVars()
    End Sub
    Partial Public Class SERIESDataTable
        Inherits Global.System.Data.TypedTableBase(Of SERIESRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnNAME As Global.System.Data.DataColumn
        Private columnABBREVIATION As Global.System.Data.DataColumn
        Private columnSERIAL_NUMBER As Global.System.Data.DataColumn
        Private columnSERIES_TYPE As Global.System.Data.DataColumn
        Private columnE_INVOICE_TYPE As Global.System.Data.DataColumn
        Private columnDEFAULT As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SERIES"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnNAME = MyBase.Columns.Add("NAME", GetType(String))
            Me.columnABBREVIATION = MyBase.Columns.Add("ABBREVIATION", GetType(String))
            Me.columnSERIAL_NUMBER = MyBase.Columns.Add("SERIAL_NUMBER", GetType(Long))
            Me.columnSERIES_TYPE = MyBase.Columns.Add("SERIES_TYPE", GetType(Short))
            Me.columnE_INVOICE_TYPE = MyBase.Columns.Add("E_INVOICE_TYPE", GetType(Integer))
            Me.columnDEFAULT = MyBase.Columns.Add("DEFAULT", GetType(Short))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnABBREVIATION = MyBase.Columns("ABBREVIATION")
            Me.columnSERIAL_NUMBER = MyBase.Columns("SERIAL_NUMBER")
            Me.columnSERIES_TYPE = MyBase.Columns("SERIES_TYPE")
            Me.columnE_INVOICE_TYPE = MyBase.Columns("E_INVOICE_TYPE")
            Me.columnDEFAULT = MyBase.Columns("DEFAULT")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAME
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SERIESRow
            Get
                Return CType(Me.Rows(index), SERIESRow)
            End Get
        End Property
        Public Function NewSERIESRow() As SERIESRow
            Return CType(Me.NewRow, SERIESRow)
        End Function
        Public Sub AddSERIESRow(ByVal row As SERIESRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SERIESDataTable = CType(MyBase.Clone, SERIESDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SERIESDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SERIESRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SERIESRow)
        End Function
    End Class
    Partial Public Class SERIESRow
        Inherits Global.System.Data.DataRow
        Private tableSERIES As SERIESDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSERIES = CType(Me.Table, SERIESDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableSERIES.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSERIES.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableSERIES.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableSERIES.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property NAME() As String
            Get
                Return CType(Me(Me.tableSERIES.Columns("NAME")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSERIES.Columns("NAME")) = value
            End Set
        End Property
        Public Property ABBREVIATION() As String
            Get
                Return CType(Me(Me.tableSERIES.Columns("ABBREVIATION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSERIES.Columns("ABBREVIATION")) = value
            End Set
        End Property
        Public Property _DEFAULT() As Short
            Get
                Return CType(Me(Me.tableSERIES.Columns("DEFAULT")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableSERIES.Columns("DEFAULT")) = value
            End Set
        End Property
    End Class
End Class

Namespace dsSeriesTableAdapters
    ''' <summary>Reads SERIES with "SELECT * FROM SERIES" and writes its changes back through the same Firebird connection.</summary>
    Public Class SERIESTableAdapter
        Inherits Global.MainWrk.FbTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM SERIES")
        End Sub
        Public Overridable Function Fill(ByVal dataTable As dsSeries.SERIESDataTable) As Integer
            Return FillTable(dataTable)
        End Function
        Public Overridable Function GetData() As dsSeries.SERIESDataTable
            Dim dataTable As New dsSeries.SERIESDataTable()
            FillTable(dataTable)
            Return dataTable
        End Function
        Public Overridable Function Update(ByVal dataTable As dsSeries.SERIESDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
