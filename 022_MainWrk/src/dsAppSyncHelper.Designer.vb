' Typed DataSet dsAppSyncHelper (designer-style code): tables AppointmentSyncHelper.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsAppSyncHelper
    Inherits Global.System.Data.DataSet
    Private tableAppointmentSyncHelper As AppointmentSyncHelperDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAppSyncHelper"
        Me.tableAppointmentSyncHelper = New AppointmentSyncHelperDataTable()
        MyBase.Tables.Add(Me.tableAppointmentSyncHelper)
    End Sub
    Public ReadOnly Property AppointmentSyncHelper() As AppointmentSyncHelperDataTable
        Get
            Return Me.tableAppointmentSyncHelper
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAppSyncHelper = CType(MyBase.Clone, dsAppSyncHelper)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableAppointmentSyncHelper = CType(MyBase.Tables("AppointmentSyncHelper"), AppointmentSyncHelperDataTable)
        If (Not (Me.tableAppointmentSyncHelper) Is Nothing) Then Me.tableAppointmentSyncHelper.InitVars()
    End Sub
    Partial Public Class AppointmentSyncHelperDataTable
        Inherits Global.System.Data.TypedTableBase(Of AppointmentSyncHelperRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnUSERID As Global.System.Data.DataColumn
        Private columnOPERATION As Global.System.Data.DataColumn
        Private columnOUTLOOKENTRYID As Global.System.Data.DataColumn
        Private columnAPPOINTMENTID As Global.System.Data.DataColumn
        Private columnCALENDARPATH As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "AppointmentSyncHelper"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnUSERID = MyBase.Columns.Add("USERID", GetType(String))
            Me.columnOPERATION = MyBase.Columns.Add("OPERATION", GetType(Short))
            Me.columnOUTLOOKENTRYID = MyBase.Columns.Add("OUTLOOKENTRYID", GetType(String))
            Me.columnAPPOINTMENTID = MyBase.Columns.Add("APPOINTMENTID", GetType(Integer))
            Me.columnCALENDARPATH = MyBase.Columns.Add("CALENDARPATH", GetType(String))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnUSERID = MyBase.Columns("USERID")
            Me.columnOPERATION = MyBase.Columns("OPERATION")
            Me.columnOUTLOOKENTRYID = MyBase.Columns("OUTLOOKENTRYID")
            Me.columnAPPOINTMENTID = MyBase.Columns("APPOINTMENTID")
            Me.columnCALENDARPATH = MyBase.Columns("CALENDARPATH")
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As AppointmentSyncHelperRow
            Get
                Return CType(Me.Rows(index), AppointmentSyncHelperRow)
            End Get
        End Property
        Public Function NewAppointmentSyncHelperRow() As AppointmentSyncHelperRow
            Return CType(Me.NewRow, AppointmentSyncHelperRow)
        End Function
        Public Sub AddAppointmentSyncHelperRow(ByVal row As AppointmentSyncHelperRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AppointmentSyncHelperDataTable = CType(MyBase.Clone, AppointmentSyncHelperDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AppointmentSyncHelperDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AppointmentSyncHelperRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AppointmentSyncHelperRow)
        End Function
    End Class
    Partial Public Class AppointmentSyncHelperRow
        Inherits Global.System.Data.DataRow
        Private tableAppointmentSyncHelper As AppointmentSyncHelperDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAppointmentSyncHelper = CType(Me.Table, AppointmentSyncHelperDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableAppointmentSyncHelper.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAppointmentSyncHelper.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableAppointmentSyncHelper.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableAppointmentSyncHelper.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property USERID() As String
            Get
                Return CType(Me(Me.tableAppointmentSyncHelper.Columns("USERID")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAppointmentSyncHelper.Columns("USERID")) = value
            End Set
        End Property
        Public Property OPERATION() As Short
            Get
                Return CType(Me(Me.tableAppointmentSyncHelper.Columns("OPERATION")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableAppointmentSyncHelper.Columns("OPERATION")) = value
            End Set
        End Property
        Public Property OUTLOOKENTRYID() As String
            Get
                Return CType(Me(Me.tableAppointmentSyncHelper.Columns("OUTLOOKENTRYID")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAppointmentSyncHelper.Columns("OUTLOOKENTRYID")) = value
            End Set
        End Property
        Public Property APPOINTMENTID() As Integer
            Get
                Return CType(Me(Me.tableAppointmentSyncHelper.Columns("APPOINTMENTID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableAppointmentSyncHelper.Columns("APPOINTMENTID")) = value
            End Set
        End Property
        Public Property CALENDARPATH() As String
            Get
                Return CType(Me(Me.tableAppointmentSyncHelper.Columns("CALENDARPATH")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAppointmentSyncHelper.Columns("CALENDARPATH")) = value
            End Set
        End Property
    End Class
End Class
