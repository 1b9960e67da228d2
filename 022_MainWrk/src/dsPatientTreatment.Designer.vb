' Typed DataSet dsPatientTreatment (designer-style code): tables PatientTreatment, TREATMENT_CATEGORIES.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsPatientTreatment
    Inherits Global.System.Data.DataSet
    Private tablePatientTreatment As PatientTreatmentDataTable
    Private tableTREATMENT_CATEGORIES As TREATMENT_CATEGORIESDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPatientTreatment"
        Me.tablePatientTreatment = New PatientTreatmentDataTable()
        MyBase.Tables.Add(Me.tablePatientTreatment)
        Me.tableTREATMENT_CATEGORIES = New TREATMENT_CATEGORIESDataTable()
        MyBase.Tables.Add(Me.tableTREATMENT_CATEGORIES)
    End Sub
    Public ReadOnly Property PatientTreatment() As PatientTreatmentDataTable
        Get
            Return Me.tablePatientTreatment
        End Get
    End Property
    Public ReadOnly Property TREATMENT_CATEGORIES() As TREATMENT_CATEGORIESDataTable
        Get
            Return Me.tableTREATMENT_CATEGORIES
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsPatientTreatment = CType(MyBase.Clone, dsPatientTreatment)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tablePatientTreatment = CType(MyBase.Tables("PatientTreatment"), PatientTreatmentDataTable)
        If (Not (Me.tablePatientTreatment) Is Nothing) Then Me.tablePatientTreatment.InitVars()
        Me.tableTREATMENT_CATEGORIES = CType(MyBase.Tables("TREATMENT_CATEGORIES"), TREATMENT_CATEGORIESDataTable)
        If (Not (Me.tableTREATMENT_CATEGORIES) Is Nothing) Then Me.tableTREATMENT_CATEGORIES.InitVars()
    End Sub
    Partial Public Class PatientTreatmentDataTable
        Inherits Global.System.Data.TypedTableBase(Of PatientTreatmentRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnPatientID As Global.System.Data.DataColumn
        Private columnToothNumber As Global.System.Data.DataColumn
        Private columnTreatmentWork As Global.System.Data.DataColumn
        Private columnPrice As Global.System.Data.DataColumn
        Private columnDateAdded As Global.System.Data.DataColumn
        Private columnTreatmentCategory As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnPhoto As Global.System.Data.DataColumn
        Private columnAutoXrewsi As Global.System.Data.DataColumn
        Private columnXrwma As Global.System.Data.DataColumn
        Private columnGefyraApo As Global.System.Data.DataColumn
        Private columnGefyraEws As Global.System.Data.DataColumn
        Private columnz_order As Global.System.Data.DataColumn
        Private columnPanw As Global.System.Data.DataColumn
        Private columnKatw As Global.System.Data.DataColumn
        Private columnAristera As Global.System.Data.DataColumn
        Private columnDeksia As Global.System.Data.DataColumn
        Private columnKentroA As Global.System.Data.DataColumn
        Private columnKentroD As Global.System.Data.DataColumn
        Private columnAfxenika As Global.System.Data.DataColumn
        Private columnEpifaneias As Global.System.Data.DataColumn
        Private columnVothriou As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnPERIOXI_FRAGMOU As Global.System.Data.DataColumn
        Private columnEPILOGIGEFYRAS As Global.System.Data.DataColumn
        Private columnERGASIA_FRAGMOY As Global.System.Data.DataColumn
        Private columnALT_TREATMENT_DESCRIPTION As Global.System.Data.DataColumn
        Private columnCustomTreatCatAndAltTreatDesc As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "PatientTreatment"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnPatientID = MyBase.Columns.Add("PatientID", GetType(Integer))
            Me.columnToothNumber = MyBase.Columns.Add("ToothNumber", GetType(Short))
            Me.columnTreatmentWork = MyBase.Columns.Add("TreatmentWork", GetType(Integer))
            Me.columnPrice = MyBase.Columns.Add("Price", GetType(Double))
            Me.columnDateAdded = MyBase.Columns.Add("DateAdded", GetType(Date))
            Me.columnTreatmentCategory = MyBase.Columns.Add("TreatmentCategory", GetType(Short))
            Me.columnNotes = MyBase.Columns.Add("Notes", GetType(String))
            Me.columnPhoto = MyBase.Columns.Add("Photo", GetType(Byte()))
            Me.columnAutoXrewsi = MyBase.Columns.Add("AutoXrewsi", GetType(Short))
            Me.columnXrwma = MyBase.Columns.Add("Xrwma", GetType(String))
            Me.columnGefyraApo = MyBase.Columns.Add("GefyraApo", GetType(Integer))
            Me.columnGefyraEws = MyBase.Columns.Add("GefyraEws", GetType(Integer))
            Me.columnz_order = MyBase.Columns.Add("z_order", GetType(Integer))
            Me.columnPanw = MyBase.Columns.Add("Panw", GetType(Short))
            Me.columnKatw = MyBase.Columns.Add("Katw", GetType(Short))
            Me.columnAristera = MyBase.Columns.Add("Aristera", GetType(Short))
            Me.columnDeksia = MyBase.Columns.Add("Deksia", GetType(Short))
            Me.columnKentroA = MyBase.Columns.Add("KentroA", GetType(Short))
            Me.columnKentroD = MyBase.Columns.Add("KentroD", GetType(Short))
            Me.columnAfxenika = MyBase.Columns.Add("Afxenika", GetType(Short))
            Me.columnEpifaneias = MyBase.Columns.Add("Epifaneias", GetType(Short))
            Me.columnVothriou = MyBase.Columns.Add("Vothriou", GetType(Short))
            Me.columnDescription = MyBase.Columns.Add("Description", GetType(String))
            Me.columnPERIOXI_FRAGMOU = MyBase.Columns.Add("PERIOXI_FRAGMOU", GetType(Short))
            Me.columnEPILOGIGEFYRAS = MyBase.Columns.Add("EPILOGIGEFYRAS", GetType(Boolean))
            Me.columnERGASIA_FRAGMOY = MyBase.Columns.Add("ERGASIA_FRAGMOY", GetType(Boolean))
            Me.columnALT_TREATMENT_DESCRIPTION = MyBase.Columns.Add("ALT_TREATMENT_DESCRIPTION", GetType(String))
            Me.columnCustomTreatCatAndAltTreatDesc = MyBase.Columns.Add("CustomTreatCatAndAltTreatDesc", GetType(String))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnPatientID = MyBase.Columns("PatientID")
            Me.columnToothNumber = MyBase.Columns("ToothNumber")
            Me.columnTreatmentWork = MyBase.Columns("TreatmentWork")
            Me.columnPrice = MyBase.Columns("Price")
            Me.columnDateAdded = MyBase.Columns("DateAdded")
            Me.columnTreatmentCategory = MyBase.Columns("TreatmentCategory")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnPhoto = MyBase.Columns("Photo")
            Me.columnAutoXrewsi = MyBase.Columns("AutoXrewsi")
            Me.columnXrwma = MyBase.Columns("Xrwma")
            Me.columnGefyraApo = MyBase.Columns("GefyraApo")
            Me.columnGefyraEws = MyBase.Columns("GefyraEws")
            Me.columnz_order = MyBase.Columns("z_order")
            Me.columnPanw = MyBase.Columns("Panw")
            Me.columnKatw = MyBase.Columns("Katw")
            Me.columnAristera = MyBase.Columns("Aristera")
            Me.columnDeksia = MyBase.Columns("Deksia")
            Me.columnKentroA = MyBase.Columns("KentroA")
            Me.columnKentroD = MyBase.Columns("KentroD")
            Me.columnAfxenika = MyBase.Columns("Afxenika")
            Me.columnEpifaneias = MyBase.Columns("Epifaneias")
            Me.columnVothriou = MyBase.Columns("Vothriou")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnPERIOXI_FRAGMOU = MyBase.Columns("PERIOXI_FRAGMOU")
            Me.columnEPILOGIGEFYRAS = MyBase.Columns("EPILOGIGEFYRAS")
            Me.columnERGASIA_FRAGMOY = MyBase.Columns("ERGASIA_FRAGMOY")
            Me.columnALT_TREATMENT_DESCRIPTION = MyBase.Columns("ALT_TREATMENT_DESCRIPTION")
            Me.columnCustomTreatCatAndAltTreatDesc = MyBase.Columns("CustomTreatCatAndAltTreatDesc")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        Public ReadOnly Property PhotoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoto
            End Get
        End Property
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As PatientTreatmentRow
            Get
                Return CType(Me.Rows(index), PatientTreatmentRow)
            End Get
        End Property
        Public Function NewPatientTreatmentRow() As PatientTreatmentRow
            Return CType(Me.NewRow, PatientTreatmentRow)
        End Function
        Public Sub AddPatientTreatmentRow(ByVal row As PatientTreatmentRow)
            Me.Rows.Add(row)
        End Sub
        Public Function AddPatientTreatmentRow(ByVal ID As Integer, ByVal PatientID As Integer, ByVal ToothNumber As Short, ByVal TreatmentWork As Integer, ByVal Price As Double, ByVal DateAdded As Date, ByVal TreatmentCategory As Short, ByVal Notes As String, ByVal Photo As Byte(), ByVal AutoXrewsi As Short, ByVal Xrwma As String, ByVal GefyraApo As Integer, ByVal GefyraEws As Integer, ByVal z_order As Integer, ByVal Panw As Short, ByVal Katw As Short, ByVal Aristera As Short, ByVal Deksia As Short, ByVal KentroA As Short, ByVal KentroD As Short, ByVal Afxenika As Short, ByVal Epifaneias As Short, ByVal Vothriou As Short, ByVal Description As String, ByVal PERIOXI_FRAGMOU As Short, ByVal EPILOGIGEFYRAS As Boolean, ByVal ERGASIA_FRAGMOY As Boolean, ByVal ALT_TREATMENT_DESCRIPTION As String, ByVal CustomTreatCatAndAltTreatDesc As String) As PatientTreatmentRow
            Dim row As PatientTreatmentRow = CType(Me.NewRow, PatientTreatmentRow)
            row.ItemArray = New Object() {ID, PatientID, ToothNumber, TreatmentWork, Price, DateAdded, TreatmentCategory, Notes, Photo, AutoXrewsi, Xrwma, GefyraApo, GefyraEws, z_order, Panw, Katw, Aristera, Deksia, KentroA, KentroD, Afxenika, Epifaneias, Vothriou, Description, PERIOXI_FRAGMOU, EPILOGIGEFYRAS, ERGASIA_FRAGMOY, ALT_TREATMENT_DESCRIPTION, CustomTreatCatAndAltTreatDesc}
            Me.Rows.Add(row)
            Return row
        End Function
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PatientTreatmentDataTable = CType(MyBase.Clone, PatientTreatmentDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PatientTreatmentDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PatientTreatmentRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PatientTreatmentRow)
        End Function
    End Class
    Partial Public Class PatientTreatmentRow
        Inherits Global.System.Data.DataRow
        Private tablePatientTreatment As PatientTreatmentDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePatientTreatment = CType(Me.Table, PatientTreatmentDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePatientTreatment.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tablePatientTreatment.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tablePatientTreatment.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property PatientID() As Integer
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("PatientID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePatientTreatment.Columns("PatientID")) = value
            End Set
        End Property
        Public Property ToothNumber() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("ToothNumber")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("ToothNumber")) = value
            End Set
        End Property
        Public Property TreatmentWork() As Integer
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("TreatmentWork")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePatientTreatment.Columns("TreatmentWork")) = value
            End Set
        End Property
        Public Property Price() As Double
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Price")), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablePatientTreatment.Columns("Price")) = value
            End Set
        End Property
        Public Property DateAdded() As Date
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("DateAdded")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePatientTreatment.Columns("DateAdded")) = value
            End Set
        End Property
        Public Property TreatmentCategory() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("TreatmentCategory")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("TreatmentCategory")) = value
            End Set
        End Property
        Public Property Notes() As String
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Notes")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePatientTreatment.Columns("Notes")) = value
            End Set
        End Property
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tablePatientTreatment.Columns("Notes"))
        End Function
        Public Sub SetNotesNull()
            Me(Me.tablePatientTreatment.Columns("Notes")) = Global.System.Convert.DBNull
        End Sub
        Public Property Photo() As Byte()
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Photo")), Byte())
            End Get
            Set(ByVal value As Byte())
                Me(Me.tablePatientTreatment.Columns("Photo")) = value
            End Set
        End Property
        Public Function IsPhotoNull() As Boolean
            Return Me.IsNull(Me.tablePatientTreatment.Columns("Photo"))
        End Function
        Public Sub SetPhotoNull()
            Me(Me.tablePatientTreatment.Columns("Photo")) = Global.System.Convert.DBNull
        End Sub
        Public Property AutoXrewsi() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("AutoXrewsi")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("AutoXrewsi")) = value
            End Set
        End Property
        Public Property Xrwma() As String
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Xrwma")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePatientTreatment.Columns("Xrwma")) = value
            End Set
        End Property
        Public Property GefyraApo() As Integer
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("GefyraApo")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePatientTreatment.Columns("GefyraApo")) = value
            End Set
        End Property
        Public Property GefyraEws() As Integer
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("GefyraEws")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePatientTreatment.Columns("GefyraEws")) = value
            End Set
        End Property
        Public Property z_order() As Integer
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("z_order")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePatientTreatment.Columns("z_order")) = value
            End Set
        End Property
        Public Property Panw() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Panw")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("Panw")) = value
            End Set
        End Property
        Public Property Katw() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Katw")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("Katw")) = value
            End Set
        End Property
        Public Property Aristera() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Aristera")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("Aristera")) = value
            End Set
        End Property
        Public Property Deksia() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Deksia")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("Deksia")) = value
            End Set
        End Property
        Public Property KentroA() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("KentroA")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("KentroA")) = value
            End Set
        End Property
        Public Property KentroD() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("KentroD")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("KentroD")) = value
            End Set
        End Property
        Public Property Afxenika() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Afxenika")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("Afxenika")) = value
            End Set
        End Property
        Public Property Epifaneias() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Epifaneias")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("Epifaneias")) = value
            End Set
        End Property
        Public Property Vothriou() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Vothriou")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("Vothriou")) = value
            End Set
        End Property
        Public Property Description() As String
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("Description")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePatientTreatment.Columns("Description")) = value
            End Set
        End Property
        Public Property PERIOXI_FRAGMOU() As Short
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("PERIOXI_FRAGMOU")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePatientTreatment.Columns("PERIOXI_FRAGMOU")) = value
            End Set
        End Property
        Public Property EPILOGIGEFYRAS() As Boolean
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("EPILOGIGEFYRAS")), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablePatientTreatment.Columns("EPILOGIGEFYRAS")) = value
            End Set
        End Property
        Public Property ERGASIA_FRAGMOY() As Boolean
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("ERGASIA_FRAGMOY")), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablePatientTreatment.Columns("ERGASIA_FRAGMOY")) = value
            End Set
        End Property
        Public Property ALT_TREATMENT_DESCRIPTION() As String
            Get
                Return CType(Me(Me.tablePatientTreatment.Columns("ALT_TREATMENT_DESCRIPTION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePatientTreatment.Columns("ALT_TREATMENT_DESCRIPTION")) = value
            End Set
        End Property
        Public Function IsALT_TREATMENT_DESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tablePatientTreatment.Columns("ALT_TREATMENT_DESCRIPTION"))
        End Function
    End Class
    Partial Public Class TREATMENT_CATEGORIESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TREATMENT_CATEGORIESRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnDESCRIPTION As Global.System.Data.DataColumn
        Private columnSORT_ORDER As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "TREATMENT_CATEGORIES"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnDESCRIPTION = MyBase.Columns.Add("DESCRIPTION", GetType(String))
            Me.columnSORT_ORDER = MyBase.Columns.Add("SORT_ORDER", GetType(Integer))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDESCRIPTION = MyBase.Columns("DESCRIPTION")
            Me.columnSORT_ORDER = MyBase.Columns("SORT_ORDER")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPTION
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As TREATMENT_CATEGORIESRow
            Get
                Return CType(Me.Rows(index), TREATMENT_CATEGORIESRow)
            End Get
        End Property
        Public Function NewTREATMENT_CATEGORIESRow() As TREATMENT_CATEGORIESRow
            Return CType(Me.NewRow, TREATMENT_CATEGORIESRow)
        End Function
        Public Sub AddTREATMENT_CATEGORIESRow(ByVal row As TREATMENT_CATEGORIESRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TREATMENT_CATEGORIESDataTable = CType(MyBase.Clone, TREATMENT_CATEGORIESDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TREATMENT_CATEGORIESDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TREATMENT_CATEGORIESRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TREATMENT_CATEGORIESRow)
        End Function
    End Class
    Partial Public Class TREATMENT_CATEGORIESRow
        Inherits Global.System.Data.DataRow
        Private tableTREATMENT_CATEGORIES As TREATMENT_CATEGORIESDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTREATMENT_CATEGORIES = CType(Me.Table, TREATMENT_CATEGORIESDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableTREATMENT_CATEGORIES.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTREATMENT_CATEGORIES.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableTREATMENT_CATEGORIES.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableTREATMENT_CATEGORIES.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property DESCRIPTION() As String
            Get
                Return CType(Me(Me.tableTREATMENT_CATEGORIES.Columns("DESCRIPTION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTREATMENT_CATEGORIES.Columns("DESCRIPTION")) = value
            End Set
        End Property
        Public Property SORT_ORDER() As Integer
            Get
                Return CType(Me(Me.tableTREATMENT_CATEGORIES.Columns("SORT_ORDER")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTREATMENT_CATEGORIES.Columns("SORT_ORDER")) = value
            End Set
        End Property
    End Class
End Class

Namespace dsPatientTreatmentTableAdapters
    ''' <summary>Reads TREATMENT_CATEGORIES with "SELECT * FROM TREATMENT_CATEGORIES" and writes its changes back through the same Firebird connection.</summary>
    Public Class TREATMENT_CATEGORIES_FIREBIRD_TableAdapter
        Inherits Global.MainWrk.FbTableAdapter
        Public Sub New()
            MyBase.New("SELECT * FROM TREATMENT_CATEGORIES")
        End Sub
        Public Overridable Function Fill(ByVal dataTable As dsPatientTreatment.TREATMENT_CATEGORIESDataTable) As Integer
            Return FillTable(dataTable)
        End Function
        Public Overridable Function GetData() As dsPatientTreatment.TREATMENT_CATEGORIESDataTable
            Dim dataTable As New dsPatientTreatment.TREATMENT_CATEGORIESDataTable()
            FillTable(dataTable)
            Return dataTable
        End Function
        Public Overridable Function Update(ByVal dataTable As dsPatientTreatment.TREATMENT_CATEGORIESDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
