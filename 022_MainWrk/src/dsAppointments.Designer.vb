' Typed DataSet dsAppointments (designer-style code): tables ASTHENWNRANDEVOU.
Option Strict Off
Option Explicit On

<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class dsAppointments
    Inherits Global.System.Data.DataSet
    Private tableASTHENWNRANDEVOU As ASTHENWNRANDEVOUDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAppointments"
        Me.tableASTHENWNRANDEVOU = New ASTHENWNRANDEVOUDataTable()
        MyBase.Tables.Add(Me.tableASTHENWNRANDEVOU)
    End Sub
    Public ReadOnly Property ASTHENWNRANDEVOU() As ASTHENWNRANDEVOUDataTable
        Get
            Return Me.tableASTHENWNRANDEVOU
        End Get
    End Property
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAppointments = CType(MyBase.Clone, dsAppointments)
        cln.InitVars()
        Return cln
    End Function
    Friend Sub InitVars()
        Me.tableASTHENWNRANDEVOU = CType(MyBase.Tables("ASTHENWNRANDEVOU"), ASTHENWNRANDEVOUDataTable)
        If (Not (Me.tableASTHENWNRANDEVOU) Is Nothing) Then Me.tableASTHENWNRANDEVOU.InitVars()
    End Sub
    Partial Public Class ASTHENWNRANDEVOUDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASTHENWNRANDEVOURow)
        Private columnID As Global.System.Data.DataColumn
        Private columnIDASTHENI As Global.System.Data.DataColumn
        Private columnENARKSI As Global.System.Data.DataColumn
        Private columnLIKSI As Global.System.Data.DataColumn
        Private columnSIMIOSEIS As Global.System.Data.DataColumn
        Private columnAUTODELETE As Global.System.Data.DataColumn
        Private columnAUTOKATASTASI As Global.System.Data.DataColumn
        Private columnKATASTASI As Global.System.Data.DataColumn
        Private columnCREATIONTIME As Global.System.Data.DataColumn
        Private columnLASTMODIFICATIONTIME As Global.System.Data.DataColumn
        Private columnALLDAY As Global.System.Data.DataColumn
        Private columnRESOURCE_IDS As Global.System.Data.DataColumn
        Private columnPROVIDERID As Global.System.Data.DataColumn
        Private columnOPERATORYID As Global.System.Data.DataColumn
        Private columnLABELID As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "ASTHENWNRANDEVOU"
            Me.columnID = MyBase.Columns.Add("ID", GetType(Integer))
            Me.columnIDASTHENI = MyBase.Columns.Add("IDASTHENI", GetType(Integer))
            Me.columnENARKSI = MyBase.Columns.Add("ENARKSI", GetType(Date))
            Me.columnLIKSI = MyBase.Columns.Add("LIKSI", GetType(Date))
            Me.columnSIMIOSEIS = MyBase.Columns.Add("SIMIOSEIS", GetType(String))
            Me.columnAUTODELETE = MyBase.Columns.Add("AUTODELETE", GetType(Short))
            Me.columnAUTOKATASTASI = MyBase.Columns.Add("AUTOKATASTASI", GetType(Short))
            Me.columnKATASTASI = MyBase.Columns.Add("KATASTASI", GetType(Short))
            Me.columnCREATIONTIME = MyBase.Columns.Add("CREATIONTIME", GetType(Date))
            Me.columnLASTMODIFICATIONTIME = MyBase.Columns.Add("LASTMODIFICATIONTIME", GetType(Date))
            Me.columnALLDAY = MyBase.Columns.Add("ALLDAY", GetType(Short))
            Me.columnRESOURCE_IDS = MyBase.Columns.Add("RESOURCE_IDS", GetType(String))
            Me.columnPROVIDERID = MyBase.Columns.Add("PROVIDERID", GetType(Integer))
            Me.columnOPERATORYID = MyBase.Columns.Add("OPERATORYID", GetType(Integer))
            Me.columnLABELID = MyBase.Columns.Add("LABELID", GetType(Integer))
        End Sub
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnIDASTHENI = MyBase.Columns("IDASTHENI")
            Me.columnENARKSI = MyBase.Columns("ENARKSI")
            Me.columnLIKSI = MyBase.Columns("LIKSI")
            Me.columnSIMIOSEIS = MyBase.Columns("SIMIOSEIS")
            Me.columnAUTODELETE = MyBase.Columns("AUTODELETE")
            Me.columnAUTOKATASTASI = MyBase.Columns("AUTOKATASTASI")
            Me.columnKATASTASI = MyBase.Columns("KATASTASI")
            Me.columnCREATIONTIME = MyBase.Columns("CREATIONTIME")
            Me.columnLASTMODIFICATIONTIME = MyBase.Columns("LASTMODIFICATIONTIME")
            Me.columnALLDAY = MyBase.Columns("ALLDAY")
            Me.columnRESOURCE_IDS = MyBase.Columns("RESOURCE_IDS")
            Me.columnPROVIDERID = MyBase.Columns("PROVIDERID")
            Me.columnOPERATORYID = MyBase.Columns("OPERATORYID")
            Me.columnLABELID = MyBase.Columns("LABELID")
        End Sub
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property IDASTHENIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDASTHENI
            End Get
        End Property
        Public ReadOnly Property ENARKSIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnENARKSI
            End Get
        End Property
        Public ReadOnly Property LIKSIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIKSI
            End Get
        End Property
        Public ReadOnly Property SIMIOSEISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSIMIOSEIS
            End Get
        End Property
        Public ReadOnly Property KATASTASIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKATASTASI
            End Get
        End Property
        Public ReadOnly Property PROVIDERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROVIDERID
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As ASTHENWNRANDEVOURow
            Get
                Return CType(Me.Rows(index), ASTHENWNRANDEVOURow)
            End Get
        End Property
        Public Function NewASTHENWNRANDEVOURow() As ASTHENWNRANDEVOURow
            Return CType(Me.NewRow, ASTHENWNRANDEVOURow)
        End Function
        Public Sub AddASTHENWNRANDEVOURow(ByVal row As ASTHENWNRANDEVOURow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASTHENWNRANDEVOUDataTable = CType(MyBase.Clone, ASTHENWNRANDEVOUDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASTHENWNRANDEVOUDataTable()
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASTHENWNRANDEVOURow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASTHENWNRANDEVOURow)
        End Function
    End Class
    Partial Public Class ASTHENWNRANDEVOURow
        Inherits Global.System.Data.DataRow
        Private tableASTHENWNRANDEVOU As ASTHENWNRANDEVOUDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASTHENWNRANDEVOU = CType(Me.Table, ASTHENWNRANDEVOUDataTable)
        End Sub
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("ID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASTHENWNRANDEVOU.Columns("ID")) = value
            End Set
        End Property
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableASTHENWNRANDEVOU.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableASTHENWNRANDEVOU.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Property IDASTHENI() As Integer
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("IDASTHENI")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASTHENWNRANDEVOU.Columns("IDASTHENI")) = value
            End Set
        End Property
        Public Function IsIDASTHENINull() As Boolean
            Return Me.IsNull(Me.tableASTHENWNRANDEVOU.Columns("IDASTHENI"))
        End Function
        Public Sub SetIDASTHENINull()
            Me(Me.tableASTHENWNRANDEVOU.Columns("IDASTHENI")) = Global.System.Convert.DBNull
        End Sub
        Public Property ENARKSI() As Date
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("ENARKSI")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASTHENWNRANDEVOU.Columns("ENARKSI")) = value
            End Set
        End Property
        Public Function IsENARKSINull() As Boolean
            Return Me.IsNull(Me.tableASTHENWNRANDEVOU.Columns("ENARKSI"))
        End Function
        Public Sub SetENARKSINull()
            Me(Me.tableASTHENWNRANDEVOU.Columns("ENARKSI")) = Global.System.Convert.DBNull
        End Sub
        Public Property LIKSI() As Date
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("LIKSI")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASTHENWNRANDEVOU.Columns("LIKSI")) = value
            End Set
        End Property
        Public Function IsLIKSINull() As Boolean
            Return Me.IsNull(Me.tableASTHENWNRANDEVOU.Columns("LIKSI"))
        End Function
        Public Sub SetLIKSINull()
            Me(Me.tableASTHENWNRANDEVOU.Columns("LIKSI")) = Global.System.Convert.DBNull
        End Sub
        Public Property SIMIOSEIS() As String
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("SIMIOSEIS")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableASTHENWNRANDEVOU.Columns("SIMIOSEIS")) = value
            End Set
        End Property
        Public Function IsSIMIOSEISNull() As Boolean
            Return Me.IsNull(Me.tableASTHENWNRANDEVOU.Columns("SIMIOSEIS"))
        End Function
        Public Sub SetSIMIOSEISNull()
            Me(Me.tableASTHENWNRANDEVOU.Columns("SIMIOSEIS")) = Global.System.Convert.DBNull
        End Sub
        Public Property AUTODELETE() As Short
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("AUTODELETE")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASTHENWNRANDEVOU.Columns("AUTODELETE")) = value
            End Set
        End Property
        Public Property AUTOKATASTASI() As Short
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("AUTOKATASTASI")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASTHENWNRANDEVOU.Columns("AUTOKATASTASI")) = value
            End Set
        End Property
        Public Property KATASTASI() As Short
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("KATASTASI")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASTHENWNRANDEVOU.Columns("KATASTASI")) = value
            End Set
        End Property
        Public Function IsKATASTASINull() As Boolean
            Return Me.IsNull(Me.tableASTHENWNRANDEVOU.Columns("KATASTASI"))
        End Function
        Public Sub SetKATASTASINull()
            Me(Me.tableASTHENWNRANDEVOU.Columns("KATASTASI")) = Global.System.Convert.DBNull
        End Sub
        Public Property CREATIONTIME() As Date
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("CREATIONTIME")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASTHENWNRANDEVOU.Columns("CREATIONTIME")) = value
            End Set
        End Property
        Public Property LASTMODIFICATIONTIME() As Date
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("LASTMODIFICATIONTIME")), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASTHENWNRANDEVOU.Columns("LASTMODIFICATIONTIME")) = value
            End Set
        End Property
        Public Property ALLDAY() As Short
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("ALLDAY")), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASTHENWNRANDEVOU.Columns("ALLDAY")) = value
            End Set
        End Property
        Public Function IsALLDAYNull() As Boolean
            Return Me.IsNull(Me.tableASTHENWNRANDEVOU.Columns("ALLDAY"))
        End Function
        Public Property PROVIDERID() As Integer
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("PROVIDERID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASTHENWNRANDEVOU.Columns("PROVIDERID")) = value
            End Set
        End Property
        Public Function IsPROVIDERIDNull() As Boolean
            Return Me.IsNull(Me.tableASTHENWNRANDEVOU.Columns("PROVIDERID"))
        End Function
        Public Sub SetPROVIDERIDNull()
            Me(Me.tableASTHENWNRANDEVOU.Columns("PROVIDERID")) = Global.System.Convert.DBNull
        End Sub
        Public Property OPERATORYID() As Integer
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("OPERATORYID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASTHENWNRANDEVOU.Columns("OPERATORYID")) = value
            End Set
        End Property
        Public Property LABELID() As Integer
            Get
                Return CType(Me(Me.tableASTHENWNRANDEVOU.Columns("LABELID")), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASTHENWNRANDEVOU.Columns("LABELID")) = value
            End Set
        End Property
    End Class
End Class
