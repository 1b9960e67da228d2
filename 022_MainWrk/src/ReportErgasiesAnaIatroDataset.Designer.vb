' Typed DataSet ReportErgasiesAnaIatroDataset (designer-style code): tables ErgasiesAnaIatroDataTable.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class ReportErgasiesAnaIatroDataset
    Inherits Global.System.Data.DataSet
    Private tableErgasiesAnaIatroDataTable As ErgasiesAnaIatroDataTableDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ReportErgasiesAnaIatroDataset"
        Me.tableErgasiesAnaIatroDataTable = New ErgasiesAnaIatroDataTableDataTable()
        MyBase.Tables.Add(Me.tableErgasiesAnaIatroDataTable)
    End Sub
    Public ReadOnly Property ErgasiesAnaIatroDataTable() As ErgasiesAnaIatroDataTableDataTable
        Get
            Return Me.tableErgasiesAnaIatroDataTable
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ReportErgasiesAnaIatroDataset = CType(MyBase.Clone, ReportErgasiesAnaIatroDataset)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableErgasiesAnaIatroDataTable = CType(MyBase.Tables("ErgasiesAnaIatroDataTable"), ErgasiesAnaIatroDataTableDataTable)
        If (Not (Me.tableErgasiesAnaIatroDataTable) Is Nothing) Then Me.tableErgasiesAnaIatroDataTable.InitVars()
    End Sub
    Partial Public Class ErgasiesAnaIatroDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of ErgasiesAnaIatroDataTableRow)
        Private columnDATEADDED As Global.System.Data.DataColumn
        Private columnTOOTHNUMBER As Global.System.Data.DataColumn
        Private columnPERIOXI_FRAGMOU As Global.System.Data.DataColumn
        Private columnCONFIRMATION_DATE As Global.System.Data.DataColumn
        Private columnGEFYRAAPO As Global.System.Data.DataColumn
        Private columnGEFYRAEWS As Global.System.Data.DataColumn
        Private columnDESCRIPTION As Global.System.Data.DataColumn
        Private columnASTHENIS_ONOMA As Global.System.Data.DataColumn
        Private columnASTHENIS_EPONIMO As Global.System.Data.DataColumn
        Private columnPROVIDER_NAME As Global.System.Data.DataColumn
        Private columnPROVIDER_LAST_NAME As Global.System.Data.DataColumn
        Private columnCONF_PROVIDER_NAME As Global.System.Data.DataColumn
        Private columnCONF_PROVIDER_LAST_NAME As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ErgasiesAnaIatroDataTable"
            Me.columnDATEADDED = MyBase.Columns.Add("DATEADDED", GetType(Date))
            Me.columnTOOTHNUMBER = MyBase.Columns.Add("TOOTHNUMBER", GetType(Short))
            Me.columnPERIOXI_FRAGMOU = MyBase.Columns.Add("PERIOXI_FRAGMOU", GetType(Short))
            Me.columnCONFIRMATION_DATE = MyBase.Columns.Add("CONFIRMATION_DATE", GetType(Date))
            Me.columnGEFYRAAPO = MyBase.Columns.Add("GEFYRAAPO", GetType(Integer))
            Me.columnGEFYRAEWS = MyBase.Columns.Add("GEFYRAEWS", GetType(Integer))
            Me.columnDESCRIPTION = MyBase.Columns.Add("DESCRIPTION", GetType(String))
            Me.columnASTHENIS_ONOMA = MyBase.Columns.Add("ASTHENIS_ONOMA", GetType(String))
            Me.columnASTHENIS_EPONIMO = MyBase.Columns.Add("ASTHENIS_EPONIMO", GetType(String))
            Me.columnPROVIDER_NAME = MyBase.Columns.Add("PROVIDER_NAME", GetType(String))
            Me.columnPROVIDER_LAST_NAME = MyBase.Columns.Add("PROVIDER_LAST_NAME", GetType(String))
            Me.columnCONF_PROVIDER_NAME = MyBase.Columns.Add("CONF_PROVIDER_NAME", GetType(String))
            Me.columnCONF_PROVIDER_LAST_NAME = MyBase.Columns.Add("CONF_PROVIDER_LAST_NAME", GetType(String))
        End Sub
        Friend Sub InitVars()
            Me.columnDATEADDED = MyBase.Columns("DATEADDED")
            Me.columnTOOTHNUMBER = MyBase.Columns("TOOTHNUMBER")
            Me.columnPERIOXI_FRAGMOU = MyBase.Columns("PERIOXI_FRAGMOU")
            Me.columnCONFIRMATION_DATE = MyBase.Columns("CONFIRMATION_DATE")
            Me.columnGEFYRAAPO = MyBase.Columns("GEFYRAAPO")
            Me.columnGEFYRAEWS = MyBase.Columns("GEFYRAEWS")
            Me.columnDESCRIPTION = MyBase.Columns("DESCRIPTION")
            Me.columnASTHENIS_ONOMA = MyBase.Columns("ASTHENIS_ONOMA")
            Me.columnASTHENIS_EPONIMO = MyBase.Columns("ASTHENIS_EPONIMO")
            Me.columnPROVIDER_NAME = MyBase.Columns("PROVIDER_NAME")
            Me.columnPROVIDER_LAST_NAME = MyBase.Columns("PROVIDER_LAST_NAME")
            Me.columnCONF_PROVIDER_NAME = MyBase.Columns("CONF_PROVIDER_NAME")
            Me.columnCONF_PROVIDER_LAST_NAME = MyBase.Columns("CONF_PROVIDER_LAST_NAME")
        End Sub
        Public ReadOnly Property DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPTION
            End Get
        End Property
        Public ReadOnly Property PROVIDER_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROVIDER_NAME
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As ErgasiesAnaIatroDataTableRow
            Get
                Return CType(Me.Rows(index), ErgasiesAnaIatroDataTableRow)
            End Get
        End Property
        Public Function NewErgasiesAnaIatroDataTableRow() As ErgasiesAnaIatroDataTableRow
            Return CType(Me.NewRow, ErgasiesAnaIatroDataTableRow)
        End Function
        Public Sub AddErgasiesAnaIatroDataTableRow(ByVal row As ErgasiesAnaIatroDataTableRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ErgasiesAnaIatroDataTableDataTable = CType(MyBase.Clone, ErgasiesAnaIatroDataTableDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ErgasiesAnaIatroDataTableDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ErgasiesAnaIatroDataTableRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ErgasiesAnaIatroDataTableRow)
        End Function
    End Class
    Partial Public Class ErgasiesAnaIatroDataTableRow
        Inherits Global.System.Data.DataRow
        Private tableErgasiesAnaIatroDataTable As ErgasiesAnaIatroDataTableDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableErgasiesAnaIatroDataTable = CType(Me.Table, ErgasiesAnaIatroDataTableDataTable)
        End Sub
        Public Property DATEADDED() As Date
            Get
                Return CType(Me(Me.tableErgasiesAnaIatroDataTable.Columns("DATEADDED")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableErgasiesAnaIatroDataTable.Columns("DATEADDED")) = value
            End Set
        End Property
        Public Property TOOTHNUMBER() As Short
            Get
                Return CType(Me(Me.tableErgasiesAnaIatroDataTable.Columns("TOOTHNUMBER")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableErgasiesAnaIatroDataTable.Columns("TOOTHNUMBER")) = value
            End Set
        End Property
        Public Property PERIOXI_FRAGMOU() As Short
            Get
                Return CType(Me(Me.tableErgasiesAnaIatroDataTable.Columns("PERIOXI_FRAGMOU")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableErgasiesAnaIatroDataTable.Columns("PERIOXI_FRAGMOU")) = value
            End Set
        End Property
        Public Property CONFIRMATION_DATE() As Date
            Get
                Return CType(Me(Me.tableErgasiesAnaIatroDataTable.Columns("CONFIRMATION_DATE")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableErgasiesAnaIatroDataTable.Columns("CONFIRMATION_DATE")) = value
            End Set
        End Property
        Public Property GEFYRAAPO() As Integer
            Get
                Return CType(Me(Me.tableErgasiesAnaIatroDataTable.Columns("GEFYRAAPO")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableErgasiesAnaIatroDataTable.Columns("GEFYRAAPO")) = value
            End Set
        End Property
        Public Property GEFYRAEWS() As Integer
            Get
                Return CType(Me(Me.tableErgasiesAnaIatroDataTable.Columns("GEFYRAEWS")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableErgasiesAnaIatroDataTable.Columns("GEFYRAEWS")) = value
            End Set
        End Property
        Public Property DESCRIPTION() As String
            Get
                Return CType(Me(Me.tableErgasiesAnaIatroDataTable.Columns("DESCRIPTION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableErgasiesAnaIatroDataTable.Columns("DESCRIPTION")) = value
            End Set
        End Property
        Public Function IsPROVIDER_NAMENull() As Boolean
            Return Me.IsNull(Me.tableErgasiesAnaIatroDataTable.Columns("PROVIDER_NAME"))
        End Function
        Public Sub SetPROVIDER_NAMENull()
            Me(Me.tableErgasiesAnaIatroDataTable.Columns("PROVIDER_NAME")) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
