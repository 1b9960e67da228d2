' Typed DataSet dsProviders (designer-style code): tables PROVIDERS.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsProviders
    Inherits Global.System.Data.DataSet
    Private tablePROVIDERS As PROVIDERSDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProviders"
        Me.tablePROVIDERS = New PROVIDERSDataTable()
        MyBase.Tables.Add(Me.tablePROVIDERS)
    End Sub
    Public ReadOnly Property PROVIDERS() As PROVIDERSDataTable
        Get
            Return Me.tablePROVIDERS
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsProviders = CType(MyBase.Clone, dsProviders)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tablePROVIDERS = CType(MyBase.Tables("PROVIDERS"), PROVIDERSDataTable)
        If (Not (Me.tablePROVIDERS) Is Nothing) Then Me.tablePROVIDERS.InitVars()
    End Sub
    Partial Public Class PROVIDERSDataTable
        Inherits Global.System.Data.TypedTableBase(Of PROVIDERSRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnPROVIDERTYPE As Global.System.Data.DataColumn
        Private columnNAME As Global.System.Data.DataColumn
        Private columnABBREVIATION As Global.System.Data.DataColumn
        Private columnCHMONDAY As Global.System.Data.DataColumn
        Private columnCHTUESDAY As Global.System.Data.DataColumn
        Private columnCHWEDNESDAY As Global.System.Data.DataColumn
        Private columnCHTHURSDAY As Global.System.Data.DataColumn
        Private columnCHFRIDAY As Global.System.Data.DataColumn
        Private columnCHSATURDAY As Global.System.Data.DataColumn
        Private columnCHSUNDAY As Global.System.Data.DataColumn
        Private columnNOTES As Global.System.Data.DataColumn
        Private columnAPPOINTMENTCOLOR As Global.System.Data.DataColumn
        Private columnCHDEFAULT As Global.System.Data.DataColumn
        Private columnCHHIDE As Global.System.Data.DataColumn
        Private columnLISTPOSITION As Global.System.Data.DataColumn
        Private columnNOT_IN_APPOINTMENT As Global.System.Data.DataColumn
        Private columnLAST_NAME As Global.System.Data.DataColumn
        Private columnMOBILE_PHONE As Global.System.Data.DataColumn
        Private columnLANDLINE_PHONE As Global.System.Data.DataColumn
        Private columnPASSWORD As Global.System.Data.DataColumn
        Private columnROLE As Global.System.Data.DataColumn
        Private columnSTATUS As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "PROVIDERS"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnPROVIDERTYPE = MyBase.Columns.Add("PROVIDERTYPE", GetType(Integer))
            Me.columnNAME = MyBase.Columns.Add("NAME", GetType(String))
            Me.columnABBREVIATION = MyBase.Columns.Add("ABBREVIATION", GetType(String))
            Me.columnCHMONDAY = MyBase.Columns.Add("CHMONDAY", GetType(Short))
            Me.columnCHTUESDAY = MyBase.Columns.Add("CHTUESDAY", GetType(Short))
            Me.columnCHWEDNESDAY = MyBase.Columns.Add("CHWEDNESDAY", GetType(Short))
            Me.columnCHTHURSDAY = MyBase.Columns.Add("CHTHURSDAY", GetType(Short))
            Me.columnCHFRIDAY = MyBase.Columns.Add("CHFRIDAY", GetType(Short))
            Me.columnCHSATURDAY = MyBase.Columns.Add("CHSATURDAY", GetType(Short))
            Me.columnCHSUNDAY = MyBase.Columns.Add("CHSUNDAY", GetType(Short))
            Me.columnNOTES = MyBase.Columns.Add("NOTES", GetType(String))
            Me.columnAPPOINTMENTCOLOR = MyBase.Columns.Add("APPOINTMENTCOLOR", GetType(Integer))
            Me.columnCHDEFAULT = MyBase.Columns.Add("CHDEFAULT", GetType(Short))
            Me.columnCHHIDE = MyBase.Columns.Add("CHHIDE", GetType(Short))
            Me.columnLISTPOSITION = MyBase.Columns.Add("LISTPOSITION", GetType(Integer))
            Me.columnNOT_IN_APPOINTMENT = MyBase.Columns.Add("NOT_IN_APPOINTMENT", GetType(Short))
            Me.columnLAST_NAME = MyBase.Columns.Add("LAST_NAME", GetType(String))
            Me.columnMOBILE_PHONE = MyBase.Columns.Add("MOBILE_PHONE", GetType(String))
            Me.columnLANDLINE_PHONE = MyBase.Columns.Add("LANDLINE_PHONE", GetType(String))
            Me.columnPASSWORD = MyBase.Columns.Add("PASSWORD", GetType(String))
            Me.columnROLE = MyBase.Columns.Add("ROLE", GetType(Integer))
            Me.columnSTATUS = MyBase.Columns.Add("STATUS", GetType(Integer))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnPROVIDERTYPE = MyBase.Columns("PROVIDERTYPE")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnABBREVIATION = MyBase.Columns("ABBREVIATION")
            Me.columnCHMONDAY = MyBase.Columns("CHMONDAY")
            Me.columnCHTUESDAY = MyBase.Columns("CHTUESDAY")
            Me.columnCHWEDNESDAY = MyBase.Columns("CHWEDNESDAY")
            Me.columnCHTHURSDAY = MyBase.Columns("CHTHURSDAY")
            Me.columnCHFRIDAY = MyBase.Columns("CHFRIDAY")
            Me.columnCHSATURDAY = MyBase.Columns("CHSATURDAY")
            Me.columnCHSUNDAY = MyBase.Columns("CHSUNDAY")
            Me.columnNOTES = MyBase.Columns("NOTES")
            Me.columnAPPOINTMENTCOLOR = MyBase.Columns("APPOINTMENTCOLOR")
            Me.columnCHDEFAULT = MyBase.Columns("CHDEFAULT")
            Me.columnCHHIDE = MyBase.Columns("CHHIDE")
            Me.columnLISTPOSITION = MyBase.Columns("LISTPOSITION")
            Me.columnNOT_IN_APPOINTMENT = MyBase.Columns("NOT_IN_APPOINTMENT")
            Me.columnLAST_NAME = MyBase.Columns("LAST_NAME")
            Me.columnMOBILE_PHONE = MyBase.Columns("MOBILE_PHONE")
            Me.columnLANDLINE_PHONE = MyBase.Columns("LANDLINE_PHONE")
            Me.columnPASSWORD = MyBase.Columns("PASSWORD")
            Me.columnROLE = MyBase.Columns("ROLE")
            Me.columnSTATUS = MyBase.Columns("STATUS")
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
        Public ReadOnly Property NOTESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOTES
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As PROVIDERSRow
            Get
                Return CType(Me.Rows(index), PROVIDERSRow)
            End Get
        End Property
        Public Function NewPROVIDERSRow() As PROVIDERSRow
            Return CType(Me.NewRow, PROVIDERSRow)
        End Function
        Public Sub AddPROVIDERSRow(ByVal row As PROVIDERSRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PROVIDERSDataTable = CType(MyBase.Clone, PROVIDERSDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PROVIDERSDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PROVIDERSRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PROVIDERSRow)
        End Function
    End Class
    Partial Public Class PROVIDERSRow
        Inherits Global.System.Data.DataRow
        Private tablePROVIDERS As PROVIDERSDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePROVIDERS = CType(Me.Table, PROVIDERSDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePROVIDERS.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tablePROVIDERS.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tablePROVIDERS.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property PROVIDERTYPE() As Integer
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("PROVIDERTYPE")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePROVIDERS.Columns("PROVIDERTYPE")) = value
            End Set
        End Property
        Public Property NAME() As String
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("NAME")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVIDERS.Columns("NAME")) = value
            End Set
        End Property
        Public Property ABBREVIATION() As String
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("ABBREVIATION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVIDERS.Columns("ABBREVIATION")) = value
            End Set
        End Property
        Public Property CHMONDAY() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("CHMONDAY")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("CHMONDAY")) = value
            End Set
        End Property
        Public Property CHTUESDAY() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("CHTUESDAY")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("CHTUESDAY")) = value
            End Set
        End Property
        Public Property CHWEDNESDAY() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("CHWEDNESDAY")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("CHWEDNESDAY")) = value
            End Set
        End Property
        Public Property CHTHURSDAY() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("CHTHURSDAY")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("CHTHURSDAY")) = value
            End Set
        End Property
        Public Property CHFRIDAY() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("CHFRIDAY")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("CHFRIDAY")) = value
            End Set
        End Property
        Public Property CHSATURDAY() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("CHSATURDAY")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("CHSATURDAY")) = value
            End Set
        End Property
        Public Property CHSUNDAY() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("CHSUNDAY")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("CHSUNDAY")) = value
            End Set
        End Property
        Public Property NOTES() As String
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("NOTES")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVIDERS.Columns("NOTES")) = value
            End Set
        End Property
        Public Function IsNOTESNull() As Boolean
            Return Me.IsNull(Me.tablePROVIDERS.Columns("NOTES"))
        End Function
        Public Sub SetNOTESNull()
            Me(Me.tablePROVIDERS.Columns("NOTES")) = Global.System.Convert.DBNull
        End Sub
        Public Property APPOINTMENTCOLOR() As Integer
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("APPOINTMENTCOLOR")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePROVIDERS.Columns("APPOINTMENTCOLOR")) = value
            End Set
        End Property
        Public Property CHDEFAULT() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("CHDEFAULT")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("CHDEFAULT")) = value
            End Set
        End Property
        Public Property CHHIDE() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("CHHIDE")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("CHHIDE")) = value
            End Set
        End Property
        Public Property LISTPOSITION() As Integer
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("LISTPOSITION")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePROVIDERS.Columns("LISTPOSITION")) = value
            End Set
        End Property
        Public Property NOT_IN_APPOINTMENT() As Short
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("NOT_IN_APPOINTMENT")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVIDERS.Columns("NOT_IN_APPOINTMENT")) = value
            End Set
        End Property
        Public Property LAST_NAME() As String
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("LAST_NAME")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVIDERS.Columns("LAST_NAME")) = value
            End Set
        End Property
        Public Function IsLAST_NAMENull() As Boolean
            Return Me.IsNull(Me.tablePROVIDERS.Columns("LAST_NAME"))
        End Function
        Public Property MOBILE_PHONE() As String
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("MOBILE_PHONE")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVIDERS.Columns("MOBILE_PHONE")) = value
            End Set
        End Property
        Public Function IsMOBILE_PHONENull() As Boolean
            Return Me.IsNull(Me.tablePROVIDERS.Columns("MOBILE_PHONE"))
        End Function
        Public Property LANDLINE_PHONE() As String
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("LANDLINE_PHONE")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVIDERS.Columns("LANDLINE_PHONE")) = value
            End Set
        End Property
        Public Function IsLANDLINE_PHONENull() As Boolean
            Return Me.IsNull(Me.tablePROVIDERS.Columns("LANDLINE_PHONE"))
        End Function
        Public Property PASSWORD() As String
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("PASSWORD")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVIDERS.Columns("PASSWORD")) = value
            End Set
        End Property
        Public Function IsPASSWORDNull() As Boolean
            Return Me.IsNull(Me.tablePROVIDERS.Columns("PASSWORD"))
        End Function
        Public Property ROLE() As Integer
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("ROLE")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePROVIDERS.Columns("ROLE")) = value
            End Set
        End Property
        Public Property STATUS() As Integer
            Get
                Return CType(Me(Me.tablePROVIDERS.Columns("STATUS")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePROVIDERS.Columns("STATUS")) = value
            End Set
        End Property
    End Class
End Class
