' Typed DataSet dsAppointmentLabels (designer-style code): tables APPOINTMENT_LABELS.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsAppointmentLabels
    Inherits Global.System.Data.DataSet
    Private tableAPPOINTMENT_LABELS As APPOINTMENT_LABELSDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAppointmentLabels"
        Me.tableAPPOINTMENT_LABELS = New APPOINTMENT_LABELSDataTable()
        MyBase.Tables.Add(Me.tableAPPOINTMENT_LABELS)
    End Sub
    Public ReadOnly Property APPOINTMENT_LABELS() As APPOINTMENT_LABELSDataTable
        Get
            Return Me.tableAPPOINTMENT_LABELS
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAppointmentLabels = CType(MyBase.Clone, dsAppointmentLabels)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableAPPOINTMENT_LABELS = CType(MyBase.Tables("APPOINTMENT_LABELS"), APPOINTMENT_LABELSDataTable)
        If (Not (Me.tableAPPOINTMENT_LABELS) Is Nothing) Then Me.tableAPPOINTMENT_LABELS.InitVars()
    End Sub
    Partial Public Class APPOINTMENT_LABELSDataTable
        Inherits Global.System.Data.TypedTableBase(Of APPOINTMENT_LABELSRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnNAME As Global.System.Data.DataColumn
        Private columnCOLOR As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "APPOINTMENT_LABELS"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnNAME = MyBase.Columns.Add("NAME", GetType(String))
            Me.columnCOLOR = MyBase.Columns.Add("COLOR", GetType(Integer))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnCOLOR = MyBase.Columns("COLOR")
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As APPOINTMENT_LABELSRow
            Get
                Return CType(Me.Rows(index), APPOINTMENT_LABELSRow)
            End Get
        End Property
        Public Function NewAPPOINTMENT_LABELSRow() As APPOINTMENT_LABELSRow
            Return CType(Me.NewRow, APPOINTMENT_LABELSRow)
        End Function
        Public Sub AddAPPOINTMENT_LABELSRow(ByVal row As APPOINTMENT_LABELSRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As APPOINTMENT_LABELSDataTable = CType(MyBase.Clone, APPOINTMENT_LABELSDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New APPOINTMENT_LABELSDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New APPOINTMENT_LABELSRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(APPOINTMENT_LABELSRow)
        End Function
    End Class
    Partial Public Class APPOINTMENT_LABELSRow
        Inherits Global.System.Data.DataRow
        Private tableAPPOINTMENT_LABELS As APPOINTMENT_LABELSDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAPPOINTMENT_LABELS = CType(Me.Table, APPOINTMENT_LABELSDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableAPPOINTMENT_LABELS.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAPPOINTMENT_LABELS.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableAPPOINTMENT_LABELS.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableAPPOINTMENT_LABELS.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property NAME() As String
            Get
                Return CType(Me(Me.tableAPPOINTMENT_LABELS.Columns("NAME")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAPPOINTMENT_LABELS.Columns("NAME")) = value
            End Set
        End Property
        Public Property COLOR() As Integer
            Get
                Return CType(Me(Me.tableAPPOINTMENT_LABELS.Columns("COLOR")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAPPOINTMENT_LABELS.Columns("COLOR")) = value
            End Set
        End Property
    End Class
End Class

Namespace dsAppointmentLabelsTableAdapters
    ''' <summary>Reads APPOINTMENT_LABELS with "SELECT * FROM APPOINTMENT_LABELS" and writes its changes back through the same Firebird connection.</summary>
    Public Class APPOINTMENT_LABELS_FIREBIRD_TableAdapter
        Inherits Global.MainWrk.FbTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM APPOINTMENT_LABELS")
        End Sub
        Public Overridable Function Fill(ByVal dataTable As dsAppointmentLabels.APPOINTMENT_LABELSDataTable) As Integer
            Return FillTable(dataTable)
        End Function
        Public Overridable Function GetData() As dsAppointmentLabels.APPOINTMENT_LABELSDataTable
            Dim dataTable As New dsAppointmentLabels.APPOINTMENT_LABELSDataTable()
            FillTable(dataTable)
            Return dataTable
        End Function
        Public Overridable Function Update(ByVal dataTable As dsAppointmentLabels.APPOINTMENT_LABELSDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
