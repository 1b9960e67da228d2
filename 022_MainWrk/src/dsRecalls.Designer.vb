' Typed DataSet dsRecalls (designer-style code): tables RECALLS.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsRecalls
    Inherits Global.System.Data.DataSet
    Private tableRECALLS As RECALLSDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsRecalls"
        Me.tableRECALLS = New RECALLSDataTable()
        MyBase.Tables.Add(Me.tableRECALLS)
    End Sub
    Public ReadOnly Property RECALLS() As RECALLSDataTable
        Get
            Return Me.tableRECALLS
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsRecalls = CType(MyBase.Clone, dsRecalls)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableRECALLS = CType(MyBase.Tables("RECALLS"), RECALLSDataTable)
        If (Not (Me.tableRECALLS) Is Nothing) Then Me.tableRECALLS.InitVars()
    End Sub
    Partial Public Class RECALLSDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECALLSRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnOBJECT_ID As Global.System.Data.DataColumn
        Private columnEPONIMO As Global.System.Data.DataColumn
        Private columnONOMA As Global.System.Data.DataColumn
        Private columnDIEFTINSI As Global.System.Data.DataColumn
        Private columnPOLI As Global.System.Data.DataColumn
        Private columnTK As Global.System.Data.DataColumn
        Private columnNOMOSPERIOXI As Global.System.Data.DataColumn
        Private columnEMAIL As Global.System.Data.DataColumn
        Private columnGENISI As Global.System.Data.DataColumn
        Private columnPERTIL1 As Global.System.Data.DataColumn
        Private columnPERTIL2 As Global.System.Data.DataColumn
        Private columnPERTIL3 As Global.System.Data.DataColumn
        Private columnPERTIL4 As Global.System.Data.DataColumn
        Private columnTIL1 As Global.System.Data.DataColumn
        Private columnTIL2 As Global.System.Data.DataColumn
        Private columnTIL3 As Global.System.Data.DataColumn
        Private columnTIL4 As Global.System.Data.DataColumn
        Private columnTRANSACTIONDATE As Global.System.Data.DataColumn
        Private columnREMINDDAYS As Global.System.Data.DataColumn
        Private columnREMINDDAYS_PLUS_TRANSACTIONDATE As Global.System.Data.DataColumn
        Private columnMAX_RECALL_DATE As Global.System.Data.DataColumn
        Private columnREMIND_TYPE As Global.System.Data.DataColumn
        Private columnNOTES As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "RECALLS"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnOBJECT_ID = MyBase.Columns.Add("OBJECT_ID", GetType(Integer))
            Me.columnEPONIMO = MyBase.Columns.Add("EPONIMO", GetType(String))
            Me.columnONOMA = MyBase.Columns.Add("ONOMA", GetType(String))
            Me.columnDIEFTINSI = MyBase.Columns.Add("DIEFTINSI", GetType(String))
            Me.columnPOLI = MyBase.Columns.Add("POLI", GetType(String))
            Me.columnTK = MyBase.Columns.Add("TK", GetType(String))
            Me.columnNOMOSPERIOXI = MyBase.Columns.Add("NOMOSPERIOXI", GetType(String))
            Me.columnEMAIL = MyBase.Columns.Add("EMAIL", GetType(String))
            Me.columnGENISI = MyBase.Columns.Add("GENISI", GetType(Date))
            Me.columnPERTIL1 = MyBase.Columns.Add("PERTIL1", GetType(String))
            Me.columnPERTIL2 = MyBase.Columns.Add("PERTIL2", GetType(String))
            Me.columnPERTIL3 = MyBase.Columns.Add("PERTIL3", GetType(String))
            Me.columnPERTIL4 = MyBase.Columns.Add("PERTIL4", GetType(String))
            Me.columnTIL1 = MyBase.Columns.Add("TIL1", GetType(String))
            Me.columnTIL2 = MyBase.Columns.Add("TIL2", GetType(String))
            Me.columnTIL3 = MyBase.Columns.Add("TIL3", GetType(String))
            Me.columnTIL4 = MyBase.Columns.Add("TIL4", GetType(String))
            Me.columnTRANSACTIONDATE = MyBase.Columns.Add("TRANSACTIONDATE", GetType(Date))
            Me.columnREMINDDAYS = MyBase.Columns.Add("REMINDDAYS", GetType(Integer))
            Me.columnREMINDDAYS_PLUS_TRANSACTIONDATE = MyBase.Columns.Add("REMINDDAYS_PLUS_TRANSACTIONDATE", GetType(Date))
            Me.columnMAX_RECALL_DATE = MyBase.Columns.Add("MAX_RECALL_DATE", GetType(Date))
            Me.columnREMIND_TYPE = MyBase.Columns.Add("REMIND_TYPE", GetType(Integer))
            Me.columnNOTES = MyBase.Columns.Add("NOTES", GetType(String))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnOBJECT_ID = MyBase.Columns("OBJECT_ID")
            Me.columnEPONIMO = MyBase.Columns("EPONIMO")
            Me.columnONOMA = MyBase.Columns("ONOMA")
            Me.columnDIEFTINSI = MyBase.Columns("DIEFTINSI")
            Me.columnPOLI = MyBase.Columns("POLI")
            Me.columnTK = MyBase.Columns("TK")
            Me.columnNOMOSPERIOXI = MyBase.Columns("NOMOSPERIOXI")
            Me.columnEMAIL = MyBase.Columns("EMAIL")
            Me.columnGENISI = MyBase.Columns("GENISI")
            Me.columnPERTIL1 = MyBase.Columns("PERTIL1")
            Me.columnPERTIL2 = MyBase.Columns("PERTIL2")
            Me.columnPERTIL3 = MyBase.Columns("PERTIL3")
            Me.columnPERTIL4 = MyBase.Columns("PERTIL4")
            Me.columnTIL1 = MyBase.Columns("TIL1")
            Me.columnTIL2 = MyBase.Columns("TIL2")
            Me.columnTIL3 = MyBase.Columns("TIL3")
            Me.columnTIL4 = MyBase.Columns("TIL4")
            Me.columnTRANSACTIONDATE = MyBase.Columns("TRANSACTIONDATE")
            Me.columnREMINDDAYS = MyBase.Columns("REMINDDAYS")
            Me.columnREMINDDAYS_PLUS_TRANSACTIONDATE = MyBase.Columns("REMINDDAYS_PLUS_TRANSACTIONDATE")
            Me.columnMAX_RECALL_DATE = MyBase.Columns("MAX_RECALL_DATE")
            Me.columnREMIND_TYPE = MyBase.Columns("REMIND_TYPE")
            Me.columnNOTES = MyBase.Columns("NOTES")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property EPONIMOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEPONIMO
            End Get
        End Property
        Public ReadOnly Property ONOMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnONOMA
            End Get
        End Property
        Public ReadOnly Property DIEFTINSIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIEFTINSI
            End Get
        End Property
        Public ReadOnly Property POLIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOLI
            End Get
        End Property
        Public ReadOnly Property TKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTK
            End Get
        End Property
        Public ReadOnly Property NOMOSPERIOXIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMOSPERIOXI
            End Get
        End Property
        Public ReadOnly Property EMAILColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMAIL
            End Get
        End Property
        Public ReadOnly Property GENISIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENISI
            End Get
        End Property
        Public ReadOnly Property PERTIL1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERTIL1
            End Get
        End Property
        Public ReadOnly Property PERTIL2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERTIL2
            End Get
        End Property
        Public ReadOnly Property PERTIL3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERTIL3
            End Get
        End Property
        Public ReadOnly Property PERTIL4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERTIL4
            End Get
        End Property
        Public ReadOnly Property TIL1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIL1
            End Get
        End Property
        Public ReadOnly Property TIL2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIL2
            End Get
        End Property
        Public ReadOnly Property TIL3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIL3
            End Get
        End Property
        Public ReadOnly Property TIL4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIL4
            End Get
        End Property
        Public ReadOnly Property TRANSACTIONDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRANSACTIONDATE
            End Get
        End Property
        Public ReadOnly Property REMINDDAYSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREMINDDAYS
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As RECALLSRow
            Get
                Return CType(Me.Rows(index), RECALLSRow)
            End Get
        End Property
        Public Function NewRECALLSRow() As RECALLSRow
            Return CType(Me.NewRow, RECALLSRow)
        End Function
        Public Sub AddRECALLSRow(ByVal row As RECALLSRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECALLSDataTable = CType(MyBase.Clone, RECALLSDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECALLSDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECALLSRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECALLSRow)
        End Function
    End Class
    Partial Public Class RECALLSRow
        Inherits Global.System.Data.DataRow
        Private tableRECALLS As RECALLSDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECALLS = CType(Me.Table, RECALLSDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableRECALLS.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECALLS.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableRECALLS.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property OBJECT_ID() As Integer
            Get
                Return CType(Me(Me.tableRECALLS.Columns("OBJECT_ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECALLS.Columns("OBJECT_ID")) = value
            End Set
        End Property
        Public Property EPONIMO() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("EPONIMO")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("EPONIMO")) = value
            End Set
        End Property
        Public Function IsEPONIMONull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("EPONIMO"))
        End Function
        Public Sub SetEPONIMONull()
            Me(Me.tableRECALLS.Columns("EPONIMO")) = Global.System.Convert.DBNull
        End Sub
        Public Property ONOMA() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("ONOMA")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("ONOMA")) = value
            End Set
        End Property
        Public Function IsONOMANull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("ONOMA"))
        End Function
        Public Sub SetONOMANull()
            Me(Me.tableRECALLS.Columns("ONOMA")) = Global.System.Convert.DBNull
        End Sub
        Public Property DIEFTINSI() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("DIEFTINSI")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("DIEFTINSI")) = value
            End Set
        End Property
        Public Function IsDIEFTINSINull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("DIEFTINSI"))
        End Function
        Public Sub SetDIEFTINSINull()
            Me(Me.tableRECALLS.Columns("DIEFTINSI")) = Global.System.Convert.DBNull
        End Sub
        Public Property POLI() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("POLI")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("POLI")) = value
            End Set
        End Property
        Public Function IsPOLINull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("POLI"))
        End Function
        Public Sub SetPOLINull()
            Me(Me.tableRECALLS.Columns("POLI")) = Global.System.Convert.DBNull
        End Sub
        Public Property TK() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("TK")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("TK")) = value
            End Set
        End Property
        Public Function IsTKNull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("TK"))
        End Function
        Public Sub SetTKNull()
            Me(Me.tableRECALLS.Columns("TK")) = Global.System.Convert.DBNull
        End Sub
        Public Property NOMOSPERIOXI() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("NOMOSPERIOXI")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("NOMOSPERIOXI")) = value
            End Set
        End Property
        Public Function IsNOMOSPERIOXINull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("NOMOSPERIOXI"))
        End Function
        Public Sub SetNOMOSPERIOXINull()
            Me(Me.tableRECALLS.Columns("NOMOSPERIOXI")) = Global.System.Convert.DBNull
        End Sub
        Public Property EMAIL() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("EMAIL")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("EMAIL")) = value
            End Set
        End Property
        Public Function IsEMAILNull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("EMAIL"))
        End Function
        Public Sub SetEMAILNull()
            Me(Me.tableRECALLS.Columns("EMAIL")) = Global.System.Convert.DBNull
        End Sub
        Public Property GENISI() As Date
            Get
                Return CType(Me(Me.tableRECALLS.Columns("GENISI")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECALLS.Columns("GENISI")) = value
            End Set
        End Property
        Public Function IsGENISINull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("GENISI"))
        End Function
        Public Sub SetGENISINull()
            Me(Me.tableRECALLS.Columns("GENISI")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL1() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("PERTIL1")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("PERTIL1")) = value
            End Set
        End Property
        Public Function IsPERTIL1Null() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("PERTIL1"))
        End Function
        Public Sub SetPERTIL1Null()
            Me(Me.tableRECALLS.Columns("PERTIL1")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL2() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("PERTIL2")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("PERTIL2")) = value
            End Set
        End Property
        Public Function IsPERTIL2Null() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("PERTIL2"))
        End Function
        Public Sub SetPERTIL2Null()
            Me(Me.tableRECALLS.Columns("PERTIL2")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL3() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("PERTIL3")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("PERTIL3")) = value
            End Set
        End Property
        Public Function IsPERTIL3Null() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("PERTIL3"))
        End Function
        Public Sub SetPERTIL3Null()
            Me(Me.tableRECALLS.Columns("PERTIL3")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL4() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("PERTIL4")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("PERTIL4")) = value
            End Set
        End Property
        Public Function IsPERTIL4Null() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("PERTIL4"))
        End Function
        Public Sub SetPERTIL4Null()
            Me(Me.tableRECALLS.Columns("PERTIL4")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL1() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("TIL1")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("TIL1")) = value
            End Set
        End Property
        Public Function IsTIL1Null() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("TIL1"))
        End Function
        Public Sub SetTIL1Null()
            Me(Me.tableRECALLS.Columns("TIL1")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL2() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("TIL2")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("TIL2")) = value
            End Set
        End Property
        Public Function IsTIL2Null() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("TIL2"))
        End Function
        Public Sub SetTIL2Null()
            Me(Me.tableRECALLS.Columns("TIL2")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL3() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("TIL3")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("TIL3")) = value
            End Set
        End Property
        Public Function IsTIL3Null() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("TIL3"))
        End Function
        Public Sub SetTIL3Null()
            Me(Me.tableRECALLS.Columns("TIL3")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL4() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("TIL4")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("TIL4")) = value
            End Set
        End Property
        Public Function IsTIL4Null() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("TIL4"))
        End Function
        Public Sub SetTIL4Null()
            Me(Me.tableRECALLS.Columns("TIL4")) = Global.System.Convert.DBNull
        End Sub
        Public Property TRANSACTIONDATE() As Date
            Get
                Return CType(Me(Me.tableRECALLS.Columns("TRANSACTIONDATE")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECALLS.Columns("TRANSACTIONDATE")) = value
            End Set
        End Property
        Public Function IsTRANSACTIONDATENull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("TRANSACTIONDATE"))
        End Function
        Public Sub SetTRANSACTIONDATENull()
            Me(Me.tableRECALLS.Columns("TRANSACTIONDATE")) = Global.System.Convert.DBNull
        End Sub
        Public Property REMINDDAYS() As Integer
            Get
                Return CType(Me(Me.tableRECALLS.Columns("REMINDDAYS")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECALLS.Columns("REMINDDAYS")) = value
            End Set
        End Property
        Public Function IsREMINDDAYSNull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("REMINDDAYS"))
        End Function
        Public Sub SetREMINDDAYSNull()
            Me(Me.tableRECALLS.Columns("REMINDDAYS")) = Global.System.Convert.DBNull
        End Sub
        Public Property REMINDDAYS_PLUS_TRANSACTIONDATE() As Date
            Get
                Return CType(Me(Me.tableRECALLS.Columns("REMINDDAYS_PLUS_TRANSACTIONDATE")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECALLS.Columns("REMINDDAYS_PLUS_TRANSACTIONDATE")) = value
            End Set
        End Property
        Public Property MAX_RECALL_DATE() As Date
            Get
                Return CType(Me(Me.tableRECALLS.Columns("MAX_RECALL_DATE")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECALLS.Columns("MAX_RECALL_DATE")) = value
            End Set
        End Property
        Public Property REMIND_TYPE() As Integer
            Get
                Return CType(Me(Me.tableRECALLS.Columns("REMIND_TYPE")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECALLS.Columns("REMIND_TYPE")) = value
            End Set
        End Property
        Public Property NOTES() As String
            Get
                Return CType(Me(Me.tableRECALLS.Columns("NOTES")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECALLS.Columns("NOTES")) = value
            End Set
        End Property
        Public Function IsNOTESNull() As Boolean
            Return Me.IsNull(Me.tableRECALLS.Columns("NOTES"))
        End Function
        Public Sub SetNOTESNull()
            Me(Me.tableRECALLS.Columns("NOTES")) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
