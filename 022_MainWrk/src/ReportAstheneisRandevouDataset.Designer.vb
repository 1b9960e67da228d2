' Typed DataSet ReportAstheneisRandevouDataset (designer-style code): tables ReportAstheneisRandevou.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class ReportAstheneisRandevouDataset
    Inherits Global.System.Data.DataSet
    Private tableReportAstheneisRandevou As ReportAstheneisRandevouDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ReportAstheneisRandevouDataset"
        Me.tableReportAstheneisRandevou = New ReportAstheneisRandevouDataTable()
        MyBase.Tables.Add(Me.tableReportAstheneisRandevou)
    End Sub
    Public ReadOnly Property ReportAstheneisRandevou() As ReportAstheneisRandevouDataTable
        Get
            Return Me.tableReportAstheneisRandevou
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ReportAstheneisRandevouDataset = CType(MyBase.Clone, ReportAstheneisRandevouDataset)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableReportAstheneisRandevou = CType(MyBase.Tables("ReportAstheneisRandevou"), ReportAstheneisRandevouDataTable)
        If (Not (Me.tableReportAstheneisRandevou) Is Nothing) Then Me.tableReportAstheneisRandevou.InitVars()
    End Sub
    Partial Public Class ReportAstheneisRandevouDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReportAstheneisRandevouRow)
        Private columnID As Global.System.Data.DataColumn
        Private columnOnoma As Global.System.Data.DataColumn
        Private columnEponimo As Global.System.Data.DataColumn
        Private columnPatronimo As Global.System.Data.DataColumn
        Private columnEnarksi As Global.System.Data.DataColumn
        Private columnLiksi As Global.System.Data.DataColumn
        Private columnKatastasi As Global.System.Data.DataColumn
        Private columnSimioseis As Global.System.Data.DataColumn
        Private columnTIL1 As Global.System.Data.DataColumn
        Private columnTIL2 As Global.System.Data.DataColumn
        Private columnTIL3 As Global.System.Data.DataColumn
        Private columnTIL4 As Global.System.Data.DataColumn
        Private columnPERTIL1 As Global.System.Data.DataColumn
        Private columnPERTIL2 As Global.System.Data.DataColumn
        Private columnPERTIL3 As Global.System.Data.DataColumn
        Private columnPERTIL4 As Global.System.Data.DataColumn
        Private columnPROVIDER_ABBREVIATION As Global.System.Data.DataColumn
        Private columnOPERATORY_ABBREVIATION As Global.System.Data.DataColumn
        Private columnIDAstheni As Global.System.Data.DataColumn
        Private columnAutoKatastasi As Global.System.Data.DataColumn
        Private columnAutoDelete As Global.System.Data.DataColumn
        Private columnAllDay As Global.System.Data.DataColumn
        Private columnCreationTime As Global.System.Data.DataColumn
        Private columnLastModificationTime As Global.System.Data.DataColumn
        Private columnOutlookEntryId As Global.System.Data.DataColumn
        Private columnSyncID As Global.System.Data.DataColumn
        Private columnLABELID As Global.System.Data.DataColumn
        Private columnLABEL_NAME As Global.System.Data.DataColumn
        Private columnLABEL_COLOR As Global.System.Data.DataColumn
        Private columnPROVIDERID As Global.System.Data.DataColumn
        Private columnOPERATORYID As Global.System.Data.DataColumn
        Private columnPROVIDER_NAME As Global.System.Data.DataColumn
        Private columnOPERATORY_NAME As Global.System.Data.DataColumn
        Private columnRESOURCE_IDS As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ReportAstheneisRandevou"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnOnoma = MyBase.Columns.Add("Onoma", GetType(String))
            Me.columnEponimo = MyBase.Columns.Add("Eponimo", GetType(String))
            Me.columnPatronimo = MyBase.Columns.Add("Patronimo", GetType(String))
            Me.columnEnarksi = MyBase.Columns.Add("Enarksi", GetType(Date))
            Me.columnLiksi = MyBase.Columns.Add("Liksi", GetType(Date))
            Me.columnKatastasi = MyBase.Columns.Add("Katastasi", GetType(Integer))
            Me.columnSimioseis = MyBase.Columns.Add("Simioseis", GetType(String))
            Me.columnTIL1 = MyBase.Columns.Add("TIL1", GetType(String))
            Me.columnTIL2 = MyBase.Columns.Add("TIL2", GetType(String))
            Me.columnTIL3 = MyBase.Columns.Add("TIL3", GetType(String))
            Me.columnTIL4 = MyBase.Columns.Add("TIL4", GetType(String))
            Me.columnPERTIL1 = MyBase.Columns.Add("PERTIL1", GetType(String))
            Me.columnPERTIL2 = MyBase.Columns.Add("PERTIL2", GetType(String))
            Me.columnPERTIL3 = MyBase.Columns.Add("PERTIL3", GetType(String))
            Me.columnPERTIL4 = MyBase.Columns.Add("PERTIL4", GetType(String))
            Me.columnPROVIDER_ABBREVIATION = MyBase.Columns.Add("PROVIDER_ABBREVIATION", GetType(String))
            Me.columnOPERATORY_ABBREVIATION = MyBase.Columns.Add("OPERATORY_ABBREVIATION", GetType(String))
            Me.columnIDAstheni = MyBase.Columns.Add("IDAstheni", GetType(Integer))
            Me.columnAutoKatastasi = MyBase.Columns.Add("AutoKatastasi", GetType(Boolean))
            Me.columnAutoDelete = MyBase.Columns.Add("AutoDelete", GetType(Boolean))
            Me.columnAllDay = MyBase.Columns.Add("AllDay", GetType(Boolean))
            Me.columnCreationTime = MyBase.Columns.Add("CreationTime", GetType(Date))
            Me.columnLastModificationTime = MyBase.Columns.Add("LastModificationTime", GetType(Date))
            Me.columnOutlookEntryId = MyBase.Columns.Add("OutlookEntryId", GetType(String))
            Me.columnSyncID = MyBase.Columns.Add("SyncID", GetType(Integer))
            Me.columnLABELID = MyBase.Columns.Add("LABELID", GetType(Integer))
            Me.columnLABEL_NAME = MyBase.Columns.Add("LABEL_NAME", GetType(String))
            Me.columnLABEL_COLOR = MyBase.Columns.Add("LABEL_COLOR", GetType(Integer))
            Me.columnPROVIDERID = MyBase.Columns.Add("PROVIDERID", GetType(Integer))
            Me.columnOPERATORYID = MyBase.Columns.Add("OPERATORYID", GetType(Integer))
            Me.columnPROVIDER_NAME = MyBase.Columns.Add("PROVIDER_NAME", GetType(String))
            Me.columnOPERATORY_NAME = MyBase.Columns.Add("OPERATORY_NAME", GetType(String))
            Me.columnRESOURCE_IDS = MyBase.Columns.Add("RESOURCE_IDS", GetType(String))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnOnoma = MyBase.Columns("Onoma")
            Me.columnEponimo = MyBase.Columns("Eponimo")
            Me.columnPatronimo = MyBase.Columns("Patronimo")
            Me.columnEnarksi = MyBase.Columns("Enarksi")
            Me.columnLiksi = MyBase.Columns("Liksi")
            Me.columnKatastasi = MyBase.Columns("Katastasi")
            Me.columnSimioseis = MyBase.Columns("Simioseis")
            Me.columnTIL1 = MyBase.Columns("TIL1")
            Me.columnTIL2 = MyBase.Columns("TIL2")
            Me.columnTIL3 = MyBase.Columns("TIL3")
            Me.columnTIL4 = MyBase.Columns("TIL4")
            Me.columnPERTIL1 = MyBase.Columns("PERTIL1")
            Me.columnPERTIL2 = MyBase.Columns("PERTIL2")
            Me.columnPERTIL3 = MyBase.Columns("PERTIL3")
            Me.columnPERTIL4 = MyBase.Columns("PERTIL4")
            Me.columnPROVIDER_ABBREVIATION = MyBase.Columns("PROVIDER_ABBREVIATION")
            Me.columnOPERATORY_ABBREVIATION = MyBase.Columns("OPERATORY_ABBREVIATION")
            Me.columnIDAstheni = MyBase.Columns("IDAstheni")
            Me.columnAutoKatastasi = MyBase.Columns("AutoKatastasi")
            Me.columnAutoDelete = MyBase.Columns("AutoDelete")
            Me.columnAllDay = MyBase.Columns("AllDay")
            Me.columnCreationTime = MyBase.Columns("CreationTime")
            Me.columnLastModificationTime = MyBase.Columns("LastModificationTime")
            Me.columnOutlookEntryId = MyBase.Columns("OutlookEntryId")
            Me.columnSyncID = MyBase.Columns("SyncID")
            Me.columnLABELID = MyBase.Columns("LABELID")
            Me.columnLABEL_NAME = MyBase.Columns("LABEL_NAME")
            Me.columnLABEL_COLOR = MyBase.Columns("LABEL_COLOR")
            Me.columnPROVIDERID = MyBase.Columns("PROVIDERID")
            Me.columnOPERATORYID = MyBase.Columns("OPERATORYID")
            Me.columnPROVIDER_NAME = MyBase.Columns("PROVIDER_NAME")
            Me.columnOPERATORY_NAME = MyBase.Columns("OPERATORY_NAME")
            Me.columnRESOURCE_IDS = MyBase.Columns("RESOURCE_IDS")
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
        Public ReadOnly Property EnarksiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnarksi
            End Get
        End Property
        Public ReadOnly Property LiksiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLiksi
            End Get
        End Property
        Public ReadOnly Property KatastasiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKatastasi
            End Get
        End Property
        Public ReadOnly Property SimioseisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSimioseis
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
        Public ReadOnly Property PROVIDER_ABBREVIATIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROVIDER_ABBREVIATION
            End Get
        End Property
        Public ReadOnly Property OPERATORY_ABBREVIATIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPERATORY_ABBREVIATION
            End Get
        End Property
        Public ReadOnly Property IDAstheniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDAstheni
            End Get
        End Property
        Public ReadOnly Property PROVIDERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROVIDERID
            End Get
        End Property
        Public ReadOnly Property PROVIDER_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROVIDER_NAME
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportAstheneisRandevouRow
            Get
                Return CType(Me.Rows(index), ReportAstheneisRandevouRow)
            End Get
        End Property
        Public Function NewReportAstheneisRandevouRow() As ReportAstheneisRandevouRow
            Return CType(Me.NewRow, ReportAstheneisRandevouRow)
        End Function
        Public Sub AddReportAstheneisRandevouRow(ByVal row As ReportAstheneisRandevouRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ReportAstheneisRandevouDataTable = CType(MyBase.Clone, ReportAstheneisRandevouDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReportAstheneisRandevouDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReportAstheneisRandevouRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReportAstheneisRandevouRow)
        End Function
    End Class
    Partial Public Class ReportAstheneisRandevouRow
        Inherits Global.System.Data.DataRow
        Private tableReportAstheneisRandevou As ReportAstheneisRandevouDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReportAstheneisRandevou = CType(Me.Table, ReportAstheneisRandevouDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAstheneisRandevou.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableReportAstheneisRandevou.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property Onoma() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("Onoma")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("Onoma")) = value
            End Set
        End Property
        Public Function IsOnomaNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("Onoma"))
        End Function
        Public Sub SetOnomaNull()
            Me(Me.tableReportAstheneisRandevou.Columns("Onoma")) = Global.System.Convert.DBNull
        End Sub
        Public Property Eponimo() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("Eponimo")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("Eponimo")) = value
            End Set
        End Property
        Public Function IsEponimoNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("Eponimo"))
        End Function
        Public Sub SetEponimoNull()
            Me(Me.tableReportAstheneisRandevou.Columns("Eponimo")) = Global.System.Convert.DBNull
        End Sub
        Public Property Patronimo() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("Patronimo")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("Patronimo")) = value
            End Set
        End Property
        Public Function IsPatronimoNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("Patronimo"))
        End Function
        Public Sub SetPatronimoNull()
            Me(Me.tableReportAstheneisRandevou.Columns("Patronimo")) = Global.System.Convert.DBNull
        End Sub
        Public Property Enarksi() As Date
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("Enarksi")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableReportAstheneisRandevou.Columns("Enarksi")) = value
            End Set
        End Property
        Public Function IsEnarksiNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("Enarksi"))
        End Function
        Public Sub SetEnarksiNull()
            Me(Me.tableReportAstheneisRandevou.Columns("Enarksi")) = Global.System.Convert.DBNull
        End Sub
        Public Property Liksi() As Date
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("Liksi")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableReportAstheneisRandevou.Columns("Liksi")) = value
            End Set
        End Property
        Public Function IsLiksiNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("Liksi"))
        End Function
        Public Sub SetLiksiNull()
            Me(Me.tableReportAstheneisRandevou.Columns("Liksi")) = Global.System.Convert.DBNull
        End Sub
        Public Property Katastasi() As Integer
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("Katastasi")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAstheneisRandevou.Columns("Katastasi")) = value
            End Set
        End Property
        Public Function IsKatastasiNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("Katastasi"))
        End Function
        Public Sub SetKatastasiNull()
            Me(Me.tableReportAstheneisRandevou.Columns("Katastasi")) = Global.System.Convert.DBNull
        End Sub
        Public Property Simioseis() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("Simioseis")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("Simioseis")) = value
            End Set
        End Property
        Public Function IsSimioseisNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("Simioseis"))
        End Function
        Public Sub SetSimioseisNull()
            Me(Me.tableReportAstheneisRandevou.Columns("Simioseis")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL1() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("TIL1")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("TIL1")) = value
            End Set
        End Property
        Public Function IsTIL1Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("TIL1"))
        End Function
        Public Sub SetTIL1Null()
            Me(Me.tableReportAstheneisRandevou.Columns("TIL1")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL2() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("TIL2")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("TIL2")) = value
            End Set
        End Property
        Public Function IsTIL2Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("TIL2"))
        End Function
        Public Sub SetTIL2Null()
            Me(Me.tableReportAstheneisRandevou.Columns("TIL2")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL3() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("TIL3")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("TIL3")) = value
            End Set
        End Property
        Public Function IsTIL3Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("TIL3"))
        End Function
        Public Sub SetTIL3Null()
            Me(Me.tableReportAstheneisRandevou.Columns("TIL3")) = Global.System.Convert.DBNull
        End Sub
        Public Property TIL4() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("TIL4")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("TIL4")) = value
            End Set
        End Property
        Public Function IsTIL4Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("TIL4"))
        End Function
        Public Sub SetTIL4Null()
            Me(Me.tableReportAstheneisRandevou.Columns("TIL4")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL1() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("PERTIL1")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("PERTIL1")) = value
            End Set
        End Property
        Public Function IsPERTIL1Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("PERTIL1"))
        End Function
        Public Sub SetPERTIL1Null()
            Me(Me.tableReportAstheneisRandevou.Columns("PERTIL1")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL2() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("PERTIL2")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("PERTIL2")) = value
            End Set
        End Property
        Public Function IsPERTIL2Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("PERTIL2"))
        End Function
        Public Sub SetPERTIL2Null()
            Me(Me.tableReportAstheneisRandevou.Columns("PERTIL2")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL3() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("PERTIL3")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("PERTIL3")) = value
            End Set
        End Property
        Public Function IsPERTIL3Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("PERTIL3"))
        End Function
        Public Sub SetPERTIL3Null()
            Me(Me.tableReportAstheneisRandevou.Columns("PERTIL3")) = Global.System.Convert.DBNull
        End Sub
        Public Property PERTIL4() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("PERTIL4")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("PERTIL4")) = value
            End Set
        End Property
        Public Function IsPERTIL4Null() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("PERTIL4"))
        End Function
        Public Sub SetPERTIL4Null()
            Me(Me.tableReportAstheneisRandevou.Columns("PERTIL4")) = Global.System.Convert.DBNull
        End Sub
        Public Property PROVIDER_ABBREVIATION() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("PROVIDER_ABBREVIATION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("PROVIDER_ABBREVIATION")) = value
            End Set
        End Property
        Public Sub SetPROVIDER_ABBREVIATIONNull()
            Me(Me.tableReportAstheneisRandevou.Columns("PROVIDER_ABBREVIATION")) = Global.System.Convert.DBNull
        End Sub
        Public Property OPERATORY_ABBREVIATION() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("OPERATORY_ABBREVIATION")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("OPERATORY_ABBREVIATION")) = value
            End Set
        End Property
        Public Sub SetOPERATORY_ABBREVIATIONNull()
            Me(Me.tableReportAstheneisRandevou.Columns("OPERATORY_ABBREVIATION")) = Global.System.Convert.DBNull
        End Sub
        Public Property IDAstheni() As Integer
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("IDAstheni")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAstheneisRandevou.Columns("IDAstheni")) = value
            End Set
        End Property
        Public Function IsIDAstheniNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("IDAstheni"))
        End Function
        Public Sub SetIDAstheniNull()
            Me(Me.tableReportAstheneisRandevou.Columns("IDAstheni")) = Global.System.Convert.DBNull
        End Sub
        Public Property AutoKatastasi() As Boolean
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("AutoKatastasi")), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableReportAstheneisRandevou.Columns("AutoKatastasi")) = value
            End Set
        End Property
        Public Property AutoDelete() As Boolean
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("AutoDelete")), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableReportAstheneisRandevou.Columns("AutoDelete")) = value
            End Set
        End Property
        Public Property AllDay() As Boolean
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("AllDay")), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableReportAstheneisRandevou.Columns("AllDay")) = value
            End Set
        End Property
        Public Function IsAllDayNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("AllDay"))
        End Function
        Public Property CreationTime() As Date
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("CreationTime")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableReportAstheneisRandevou.Columns("CreationTime")) = value
            End Set
        End Property
        Public Property LastModificationTime() As Date
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("LastModificationTime")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableReportAstheneisRandevou.Columns("LastModificationTime")) = value
            End Set
        End Property
        Public Property OutlookEntryId() As String
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("OutlookEntryId")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportAstheneisRandevou.Columns("OutlookEntryId")) = value
            End Set
        End Property
        Public Property SyncID() As Integer
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("SyncID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAstheneisRandevou.Columns("SyncID")) = value
            End Set
        End Property
        Public Property LABELID() As Integer
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("LABELID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAstheneisRandevou.Columns("LABELID")) = value
            End Set
        End Property
        Public Property PROVIDERID() As Integer
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("PROVIDERID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAstheneisRandevou.Columns("PROVIDERID")) = value
            End Set
        End Property
        Public Function IsPROVIDERIDNull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("PROVIDERID"))
        End Function
        Public Sub SetPROVIDERIDNull()
            Me(Me.tableReportAstheneisRandevou.Columns("PROVIDERID")) = Global.System.Convert.DBNull
        End Sub
        Public Property OPERATORYID() As Integer
            Get
                Return CType(Me(Me.tableReportAstheneisRandevou.Columns("OPERATORYID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportAstheneisRandevou.Columns("OPERATORYID")) = value
            End Set
        End Property
        Public Function IsPROVIDER_NAMENull() As Boolean
            Return Me.IsNull(Me.tableReportAstheneisRandevou.Columns("PROVIDER_NAME"))
        End Function
        Public Sub SetPROVIDER_NAMENull()
            Me(Me.tableReportAstheneisRandevou.Columns("PROVIDER_NAME")) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
