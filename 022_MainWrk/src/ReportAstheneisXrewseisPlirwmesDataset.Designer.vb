' Typed DataSet ReportAstheneisXrewseisPlirwmesDataset (designer-style code): tables ReportAstheneisXrewseisPlirwmes.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class ReportAstheneisXrewseisPlirwmesDataset
    Inherits Global.System.Data.DataSet
    Private tableReportAstheneisXrewseisPlirwmes As ReportAstheneisXrewseisPlirwmesDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ReportAstheneisXrewseisPlirwmesDataset"
        Me.tableReportAstheneisXrewseisPlirwmes = New ReportAstheneisXrewseisPlirwmesDataTable()
        MyBase.Tables.Add(Me.tableReportAstheneisXrewseisPlirwmes)
    End Sub
    Public ReadOnly Property ReportAstheneisXrewseisPlirwmes() As ReportAstheneisXrewseisPlirwmesDataTable
        Get
            Return Me.tableReportAstheneisXrewseisPlirwmes
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ReportAstheneisXrewseisPlirwmesDataset = CType(MyBase.Clone, ReportAstheneisXrewseisPlirwmesDataset)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableReportAstheneisXrewseisPlirwmes = CType(MyBase.Tables("ReportAstheneisXrewseisPlirwmes"), ReportAstheneisXrewseisPlirwmesDataTable)
        If (Not (Me.tableReportAstheneisXrewseisPlirwmes) Is Nothing) Then Me.tableReportAstheneisXrewseisPlirwmes.InitVars()
    End Sub
    Partial Public Class ReportAstheneisXrewseisPlirwmesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReportAstheneisXrewseisPlirwmesRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnOnoma As Global.System.Data.DataColumn
        Private columnEponimo As Global.System.Data.DataColumn
        Private columnPatronimo As Global.System.Data.DataColumn
        Private columnDIEFTINSI As Global.System.Data.DataColumn
        Private columnNOMOSPERIOXI As Global.System.Data.DataColumn
        Private columnPOLI As Global.System.Data.DataColumn
        Private columnTK As Global.System.Data.DataColumn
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
        Private columnSUMXREWSEIS As Global.System.Data.DataColumn
        Private columnSUMPLIRWMES As Global.System.Data.DataColumn
        Private columnBALANCE As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ReportAstheneisXrewseisPlirwmes"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnOnoma = MyBase.Columns.Add("Onoma", GetType(String))
            Me.columnEponimo = MyBase.Columns.Add("Eponimo", GetType(String))
            Me.columnPatronimo = MyBase.Columns.Add("Patronimo", GetType(String))
            Me.columnDIEFTINSI = MyBase.Columns.Add("DIEFTINSI", GetType(String))
            Me.columnNOMOSPERIOXI = MyBase.Columns.Add("NOMOSPERIOXI", GetType(String))
            Me.columnPOLI = MyBase.Columns.Add("POLI", GetType(String))
            Me.columnTK = MyBase.Columns.Add("TK", GetType(String))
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
            Me.columnSUMXREWSEIS = MyBase.Columns.Add("SUMXREWSEIS", GetType(Double))
            Me.columnSUMPLIRWMES = MyBase.Columns.Add("SUMPLIRWMES", GetType(Double))
            Me.columnBALANCE = MyBase.Columns.Add("BALANCE", GetType(Double))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnOnoma = MyBase.Columns("Onoma")
            Me.columnEponimo = MyBase.Columns("Eponimo")
            Me.columnPatronimo = MyBase.Columns("Patronimo")
            Me.columnDIEFTINSI = MyBase.Columns("DIEFTINSI")
            Me.columnNOMOSPERIOXI = MyBase.Columns("NOMOSPERIOXI")
            Me.columnPOLI = MyBase.Columns("POLI")
            Me.columnTK = MyBase.Columns("TK")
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
            Me.columnSUMXREWSEIS = MyBase.Columns("SUMXREWSEIS")
            Me.columnSUMPLIRWMES = MyBase.Columns("SUMPLIRWMES")
            Me.columnBALANCE = MyBase.Columns("BALANCE")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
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
        Public ReadOnly Property PatronimoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPatronimo
            End Get
        End Property
        Public ReadOnly Property DIEFTINSIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIEFTINSI
            End Get
        End Property
        Public ReadOnly Property NOMOSPERIOXIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMOSPERIOXI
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
        Public ReadOnly Property SUMXREWSEISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMXREWSEIS
            End Get
        End Property
        Public ReadOnly Property SUMPLIRWMESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMPLIRWMES
            End Get
        End Property
        Public ReadOnly Property BALANCEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBALANCE
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportAstheneisXrewseisPlirwmesRow
            Get
                Return CType(Me.Rows(index), ReportAstheneisXrewseisPlirwmesRow)
            End Get
        End Property
        Public Function NewReportAstheneisXrewseisPlirwmesRow() As ReportAstheneisXrewseisPlirwmesRow
            Return CType(Me.NewRow, ReportAstheneisXrewseisPlirwmesRow)
        End Function
        Public Sub AddReportAstheneisXrewseisPlirwmesRow(ByVal row As ReportAstheneisXrewseisPlirwmesRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ReportAstheneisXrewseisPlirwmesDataTable = CType(MyBase.Clone, ReportAstheneisXrewseisPlirwmesDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReportAstheneisXrewseisPlirwmesDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReportAstheneisXrewseisPlirwmesRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReportAstheneisXrewseisPlirwmesRow)
        End Function
    End Class
    Partial Public Class ReportAstheneisXrewseisPlirwmesRow
        Inherits Global.System.Data.DataRow
        Private tableReportAstheneisXrewseisPlirwmes As ReportAstheneisXrewseisPlirwmesDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReportAstheneisXrewseisPlirwmes = CType(Me.Table, ReportAstheneisXrewseisPlirwmesDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property Onoma() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Onoma")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Onoma")) = value
            End Set
        End Property
        Public Function IsOnomaNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Onoma"))
        End Function
        Public Sub SetOnomaNull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Onoma")) = Global.System.Convert.DBNull
        End Sub
        Public Property Eponimo() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Eponimo")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Eponimo")) = value
            End Set
        End Property
        Public Function IsEponimoNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Eponimo"))
        End Function
        Public Sub SetEponimoNull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Eponimo")) = Global.System.Convert.DBNull
        End Sub
        Public Property Patronimo() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Patronimo")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Patronimo")) = value
            End Set
        End Property
        Public Function IsPatronimoNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Patronimo"))
        End Function
        Public Sub SetPatronimoNull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("Patronimo")) = Global.System.Convert.DBNull
        End Sub
        Public Property DIEFTINSI() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("DIEFTINSI")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("DIEFTINSI")) = value
            End Set
        End Property
        Public Function IsDIEFTINSINull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("DIEFTINSI"))
        End Function
        Public Sub SetDIEFTINSINull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("DIEFTINSI")) = Global.System.Convert.DBNull
        End Sub
        Public Property NOMOSPERIOXI() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("NOMOSPERIOXI")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("NOMOSPERIOXI")) = value
            End Set
        End Property
        Public Function IsNOMOSPERIOXINull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("NOMOSPERIOXI"))
        End Function
        Public Sub SetNOMOSPERIOXINull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("NOMOSPERIOXI")) = Global.System.Convert.DBNull
        End Sub
        Public Property POLI() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("POLI")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("POLI")) = value
            End Set
        End Property
        Public Function IsPOLINull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("POLI"))
        End Function
        Public Sub SetPOLINull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("POLI")) = Global.System.Convert.DBNull
        End Sub
        Public Property TK() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TK")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TK")) = value
            End Set
        End Property
        Public Function IsTKNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TK"))
        End Function
        Public Sub SetTKNull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TK")) = Global.System.Convert.DBNull
        End Sub
        Public Property EMAIL() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("EMAIL")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("EMAIL")) = value
            End Set
        End Property
        Public Function IsEMAILNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("EMAIL"))
        End Function
        Public Sub SetEMAILNull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("EMAIL")) = Global.System.Convert.DBNull
        End Sub
        Public Property GENISI() As Date
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("GENISI")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("GENISI")) = value
            End Set
        End Property
        Public Function IsGENISINull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("GENISI"))
        End Function
        Public Sub SetGENISINull()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("GENISI")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL1() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL1")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL1")) = value
            End Set
        End Property
        Public Function IsPERTIL1Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL1"))
        End Function
        Public Sub SetPERTIL1Null()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL1")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL2() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL2")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL2")) = value
            End Set
        End Property
        Public Function IsPERTIL2Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL2"))
        End Function
        Public Sub SetPERTIL2Null()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL2")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL3() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL3")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL3")) = value
            End Set
        End Property
        Public Function IsPERTIL3Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL3"))
        End Function
        Public Sub SetPERTIL3Null()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL3")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL4() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL4")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL4")) = value
            End Set
        End Property
        Public Function IsPERTIL4Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL4"))
        End Function
        Public Sub SetPERTIL4Null()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("PERTIL4")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL1() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL1")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL1")) = value
            End Set
        End Property
        Public Function IsTIL1Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL1"))
        End Function
        Public Sub SetTIL1Null()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL1")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL2() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL2")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL2")) = value
            End Set
        End Property
        Public Function IsTIL2Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL2"))
        End Function
        Public Sub SetTIL2Null()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL2")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL3() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL3")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL3")) = value
            End Set
        End Property
        Public Function IsTIL3Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL3"))
        End Function
        Public Sub SetTIL3Null()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL3")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL4() As String
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL4")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL4")) = value
            End Set
        End Property
        Public Function IsTIL4Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL4"))
        End Function
        Public Sub SetTIL4Null()
            Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("TIL4")) = Global.System.Convert.DBNull
        End Sub
        Public Property SUMXREWSEIS() As Double
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("SUMXREWSEIS")), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("SUMXREWSEIS")) = value
            End Set
        End Property
        Public Property SUMPLIRWMES() As Double
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("SUMPLIRWMES")), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("SUMPLIRWMES")) = value
            End Set
        End Property
        Public Property BALANCE() As Double
            Get
                Return CType(Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("BALANCE")), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableReportAstheneisXrewseisPlirwmes.Columns("BALANCE")) = value
            End Set
        End Property
    End Class
End Class
