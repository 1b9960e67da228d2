' Typed DataSet dsContacts (designer-style code): tables CONTACTS.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsContacts
    Inherits Global.System.Data.DataSet
    Private tableCONTACTS As CONTACTSDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsContacts"
        Me.tableCONTACTS = New CONTACTSDataTable()
        MyBase.Tables.Add(Me.tableCONTACTS)
    End Sub
    Public ReadOnly Property CONTACTS() As CONTACTSDataTable
        Get
            Return Me.tableCONTACTS
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsContacts = CType(MyBase.Clone, dsContacts)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableCONTACTS = CType(MyBase.Tables("CONTACTS"), CONTACTSDataTable)
        If (Not (Me.tableCONTACTS) Is Nothing) Then Me.tableCONTACTS.InitVars()
    End Sub
    Partial Public Class CONTACTSDataTable
        Inherits Global.System.Data.TypedTableBase(Of CONTACTSRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnFIRSTNAME As Global.System.Data.DataColumn
        Private columnMIDDLENAME As Global.System.Data.DataColumn
        Private columnLASTNAME As Global.System.Data.DataColumn
        Private columnCOMPANY As Global.System.Data.DataColumn
        Private columnPROFESSION As Global.System.Data.DataColumn
        Private columnADDRESS As Global.System.Data.DataColumn
        Private columnCITY As Global.System.Data.DataColumn
        Private columnSTATEREGION As Global.System.Data.DataColumn
        Private columnPOSTALCODE As Global.System.Data.DataColumn
        Private columnCOUNTRY As Global.System.Data.DataColumn
        Private columnHOMEPHONE As Global.System.Data.DataColumn
        Private columnWORKPHONE As Global.System.Data.DataColumn
        Private columnMOBILEPHONE As Global.System.Data.DataColumn
        Private columnOTHERPHONE As Global.System.Data.DataColumn
        Private columnFAX As Global.System.Data.DataColumn
        Private columnEMAIL As Global.System.Data.DataColumn
        Private columnWEBPAGE As Global.System.Data.DataColumn
        Private columnBIRTHDATE As Global.System.Data.DataColumn
        Private columnDATECREATED As Global.System.Data.DataColumn
        Private columnNOTES As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "CONTACTS"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnFIRSTNAME = MyBase.Columns.Add("FIRSTNAME", GetType(String))
            Me.columnMIDDLENAME = MyBase.Columns.Add("MIDDLENAME", GetType(String))
            Me.columnLASTNAME = MyBase.Columns.Add("LASTNAME", GetType(String))
            Me.columnCOMPANY = MyBase.Columns.Add("COMPANY", GetType(String))
            Me.columnPROFESSION = MyBase.Columns.Add("PROFESSION", GetType(String))
            Me.columnADDRESS = MyBase.Columns.Add("ADDRESS", GetType(String))
            Me.columnCITY = MyBase.Columns.Add("CITY", GetType(String))
            Me.columnSTATEREGION = MyBase.Columns.Add("STATEREGION", GetType(String))
            Me.columnPOSTALCODE = MyBase.Columns.Add("POSTALCODE", GetType(String))
            Me.columnCOUNTRY = MyBase.Columns.Add("COUNTRY", GetType(String))
            Me.columnHOMEPHONE = MyBase.Columns.Add("HOMEPHONE", GetType(String))
            Me.columnWORKPHONE = MyBase.Columns.Add("WORKPHONE", GetType(String))
            Me.columnMOBILEPHONE = MyBase.Columns.Add("MOBILEPHONE", GetType(String))
            Me.columnOTHERPHONE = MyBase.Columns.Add("OTHERPHONE", GetType(String))
            Me.columnFAX = MyBase.Columns.Add("FAX", GetType(String))
            Me.columnEMAIL = MyBase.Columns.Add("EMAIL", GetType(String))
            Me.columnWEBPAGE = MyBase.Columns.Add("WEBPAGE", GetType(String))
            Me.columnBIRTHDATE = MyBase.Columns.Add("BIRTHDATE", GetType(Date))
            Me.columnDATECREATED = MyBase.Columns.Add("DATECREATED", GetType(Date))
            Me.columnNOTES = MyBase.Columns.Add("NOTES", GetType(String))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnFIRSTNAME = MyBase.Columns("FIRSTNAME")
            Me.columnMIDDLENAME = MyBase.Columns("MIDDLENAME")
            Me.columnLASTNAME = MyBase.Columns("LASTNAME")
            Me.columnCOMPANY = MyBase.Columns("COMPANY")
            Me.columnPROFESSION = MyBase.Columns("PROFESSION")
            Me.columnADDRESS = MyBase.Columns("ADDRESS")
            Me.columnCITY = MyBase.Columns("CITY")
            Me.columnSTATEREGION = MyBase.Columns("STATEREGION")
            Me.columnPOSTALCODE = MyBase.Columns("POSTALCODE")
            Me.columnCOUNTRY = MyBase.Columns("COUNTRY")
            Me.columnHOMEPHONE = MyBase.Columns("HOMEPHONE")
            Me.columnWORKPHONE = MyBase.Columns("WORKPHONE")
            Me.columnMOBILEPHONE = MyBase.Columns("MOBILEPHONE")
            Me.columnOTHERPHONE = MyBase.Columns("OTHERPHONE")
            Me.columnFAX = MyBase.Columns("FAX")
            Me.columnEMAIL = MyBase.Columns("EMAIL")
            Me.columnWEBPAGE = MyBase.Columns("WEBPAGE")
            Me.columnBIRTHDATE = MyBase.Columns("BIRTHDATE")
            Me.columnDATECREATED = MyBase.Columns("DATECREATED")
            Me.columnNOTES = MyBase.Columns("NOTES")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property EMAILColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMAIL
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As CONTACTSRow
            Get
                Return CType(Me.Rows(index), CONTACTSRow)
            End Get
        End Property
        Public Function NewCONTACTSRow() As CONTACTSRow
            Return CType(Me.NewRow, CONTACTSRow)
        End Function
        Public Sub AddCONTACTSRow(ByVal row As CONTACTSRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CONTACTSDataTable = CType(MyBase.Clone, CONTACTSDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CONTACTSDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CONTACTSRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CONTACTSRow)
        End Function
    End Class
    Partial Public Class CONTACTSRow
        Inherits Global.System.Data.DataRow
        Private tableCONTACTS As CONTACTSDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCONTACTS = CType(Me.Table, CONTACTSDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCONTACTS.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableCONTACTS.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableCONTACTS.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property FIRSTNAME() As String
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("FIRSTNAME")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCONTACTS.Columns("FIRSTNAME")) = value
            End Set
        End Property
        Public Property LASTNAME() As String
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("LASTNAME")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCONTACTS.Columns("LASTNAME")) = value
            End Set
        End Property
        Public Property PROFESSION() As String
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("PROFESSION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCONTACTS.Columns("PROFESSION")) = value
            End Set
        End Property
        Public Property ADDRESS() As String
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("ADDRESS")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCONTACTS.Columns("ADDRESS")) = value
            End Set
        End Property
        Public Property CITY() As String
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("CITY")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCONTACTS.Columns("CITY")) = value
            End Set
        End Property
        Public Property MOBILEPHONE() As String
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("MOBILEPHONE")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCONTACTS.Columns("MOBILEPHONE")) = value
            End Set
        End Property
        Public Property EMAIL() As String
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("EMAIL")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCONTACTS.Columns("EMAIL")) = value
            End Set
        End Property
        Public Function IsEMAILNull() As Boolean
            Return Me.IsNull(Me.tableCONTACTS.Columns("EMAIL"))
        End Function
        Public Sub SetEMAILNull()
            Me(Me.tableCONTACTS.Columns("EMAIL")) = Global.System.Convert.DBNull
        End Sub
        Public Property BIRTHDATE() As Date
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("BIRTHDATE")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCONTACTS.Columns("BIRTHDATE")) = value
            End Set
        End Property
        Public Property NOTES() As String
            Get
                Return CType(Me(Me.tableCONTACTS.Columns("NOTES")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCONTACTS.Columns("NOTES")) = value
            End Set
        End Property
        Public Function IsNOTESNull() As Boolean
            Return Me.IsNull(Me.tableCONTACTS.Columns("NOTES"))
        End Function
        Public Sub SetNOTESNull()
            Me(Me.tableCONTACTS.Columns("NOTES")) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class

Namespace dsContactsTableAdapters
    ''' <summary>Reads CONTACTS with "SELECT * FROM CONTACTS" and writes its changes back through the same Firebird connection.</summary>
    Public Class CONTACTS_Firebird_TableAdapter
        Inherits Global.MainWrk.FbTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM CONTACTS")
        End Sub
        Public Overridable Function Fill(ByVal dataTable As dsContacts.CONTACTSDataTable) As Integer
            Return FillTable(dataTable)
        End Function
        Public Overridable Function GetData() As dsContacts.CONTACTSDataTable
            Dim dataTable As New dsContacts.CONTACTSDataTable()
            FillTable(dataTable)
            Return dataTable
        End Function
        Public Overridable Function Update(ByVal dataTable As dsContacts.CONTACTSDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
