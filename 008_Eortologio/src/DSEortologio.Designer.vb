Option Strict Off
Option Explicit On

' Typed DataSet of the name-day calendar, read from and written to Eortologio.<lang>.xml and
' Settings.xml: the feast tables keyed by day and month (Kinites by the offset in days from
' Easter and the calendar it is counted in) and the settings tables of one row each.
<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class DSEortologio
    Inherits Global.System.Data.DataSet

    Public ReadOnly Property Simeiwseis As New SimeiwseisDataTable
    Public ReadOnly Property Onomastikes As New OnomastikesDataTable
    Public ReadOnly Property Ethnikes As New EthnikesDataTable
    Public ReadOnly Property Pagosmies As New PagosmiesDataTable
    Public ReadOnly Property Thriskeftikes As New ThriskeftikesDataTable
    Public ReadOnly Property Kinites As New KinitesDataTable
    Public ReadOnly Property Options As New OptionsDataTable
    Public ReadOnly Property Database As New DatabaseDataTable
    Public ReadOnly Property Languages As New LanguagesDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DSEortologio"
        Me.Locale = Global.System.Globalization.CultureInfo.InvariantCulture
        Me.Tables.Add(Me.Simeiwseis)
        Me.Tables.Add(Me.Onomastikes)
        Me.Tables.Add(Me.Ethnikes)
        Me.Tables.Add(Me.Pagosmies)
        Me.Tables.Add(Me.Thriskeftikes)
        Me.Tables.Add(Me.Kinites)
        Me.Tables.Add(Me.Options)
        Me.Tables.Add(Me.Database)
        Me.Tables.Add(Me.Languages)
    End Sub

    Partial Public Class SimeiwseisDataTable
        Inherits Global.System.Data.TypedTableBase(Of SimeiwseisRow)

        Public ReadOnly Property DayColumn As New Global.System.Data.DataColumn("Day", GetType(Integer))
        Public ReadOnly Property MonthColumn As New Global.System.Data.DataColumn("Month", GetType(Integer))
        Public ReadOnly Property NameColumn As New Global.System.Data.DataColumn("Name", GetType(String))

        Public Sub New()
            Me.TableName = "Simeiwseis"
            Me.Columns.Add(Me.DayColumn)
            Me.Columns.Add(Me.MonthColumn)
            Me.Columns.Add(Me.NameColumn)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SimeiwseisRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SimeiwseisRow)
        End Function
    End Class

    Partial Public Class SimeiwseisRow
        Inherits Global.System.Data.DataRow

        Private tableSimeiwseis As SimeiwseisDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSimeiwseis = CType(Me.Table, SimeiwseisDataTable)
        End Sub

        Public Property Day() As Integer
            Get
                Return CType(Me(Me.tableSimeiwseis.DayColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSimeiwseis.DayColumn) = value
            End Set
        End Property

        Public Property Month() As Integer
            Get
                Return CType(Me(Me.tableSimeiwseis.MonthColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSimeiwseis.MonthColumn) = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me(Me.tableSimeiwseis.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSimeiwseis.NameColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class OnomastikesDataTable
        Inherits Global.System.Data.TypedTableBase(Of OnomastikesRow)

        Public ReadOnly Property DayColumn As New Global.System.Data.DataColumn("Day", GetType(Integer))
        Public ReadOnly Property MonthColumn As New Global.System.Data.DataColumn("Month", GetType(Integer))
        Public ReadOnly Property NameColumn As New Global.System.Data.DataColumn("Name", GetType(String))
        Public ReadOnly Property ParagwgaColumn As New Global.System.Data.DataColumn("Paragwga", GetType(String))

        Public Sub New()
            Me.TableName = "Onomastikes"
            Me.Columns.Add(Me.DayColumn)
            Me.Columns.Add(Me.MonthColumn)
            Me.Columns.Add(Me.NameColumn)
            Me.Columns.Add(Me.ParagwgaColumn)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OnomastikesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OnomastikesRow)
        End Function
    End Class

    Partial Public Class OnomastikesRow
        Inherits Global.System.Data.DataRow

        Private tableOnomastikes As OnomastikesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOnomastikes = CType(Me.Table, OnomastikesDataTable)
        End Sub

        Public Property Day() As Integer
            Get
                Return CType(Me(Me.tableOnomastikes.DayColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOnomastikes.DayColumn) = value
            End Set
        End Property

        Public Property Month() As Integer
            Get
                Return CType(Me(Me.tableOnomastikes.MonthColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOnomastikes.MonthColumn) = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me(Me.tableOnomastikes.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableOnomastikes.NameColumn) = value
            End Set
        End Property

        Public Property Paragwga() As String
            Get
                Return CType(Me(Me.tableOnomastikes.ParagwgaColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableOnomastikes.ParagwgaColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class EthnikesDataTable
        Inherits Global.System.Data.TypedTableBase(Of EthnikesRow)

        Public ReadOnly Property DayColumn As New Global.System.Data.DataColumn("Day", GetType(Integer))
        Public ReadOnly Property MonthColumn As New Global.System.Data.DataColumn("Month", GetType(Integer))
        Public ReadOnly Property NameColumn As New Global.System.Data.DataColumn("Name", GetType(String))

        Public Sub New()
            Me.TableName = "Ethnikes"
            Me.Columns.Add(Me.DayColumn)
            Me.Columns.Add(Me.MonthColumn)
            Me.Columns.Add(Me.NameColumn)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EthnikesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EthnikesRow)
        End Function
    End Class

    Partial Public Class EthnikesRow
        Inherits Global.System.Data.DataRow

        Private tableEthnikes As EthnikesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEthnikes = CType(Me.Table, EthnikesDataTable)
        End Sub

        Public Property Day() As Integer
            Get
                Return CType(Me(Me.tableEthnikes.DayColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEthnikes.DayColumn) = value
            End Set
        End Property

        Public Property Month() As Integer
            Get
                Return CType(Me(Me.tableEthnikes.MonthColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEthnikes.MonthColumn) = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me(Me.tableEthnikes.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEthnikes.NameColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class PagosmiesDataTable
        Inherits Global.System.Data.TypedTableBase(Of PagosmiesRow)

        Public ReadOnly Property DayColumn As New Global.System.Data.DataColumn("Day", GetType(Integer))
        Public ReadOnly Property MonthColumn As New Global.System.Data.DataColumn("Month", GetType(Integer))
        Public ReadOnly Property NameColumn As New Global.System.Data.DataColumn("Name", GetType(String))

        Public Sub New()
            Me.TableName = "Pagosmies"
            Me.Columns.Add(Me.DayColumn)
            Me.Columns.Add(Me.MonthColumn)
            Me.Columns.Add(Me.NameColumn)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PagosmiesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PagosmiesRow)
        End Function
    End Class

    Partial Public Class PagosmiesRow
        Inherits Global.System.Data.DataRow

        Private tablePagosmies As PagosmiesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePagosmies = CType(Me.Table, PagosmiesDataTable)
        End Sub

        Public Property Day() As Integer
            Get
                Return CType(Me(Me.tablePagosmies.DayColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePagosmies.DayColumn) = value
            End Set
        End Property

        Public Property Month() As Integer
            Get
                Return CType(Me(Me.tablePagosmies.MonthColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePagosmies.MonthColumn) = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me(Me.tablePagosmies.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePagosmies.NameColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class ThriskeftikesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ThriskeftikesRow)

        Public ReadOnly Property DayColumn As New Global.System.Data.DataColumn("Day", GetType(Integer))
        Public ReadOnly Property MonthColumn As New Global.System.Data.DataColumn("Month", GetType(Integer))
        Public ReadOnly Property NameColumn As New Global.System.Data.DataColumn("Name", GetType(String))

        Public Sub New()
            Me.TableName = "Thriskeftikes"
            Me.Columns.Add(Me.DayColumn)
            Me.Columns.Add(Me.MonthColumn)
            Me.Columns.Add(Me.NameColumn)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ThriskeftikesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ThriskeftikesRow)
        End Function
    End Class

    Partial Public Class ThriskeftikesRow
        Inherits Global.System.Data.DataRow

        Private tableThriskeftikes As ThriskeftikesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableThriskeftikes = CType(Me.Table, ThriskeftikesDataTable)
        End Sub

        Public Property Day() As Integer
            Get
                Return CType(Me(Me.tableThriskeftikes.DayColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableThriskeftikes.DayColumn) = value
            End Set
        End Property

        Public Property Month() As Integer
            Get
                Return CType(Me(Me.tableThriskeftikes.MonthColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableThriskeftikes.MonthColumn) = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me(Me.tableThriskeftikes.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableThriskeftikes.NameColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class KinitesDataTable
        Inherits Global.System.Data.TypedTableBase(Of KinitesRow)

        Public ReadOnly Property ApoPasxaColumn As New Global.System.Data.DataColumn("ApoPasxa", GetType(Integer))
        Public ReadOnly Property NameColumn As New Global.System.Data.DataColumn("Name", GetType(String))
        Public ReadOnly Property ParagwgaColumn As New Global.System.Data.DataColumn("Paragwga", GetType(String))
        Public ReadOnly Property CalendarColumn As New Global.System.Data.DataColumn("Calendar", GetType(Integer))

        Public Sub New()
            Me.TableName = "Kinites"
            Me.Columns.Add(Me.ApoPasxaColumn)
            Me.Columns.Add(Me.NameColumn)
            Me.Columns.Add(Me.ParagwgaColumn)
            Me.Columns.Add(Me.CalendarColumn)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New KinitesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(KinitesRow)
        End Function
    End Class

    Partial Public Class KinitesRow
        Inherits Global.System.Data.DataRow

        Private tableKinites As KinitesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKinites = CType(Me.Table, KinitesDataTable)
        End Sub

        Public Property ApoPasxa() As Integer
            Get
                Return CType(Me(Me.tableKinites.ApoPasxaColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableKinites.ApoPasxaColumn) = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me(Me.tableKinites.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableKinites.NameColumn) = value
            End Set
        End Property

        Public Property Paragwga() As String
            Get
                Return CType(Me(Me.tableKinites.ParagwgaColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableKinites.ParagwgaColumn) = value
            End Set
        End Property

        Public Property Calendar() As Integer
            Get
                Return CType(Me(Me.tableKinites.CalendarColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableKinites.CalendarColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class OptionsDataTable
        Inherits Global.System.Data.TypedTableBase(Of OptionsRow)

        Public ReadOnly Property KeyColumn As New Global.System.Data.DataColumn("Key", GetType(String))
        Public ReadOnly Property ValueColumn As New Global.System.Data.DataColumn("Value", GetType(String))

        Public Sub New()
            Me.TableName = "Options"
            Me.Columns.Add(Me.KeyColumn)
            Me.Columns.Add(Me.ValueColumn)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OptionsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OptionsRow)
        End Function
    End Class

    Partial Public Class OptionsRow
        Inherits Global.System.Data.DataRow

        Private tableOptions As OptionsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOptions = CType(Me.Table, OptionsDataTable)
        End Sub

        Public Property Key() As String
            Get
                Return CType(Me(Me.tableOptions.KeyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableOptions.KeyColumn) = value
            End Set
        End Property

        Public Property Value() As String
            Get
                Return CType(Me(Me.tableOptions.ValueColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableOptions.ValueColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class DatabaseDataTable
        Inherits Global.System.Data.TypedTableBase(Of DatabaseRow)

        Public ReadOnly Property FilenameColumn As New Global.System.Data.DataColumn("Filename", GetType(String))
        Public ReadOnly Property DescriptionColumn As New Global.System.Data.DataColumn("Description", GetType(String))
        Public ReadOnly Property ActiveColumn As New Global.System.Data.DataColumn("Active", GetType(String))

        Public Sub New()
            Me.TableName = "Database"
            Me.Columns.Add(Me.FilenameColumn)
            Me.Columns.Add(Me.DescriptionColumn)
            Me.Columns.Add(Me.ActiveColumn)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DatabaseRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DatabaseRow)
        End Function
    End Class

    Partial Public Class DatabaseRow
        Inherits Global.System.Data.DataRow

        Private tableDatabase As DatabaseDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDatabase = CType(Me.Table, DatabaseDataTable)
        End Sub

        Public Property Filename() As String
            Get
                Return CType(Me(Me.tableDatabase.FilenameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDatabase.FilenameColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return CType(Me(Me.tableDatabase.DescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDatabase.DescriptionColumn) = value
            End Set
        End Property

        Public Property Active() As String
            Get
                Return CType(Me(Me.tableDatabase.ActiveColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDatabase.ActiveColumn) = value
            End Set
        End Property

    End Class

    Partial Public Class LanguagesDataTable
        Inherits Global.System.Data.TypedTableBase(Of LanguagesRow)

        Public ReadOnly Property AvailableColumn As New Global.System.Data.DataColumn("Available", GetType(String))
        Public ReadOnly Property DescriptionColumn As New Global.System.Data.DataColumn("Description", GetType(String))
        Public ReadOnly Property ActiveColumn As New Global.System.Data.DataColumn("Active", GetType(String))
        Public ReadOnly Property FirstRunColumn As New Global.System.Data.DataColumn("FirstRun", GetType(String))

        Public Sub New()
            Me.TableName = "Languages"
            Me.Columns.Add(Me.AvailableColumn)
            Me.Columns.Add(Me.DescriptionColumn)
            Me.Columns.Add(Me.ActiveColumn)
            Me.Columns.Add(Me.FirstRunColumn)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LanguagesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LanguagesRow)
        End Function
    End Class

    Partial Public Class LanguagesRow
        Inherits Global.System.Data.DataRow

        Private tableLanguages As LanguagesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLanguages = CType(Me.Table, LanguagesDataTable)
        End Sub

        Public Property Available() As String
            Get
                Return CType(Me(Me.tableLanguages.AvailableColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLanguages.AvailableColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return CType(Me(Me.tableLanguages.DescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLanguages.DescriptionColumn) = value
            End Set
        End Property

        Public Property Active() As String
            Get
                Return CType(Me(Me.tableLanguages.ActiveColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLanguages.ActiveColumn) = value
            End Set
        End Property

        Public Property FirstRun() As String
            Get
                Return CType(Me(Me.tableLanguages.FirstRunColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLanguages.FirstRunColumn) = value
            End Set
        End Property

    End Class

End Class
