' Typed DataSet dsDocuments (designer-style code): tables Documents.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsDocuments
    Inherits Global.System.Data.DataSet
    Private tableDocuments As DocumentsDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsDocuments"
        Me.tableDocuments = New DocumentsDataTable()
        MyBase.Tables.Add(Me.tableDocuments)
    End Sub
    Public ReadOnly Property Documents() As DocumentsDataTable
        Get
            Return Me.tableDocuments
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsDocuments = CType(MyBase.Clone, dsDocuments)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableDocuments = CType(MyBase.Tables("Documents"), DocumentsDataTable)
        If (Not (Me.tableDocuments) Is Nothing) Then Me.tableDocuments.InitVars()
    End Sub
    Partial Public Class DocumentsDataTable
        Inherits Global.System.Data.TypedTableBase(Of DocumentsRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnPATIENTID As Global.System.Data.DataColumn
        Private columnDOCUMENTTYPE As Global.System.Data.DataColumn
        Private columnDATEADDED As Global.System.Data.DataColumn
        Private columnNOTES As Global.System.Data.DataColumn
        Private columnDOCUMENTBLOB As Global.System.Data.DataColumn
        Private columnFILENAMEWITHOUTEXTENSION As Global.System.Data.DataColumn
        Private columnFILEEXTENSION As Global.System.Data.DataColumn
        Private columnISIMAGE As Global.System.Data.DataColumn
        Private columnDOCUMENT_BLOB_SIZE As Global.System.Data.DataColumn
        Private columnOnoma As Global.System.Data.DataColumn
        Private columnEponimo As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "Documents"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnPATIENTID = MyBase.Columns.Add("PATIENTID", GetType(Integer))
            Me.columnDOCUMENTTYPE = MyBase.Columns.Add("DOCUMENTTYPE", GetType(Short))
            Me.columnDATEADDED = MyBase.Columns.Add("DATEADDED", GetType(Date))
            Me.columnNOTES = MyBase.Columns.Add("NOTES", GetType(String))
            Me.columnDOCUMENTBLOB = MyBase.Columns.Add("DOCUMENTBLOB", GetType(Byte()))
            Me.columnFILENAMEWITHOUTEXTENSION = MyBase.Columns.Add("FILENAMEWITHOUTEXTENSION", GetType(String))
            Me.columnFILEEXTENSION = MyBase.Columns.Add("FILEEXTENSION", GetType(String))
            Me.columnISIMAGE = MyBase.Columns.Add("ISIMAGE", GetType(Short))
            Me.columnDOCUMENT_BLOB_SIZE = MyBase.Columns.Add("DOCUMENT_BLOB_SIZE", GetType(Long))
            Me.columnOnoma = MyBase.Columns.Add("Onoma", GetType(String))
            Me.columnEponimo = MyBase.Columns.Add("Eponimo", GetType(String))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnPATIENTID = MyBase.Columns("PATIENTID")
            Me.columnDOCUMENTTYPE = MyBase.Columns("DOCUMENTTYPE")
            Me.columnDATEADDED = MyBase.Columns("DATEADDED")
            Me.columnNOTES = MyBase.Columns("NOTES")
            Me.columnDOCUMENTBLOB = MyBase.Columns("DOCUMENTBLOB")
            Me.columnFILENAMEWITHOUTEXTENSION = MyBase.Columns("FILENAMEWITHOUTEXTENSION")
            Me.columnFILEEXTENSION = MyBase.Columns("FILEEXTENSION")
            Me.columnISIMAGE = MyBase.Columns("ISIMAGE")
            Me.columnDOCUMENT_BLOB_SIZE = MyBase.Columns("DOCUMENT_BLOB_SIZE")
            Me.columnOnoma = MyBase.Columns("Onoma")
            Me.columnEponimo = MyBase.Columns("Eponimo")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property NOTESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOTES
            End Get
        End Property
        Public ReadOnly Property OnomaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnoma
            End Get
        End Property
        Public ReadOnly Property EponimoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEponimo
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As DocumentsRow
            Get
                Return CType(Me.Rows(index), DocumentsRow)
            End Get
        End Property
        Public Function NewDocumentsRow() As DocumentsRow
            Return CType(Me.NewRow, DocumentsRow)
        End Function
        Public Sub AddDocumentsRow(ByVal row As DocumentsRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DocumentsDataTable = CType(MyBase.Clone, DocumentsDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DocumentsDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DocumentsRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DocumentsRow)
        End Function
    End Class
    Partial Public Class DocumentsRow
        Inherits Global.System.Data.DataRow
        Private tableDocuments As DocumentsDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDocuments = CType(Me.Table, DocumentsDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableDocuments.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDocuments.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableDocuments.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableDocuments.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property PATIENTID() As Integer
            Get
                Return CType(Me(Me.tableDocuments.Columns("PATIENTID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDocuments.Columns("PATIENTID")) = value
            End Set
        End Property
        Public Property DOCUMENTTYPE() As Short
            Get
                Return CType(Me(Me.tableDocuments.Columns("DOCUMENTTYPE")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableDocuments.Columns("DOCUMENTTYPE")) = value
            End Set
        End Property
        Public Property DATEADDED() As Date
            Get
                Return CType(Me(Me.tableDocuments.Columns("DATEADDED")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDocuments.Columns("DATEADDED")) = value
            End Set
        End Property
        Public Property NOTES() As String
            Get
                Return CType(Me(Me.tableDocuments.Columns("NOTES")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDocuments.Columns("NOTES")) = value
            End Set
        End Property
        Public Function IsNOTESNull() As Boolean
            Return Me.IsNull(Me.tableDocuments.Columns("NOTES"))
        End Function
        Public Sub SetNOTESNull()
            Me(Me.tableDocuments.Columns("NOTES")) = Global.System.Convert.DBNull
        End Sub
        Public Property DOCUMENTBLOB() As Byte()
            Get
                Return CType(Me(Me.tableDocuments.Columns("DOCUMENTBLOB")), Byte())
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableDocuments.Columns("DOCUMENTBLOB")) = value
            End Set
        End Property
        Public Function IsDOCUMENTBLOBNull() As Boolean
            Return Me.IsNull(Me.tableDocuments.Columns("DOCUMENTBLOB"))
        End Function
        Public Property FILENAMEWITHOUTEXTENSION() As String
            Get
                Return CType(Me(Me.tableDocuments.Columns("FILENAMEWITHOUTEXTENSION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDocuments.Columns("FILENAMEWITHOUTEXTENSION")) = value
            End Set
        End Property
        Public Property FILEEXTENSION() As String
            Get
                Return CType(Me(Me.tableDocuments.Columns("FILEEXTENSION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDocuments.Columns("FILEEXTENSION")) = value
            End Set
        End Property
        Public Property ISIMAGE() As Short
            Get
                Return CType(Me(Me.tableDocuments.Columns("ISIMAGE")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableDocuments.Columns("ISIMAGE")) = value
            End Set
        End Property
        Public Property DOCUMENT_BLOB_SIZE() As Long
            Get
                Return If(Me.IsNull(Me.tableDocuments.Columns("DOCUMENT_BLOB_SIZE")), 0L, CType(Me(Me.tableDocuments.Columns("DOCUMENT_BLOB_SIZE")), Long))
            End Get
            Set(ByVal value As Long)
                Me(Me.tableDocuments.Columns("DOCUMENT_BLOB_SIZE")) = value
            End Set
        End Property
        Public Property Onoma() As String
            Get
                Return CType(Me(Me.tableDocuments.Columns("Onoma")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDocuments.Columns("Onoma")) = value
            End Set
        End Property
        Public Function IsOnomaNull() As Boolean
            Return Me.IsNull(Me.tableDocuments.Columns("Onoma"))
        End Function
        Public Sub SetOnomaNull()
            Me(Me.tableDocuments.Columns("Onoma")) = Global.System.Convert.DBNull
        End Sub
        Public Property Eponimo() As String
            Get
                Return CType(Me(Me.tableDocuments.Columns("Eponimo")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDocuments.Columns("Eponimo")) = value
            End Set
        End Property
        Public Function IsEponimoNull() As Boolean
            Return Me.IsNull(Me.tableDocuments.Columns("Eponimo"))
        End Function
        Public Sub SetEponimoNull()
            Me(Me.tableDocuments.Columns("Eponimo")) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
