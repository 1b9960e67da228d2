' Typed DataSet dsPaymentMethods (designer-style code): tables PAYMENT_METHODS.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsPaymentMethods
    Inherits Global.System.Data.DataSet
    Private tablePAYMENT_METHODS As PAYMENT_METHODSDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPaymentMethods"
        Me.tablePAYMENT_METHODS = New PAYMENT_METHODSDataTable()
        MyBase.Tables.Add(Me.tablePAYMENT_METHODS)
    End Sub
    Public ReadOnly Property PAYMENT_METHODS() As PAYMENT_METHODSDataTable
        Get
            Return Me.tablePAYMENT_METHODS
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsPaymentMethods = CType(MyBase.Clone, dsPaymentMethods)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tablePAYMENT_METHODS = CType(MyBase.Tables("PAYMENT_METHODS"), PAYMENT_METHODSDataTable)
        If (Not (Me.tablePAYMENT_METHODS) Is Nothing) Then Me.tablePAYMENT_METHODS.InitVars()
    End Sub
    Partial Public Class PAYMENT_METHODSDataTable
        Inherits Global.System.Data.TypedTableBase(Of PAYMENT_METHODSRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnNAME As Global.System.Data.DataColumn
        Private columnLISTPOSITION As Global.System.Data.DataColumn
        Private columnE_INVOICE_TYPE As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "PAYMENT_METHODS"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnNAME = MyBase.Columns.Add("NAME", GetType(String))
            Me.columnLISTPOSITION = MyBase.Columns.Add("LISTPOSITION", GetType(Integer))
            Me.columnE_INVOICE_TYPE = MyBase.Columns.Add("E_INVOICE_TYPE", GetType(Integer))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnLISTPOSITION = MyBase.Columns("LISTPOSITION")
            Me.columnE_INVOICE_TYPE = MyBase.Columns("E_INVOICE_TYPE")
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As PAYMENT_METHODSRow
            Get
                Return CType(Me.Rows(index), PAYMENT_METHODSRow)
            End Get
        End Property
        Public Function NewPAYMENT_METHODSRow() As PAYMENT_METHODSRow
            Return CType(Me.NewRow, PAYMENT_METHODSRow)
        End Function
        Public Sub AddPAYMENT_METHODSRow(ByVal row As PAYMENT_METHODSRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PAYMENT_METHODSDataTable = CType(MyBase.Clone, PAYMENT_METHODSDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PAYMENT_METHODSDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PAYMENT_METHODSRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PAYMENT_METHODSRow)
        End Function
    End Class
    Partial Public Class PAYMENT_METHODSRow
        Inherits Global.System.Data.DataRow
        Private tablePAYMENT_METHODS As PAYMENT_METHODSDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePAYMENT_METHODS = CType(Me.Table, PAYMENT_METHODSDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablePAYMENT_METHODS.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePAYMENT_METHODS.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tablePAYMENT_METHODS.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tablePAYMENT_METHODS.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property NAME() As String
            Get
                Return CType(Me(Me.tablePAYMENT_METHODS.Columns("NAME")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAYMENT_METHODS.Columns("NAME")) = value
            End Set
        End Property
        Public Property LISTPOSITION() As Integer
            Get
                Return CType(Me(Me.tablePAYMENT_METHODS.Columns("LISTPOSITION")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePAYMENT_METHODS.Columns("LISTPOSITION")) = value
            End Set
        End Property
    End Class
End Class
