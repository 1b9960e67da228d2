' Typed DataSet dsEsodaEksoda (designer-style code): tables ESODA_EKSODA, ESODA_EKSODA_CATEGORIES, ESODA_EKSODA_TOTALS, tmp.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsEsodaEksoda
    Inherits Global.System.Data.DataSet
    Private tableESODA_EKSODA As ESODA_EKSODADataTable
    Private tableESODA_EKSODA_CATEGORIES As ESODA_EKSODA_CATEGORIESDataTable
    Private tableESODA_EKSODA_TOTALS As ESODA_EKSODA_TOTALSDataTable
    Private tabletmp As tmpDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEsodaEksoda"
        Me.tableESODA_EKSODA = New ESODA_EKSODADataTable()
        MyBase.Tables.Add(Me.tableESODA_EKSODA)
        Me.tableESODA_EKSODA_CATEGORIES = New ESODA_EKSODA_CATEGORIESDataTable()
        MyBase.Tables.Add(Me.tableESODA_EKSODA_CATEGORIES)
        Me.tableESODA_EKSODA_TOTALS = New ESODA_EKSODA_TOTALSDataTable()
        MyBase.Tables.Add(Me.tableESODA_EKSODA_TOTALS)
        Me.tabletmp = New tmpDataTable()
        MyBase.Tables.Add(Me.tabletmp)
    End Sub
    Public ReadOnly Property ESODA_EKSODA() As ESODA_EKSODADataTable
        Get
            Return Me.tableESODA_EKSODA
        End Get
    End Property
    Public ReadOnly Property ESODA_EKSODA_CATEGORIES() As ESODA_EKSODA_CATEGORIESDataTable
        Get
            Return Me.tableESODA_EKSODA_CATEGORIES
        End Get
    End Property
    Public ReadOnly Property ESODA_EKSODA_TOTALS() As ESODA_EKSODA_TOTALSDataTable
        Get
            Return Me.tableESODA_EKSODA_TOTALS
        End Get
    End Property
    Public ReadOnly Property tmp() As tmpDataTable
        Get
            Return Me.tabletmp
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEsodaEksoda = CType(MyBase.Clone, dsEsodaEksoda)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableESODA_EKSODA = CType(MyBase.Tables("ESODA_EKSODA"), ESODA_EKSODADataTable)
        If (Not (Me.tableESODA_EKSODA) Is Nothing) Then Me.tableESODA_EKSODA.InitVars()
        Me.tableESODA_EKSODA_CATEGORIES = CType(MyBase.Tables("ESODA_EKSODA_CATEGORIES"), ESODA_EKSODA_CATEGORIESDataTable)
        If (Not (Me.tableESODA_EKSODA_CATEGORIES) Is Nothing) Then Me.tableESODA_EKSODA_CATEGORIES.InitVars()
        Me.tableESODA_EKSODA_TOTALS = CType(MyBase.Tables("ESODA_EKSODA_TOTALS"), ESODA_EKSODA_TOTALSDataTable)
        If (Not (Me.tableESODA_EKSODA_TOTALS) Is Nothing) Then Me.tableESODA_EKSODA_TOTALS.InitVars()
        Me.tabletmp = CType(MyBase.Tables("tmp"), tmpDataTable)
        If (Not (Me.tabletmp) Is Nothing) Then Me.tabletmp.InitVars()
    End Sub
    Partial Public Class ESODA_EKSODADataTable
        Inherits Global.System.Data.TypedTableBase(Of ESODA_EKSODARow)
        Private columnID As Global.System.Data.DataColumn
        Private columnTRANSACTION_DATE As Global.System.Data.DataColumn
        Private columnCATEGORY As Global.System.Data.DataColumn
        Private columnESODA_AMOUNT As Global.System.Data.DataColumn
        Private columnEKSODA_AMOUNT As Global.System.Data.DataColumn
        Private columnNOTES As Global.System.Data.DataColumn
        Private columnHOSTID As Global.System.Data.DataColumn
        Private columnHOST_TYPE As Global.System.Data.DataColumn
        Private columnHOST_DESCRIPTION As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ESODA_EKSODA"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnTRANSACTION_DATE = MyBase.Columns.Add("TRANSACTION_DATE", GetType(Date))
            Me.columnCATEGORY = MyBase.Columns.Add("CATEGORY", GetType(Integer))
            Me.columnESODA_AMOUNT = MyBase.Columns.Add("ESODA_AMOUNT", GetType(Double))
            Me.columnEKSODA_AMOUNT = MyBase.Columns.Add("EKSODA_AMOUNT", GetType(Double))
            Me.columnNOTES = MyBase.Columns.Add("NOTES", GetType(String))
            Me.columnHOSTID = MyBase.Columns.Add("HOSTID", GetType(Integer))
            Me.columnHOST_TYPE = MyBase.Columns.Add("HOST_TYPE", GetType(Integer))
            Me.columnHOST_DESCRIPTION = MyBase.Columns.Add("HOST_DESCRIPTION", GetType(String))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnTRANSACTION_DATE = MyBase.Columns("TRANSACTION_DATE")
            Me.columnCATEGORY = MyBase.Columns("CATEGORY")
            Me.columnESODA_AMOUNT = MyBase.Columns("ESODA_AMOUNT")
            Me.columnEKSODA_AMOUNT = MyBase.Columns("EKSODA_AMOUNT")
            Me.columnNOTES = MyBase.Columns("NOTES")
            Me.columnHOSTID = MyBase.Columns("HOSTID")
            Me.columnHOST_TYPE = MyBase.Columns("HOST_TYPE")
            Me.columnHOST_DESCRIPTION = MyBase.Columns("HOST_DESCRIPTION")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property TRANSACTION_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRANSACTION_DATE
            End Get
        End Property
        Public ReadOnly Property CATEGORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCATEGORY
            End Get
        End Property
        Public ReadOnly Property ESODA_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnESODA_AMOUNT
            End Get
        End Property
        Public ReadOnly Property EKSODA_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEKSODA_AMOUNT
            End Get
        End Property
        Public ReadOnly Property NOTESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOTES
            End Get
        End Property
        Public ReadOnly Property HOSTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOSTID
            End Get
        End Property
        Public ReadOnly Property HOST_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOST_TYPE
            End Get
        End Property
        Public ReadOnly Property HOST_DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOST_DESCRIPTION
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As ESODA_EKSODARow
            Get
                Return CType(Me.Rows(index), ESODA_EKSODARow)
            End Get
        End Property
        Public Function NewESODA_EKSODARow() As ESODA_EKSODARow
            Return CType(Me.NewRow, ESODA_EKSODARow)
        End Function
        Public Sub AddESODA_EKSODARow(ByVal row As ESODA_EKSODARow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ESODA_EKSODADataTable = CType(MyBase.Clone, ESODA_EKSODADataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ESODA_EKSODADataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ESODA_EKSODARow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ESODA_EKSODARow)
        End Function
    End Class
    Partial Public Class ESODA_EKSODARow
        Inherits Global.System.Data.DataRow
        Private tableESODA_EKSODA As ESODA_EKSODADataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableESODA_EKSODA = CType(Me.Table, ESODA_EKSODADataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableESODA_EKSODA.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableESODA_EKSODA.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableESODA_EKSODA.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableESODA_EKSODA.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property TRANSACTION_DATE() As Date
            Get
                Return CType(Me(Me.tableESODA_EKSODA.Columns("TRANSACTION_DATE")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableESODA_EKSODA.Columns("TRANSACTION_DATE")) = value
            End Set
        End Property
        Public Property CATEGORY() As Integer
            Get
                Return CType(Me(Me.tableESODA_EKSODA.Columns("CATEGORY")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableESODA_EKSODA.Columns("CATEGORY")) = value
            End Set
        End Property
        Public Property NOTES() As String
            Get
                Return CType(Me(Me.tableESODA_EKSODA.Columns("NOTES")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableESODA_EKSODA.Columns("NOTES")) = value
            End Set
        End Property
        Public Function IsNOTESNull() As Boolean
            Return Me.IsNull(Me.tableESODA_EKSODA.Columns("NOTES"))
        End Function
        Public Sub SetNOTESNull()
            Me(Me.tableESODA_EKSODA.Columns("NOTES")) = Global.System.Convert.DBNull
        End Sub
        Public Property HOSTID() As Integer
            Get
                Return CType(Me(Me.tableESODA_EKSODA.Columns("HOSTID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableESODA_EKSODA.Columns("HOSTID")) = value
            End Set
        End Property
        Public Function IsHOSTIDNull() As Boolean
            Return Me.IsNull(Me.tableESODA_EKSODA.Columns("HOSTID"))
        End Function
        Public Sub SetHOSTIDNull()
            Me(Me.tableESODA_EKSODA.Columns("HOSTID")) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class ESODA_EKSODA_CATEGORIESDataTable
        Inherits Global.System.Data.TypedTableBase(Of ESODA_EKSODA_CATEGORIESRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnCATEGORY As Global.System.Data.DataColumn
        Private columnTYPE As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ESODA_EKSODA_CATEGORIES"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnCATEGORY = MyBase.Columns.Add("CATEGORY", GetType(String))
            Me.columnTYPE = MyBase.Columns.Add("TYPE", GetType(Short))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnID}
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCATEGORY = MyBase.Columns("CATEGORY")
            Me.columnTYPE = MyBase.Columns("TYPE")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property CATEGORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCATEGORY
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As ESODA_EKSODA_CATEGORIESRow
            Get
                Return CType(Me.Rows(index), ESODA_EKSODA_CATEGORIESRow)
            End Get
        End Property
        Public Function NewESODA_EKSODA_CATEGORIESRow() As ESODA_EKSODA_CATEGORIESRow
            Return CType(Me.NewRow, ESODA_EKSODA_CATEGORIESRow)
        End Function
        Public Sub AddESODA_EKSODA_CATEGORIESRow(ByVal row As ESODA_EKSODA_CATEGORIESRow)
            Me.Rows.Add(row)
        End Sub
        Public Function FindByID(ByVal ID As Integer) As ESODA_EKSODA_CATEGORIESRow
            Return CType(Me.Rows.Find(New Object() {ID}), ESODA_EKSODA_CATEGORIESRow)
        End Function
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ESODA_EKSODA_CATEGORIESDataTable = CType(MyBase.Clone, ESODA_EKSODA_CATEGORIESDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ESODA_EKSODA_CATEGORIESDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ESODA_EKSODA_CATEGORIESRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ESODA_EKSODA_CATEGORIESRow)
        End Function
    End Class
    Partial Public Class ESODA_EKSODA_CATEGORIESRow
        Inherits Global.System.Data.DataRow
        Private tableESODA_EKSODA_CATEGORIES As ESODA_EKSODA_CATEGORIESDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableESODA_EKSODA_CATEGORIES = CType(Me.Table, ESODA_EKSODA_CATEGORIESDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableESODA_EKSODA_CATEGORIES.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableESODA_EKSODA_CATEGORIES.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableESODA_EKSODA_CATEGORIES.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableESODA_EKSODA_CATEGORIES.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property CATEGORY() As String
            Get
                Return CType(Me(Me.tableESODA_EKSODA_CATEGORIES.Columns("CATEGORY")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableESODA_EKSODA_CATEGORIES.Columns("CATEGORY")) = value
            End Set
        End Property
        Public Property TYPE() As Short
            Get
                Return CType(Me(Me.tableESODA_EKSODA_CATEGORIES.Columns("TYPE")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableESODA_EKSODA_CATEGORIES.Columns("TYPE")) = value
            End Set
        End Property
    End Class
    Partial Public Class ESODA_EKSODA_TOTALSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ESODA_EKSODA_TOTALSRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnTRANSACTION_DATE As Global.System.Data.DataColumn
        Private columnESODA_AMOUNT As Global.System.Data.DataColumn
        Private columnEKSODA_AMOUNT As Global.System.Data.DataColumn
        Private columnKERDOS_AMOUNT As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ESODA_EKSODA_TOTALS"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnTRANSACTION_DATE = MyBase.Columns.Add("TRANSACTION_DATE", GetType(Date))
            Me.columnESODA_AMOUNT = MyBase.Columns.Add("ESODA_AMOUNT", GetType(Double))
            Me.columnEKSODA_AMOUNT = MyBase.Columns.Add("EKSODA_AMOUNT", GetType(Double))
            Me.columnKERDOS_AMOUNT = MyBase.Columns.Add("KERDOS_AMOUNT", GetType(Double))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnTRANSACTION_DATE = MyBase.Columns("TRANSACTION_DATE")
            Me.columnESODA_AMOUNT = MyBase.Columns("ESODA_AMOUNT")
            Me.columnEKSODA_AMOUNT = MyBase.Columns("EKSODA_AMOUNT")
            Me.columnKERDOS_AMOUNT = MyBase.Columns("KERDOS_AMOUNT")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property TRANSACTION_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRANSACTION_DATE
            End Get
        End Property
        Public ReadOnly Property ESODA_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnESODA_AMOUNT
            End Get
        End Property
        Public ReadOnly Property EKSODA_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEKSODA_AMOUNT
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As ESODA_EKSODA_TOTALSRow
            Get
                Return CType(Me.Rows(index), ESODA_EKSODA_TOTALSRow)
            End Get
        End Property
        Public Function NewESODA_EKSODA_TOTALSRow() As ESODA_EKSODA_TOTALSRow
            Return CType(Me.NewRow, ESODA_EKSODA_TOTALSRow)
        End Function
        Public Sub AddESODA_EKSODA_TOTALSRow(ByVal row As ESODA_EKSODA_TOTALSRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ESODA_EKSODA_TOTALSDataTable = CType(MyBase.Clone, ESODA_EKSODA_TOTALSDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ESODA_EKSODA_TOTALSDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ESODA_EKSODA_TOTALSRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ESODA_EKSODA_TOTALSRow)
        End Function
    End Class
    Partial Public Class ESODA_EKSODA_TOTALSRow
        Inherits Global.System.Data.DataRow
        Private tableESODA_EKSODA_TOTALS As ESODA_EKSODA_TOTALSDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableESODA_EKSODA_TOTALS = CType(Me.Table, ESODA_EKSODA_TOTALSDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableESODA_EKSODA_TOTALS.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableESODA_EKSODA_TOTALS.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableESODA_EKSODA_TOTALS.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableESODA_EKSODA_TOTALS.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property TRANSACTION_DATE() As Date
            Get
                Return CType(Me(Me.tableESODA_EKSODA_TOTALS.Columns("TRANSACTION_DATE")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableESODA_EKSODA_TOTALS.Columns("TRANSACTION_DATE")) = value
            End Set
        End Property
    End Class
    Partial Public Class tmpDataTable
        Inherits Global.System.Data.TypedTableBase(Of tmpRow)
        Private columnID As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "tmp"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As tmpRow
            Get
                Return CType(Me.Rows(index), tmpRow)
            End Get
        End Property
        Public Function NewtmpRow() As tmpRow
            Return CType(Me.NewRow, tmpRow)
        End Function
        Public Sub AddtmpRow(ByVal row As tmpRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tmpDataTable = CType(MyBase.Clone, tmpDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tmpDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tmpRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tmpRow)
        End Function
    End Class
    Partial Public Class tmpRow
        Inherits Global.System.Data.DataRow
        Private tabletmp As tmpDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletmp = CType(Me.Table, tmpDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletmp.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletmp.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabletmp.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tabletmp.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class

Namespace dsEsodaEksodaTableAdapters
    ''' <summary>Reads ESODA_EKSODA with "SELECT * FROM ESODA_EKSODA" and writes its changes back through the same Firebird connection.</summary>
    Public Class ESODA_EKSODA_Firebird_TableAdapter
        Inherits Global.MainWrk.FbTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM ESODA_EKSODA")
        End Sub
        Public Overridable Function Fill(ByVal dataTable As dsEsodaEksoda.ESODA_EKSODADataTable) As Integer
            Return FillTable(dataTable)
        End Function
        Public Overridable Function GetData() As dsEsodaEksoda.ESODA_EKSODADataTable
            Dim dataTable As New dsEsodaEksoda.ESODA_EKSODADataTable()
            FillTable(dataTable)
            Return dataTable
        End Function
        Public Overridable Function Update(ByVal dataTable As dsEsodaEksoda.ESODA_EKSODADataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
    ''' <summary>Reads ESODA_EKSODA_CATEGORIES with "SELECT * FROM ESODA_EKSODA_CATEGORIES" and writes its changes back through the same Firebird connection.</summary>
    Public Class ESODA_EKSODA_CATEGORIES_Firebird_TableAdapter
        Inherits Global.MainWrk.FbTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM ESODA_EKSODA_CATEGORIES")
        End Sub
        Public Overridable Function Fill(ByVal dataTable As dsEsodaEksoda.ESODA_EKSODA_CATEGORIESDataTable) As Integer
            Return FillTable(dataTable)
        End Function
        Public Overridable Function GetData() As dsEsodaEksoda.ESODA_EKSODA_CATEGORIESDataTable
            Dim dataTable As New dsEsodaEksoda.ESODA_EKSODA_CATEGORIESDataTable()
            FillTable(dataTable)
            Return dataTable
        End Function
        Public Overridable Function Update(ByVal dataTable As dsEsodaEksoda.ESODA_EKSODA_CATEGORIESDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
    ''' <summary>Reads ESODA_EKSODA_TOTALS with "SELECT TRANSACTION_DATE, ESODA_AMOUNT, EKSODA_AMOUNT, COALESCE(ESODA_AMOUNT,0)-COALESCE(EKSODA_AMOUNT,0) AS KERDOS_AMOUNT FROM ESODA_EKSODA" and writes its changes back through the same Firebird connection.</summary>
    Public Class ESODA_EKSODA_TOTALS_Firebird_TableAdapter
        Inherits Global.MainWrk.FbTableAdapter
        Public Sub New()
            MyBase.New("SELECT TRANSACTION_DATE, ESODA_AMOUNT, EKSODA_AMOUNT, COALESCE(ESODA_AMOUNT,0)-COALESCE(EKSODA_AMOUNT,0) AS KERDOS_AMOUNT FROM ESODA_EKSODA")
        End Sub
        Public Overridable Function Fill(ByVal dataTable As dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable) As Integer
            Return FillTable(dataTable)
        End Function
        Public Overridable Function GetData() As dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable
            Dim dataTable As New dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable()
            FillTable(dataTable)
            Return dataTable
        End Function
        Public Overridable Function Update(ByVal dataTable As dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
