Namespace dsProvidersTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class ProvidersTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.VistaDB.Provider.VistaDBDataAdapter
        
        Private _connection As Global.VistaDB.Provider.VistaDBConnection
        
        Private _commandCollection() As Global.VistaDB.Provider.VistaDBCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As Global.VistaDB.Provider.VistaDBDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As Global.VistaDB.Provider.VistaDBConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.VistaDB.Provider.VistaDBCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.VistaDB.Provider.VistaDBCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.VistaDB.Provider.VistaDBDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Providers"
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("ProviderType", "ProviderType")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("Abbreviation", "Abbreviation")
            tableMapping.ColumnMappings.Add("chMonday", "chMonday")
            tableMapping.ColumnMappings.Add("chThusday", "chTuesday")
            tableMapping.ColumnMappings.Add("chWednesday", "chWednesday")
            tableMapping.ColumnMappings.Add("chThursday", "chThursday")
            tableMapping.ColumnMappings.Add("chFriday", "chFriday")
            tableMapping.ColumnMappings.Add("chSaturday", "chSaturday")
            tableMapping.ColumnMappings.Add("chSunday", "chSunday")
            tableMapping.ColumnMappings.Add("Notes", "Notes")
            tableMapping.ColumnMappings.Add("AppointmentColor", "AppointmentColor")
            tableMapping.ColumnMappings.Add("chDefault", "chDefault")
            tableMapping.ColumnMappings.Add("chHide", "chHide")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.VistaDB.Provider.VistaDBCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Providers] WHERE (([ID] = @Original_ID) AND ((@IsNull_ProviderType ="& _ 
                " 1 AND [ProviderType] IS NULL) OR ([ProviderType] = @Original_ProviderType)) AN"& _ 
                "D ((@IsNull_Name = 1 AND [Name] IS NULL) OR ([Name] = @Original_Name)) AND ((@Is"& _ 
                "Null_Abbreviation = 1 AND [Abbreviation] IS NULL) OR ([Abbreviation] = @Original"& _ 
                "_Abbreviation)) AND ((@IsNull_chMonday = 1 AND [chMonday] IS NULL) OR ([chMonday"& _ 
                "] = @Original_chMonday)) AND ((@IsNull_chThusday = 1 AND [chThusday] IS NULL) OR"& _ 
                " ([chThusday] = @Original_chThusday)) AND ((@IsNull_chWednesday = 1 AND [chWedne"& _ 
                "sday] IS NULL) OR ([chWednesday] = @Original_chWednesday)) AND ((@IsNull_chThursd"& _ 
                "ay = 1 AND [chThursday] IS NULL) OR ([chThursday] = @Original_chThursday)) AND ("& _ 
                "(@IsNull_chFriday = 1 AND [chFriday] IS NULL) OR ([chFriday] = @Original_chFrida"& _ 
                "y)) AND ((@IsNull_chSaturday = 1 AND [chSaturday] IS NULL) OR ([chSaturday] = @O"& _ 
                "riginal_chSaturday)) AND ((@IsNull_chSunday = 1 AND [chSunday] IS NULL) OR ([chS"& _ 
                "unday] = @Original_chSunday)) AND ((@IsNull_AppointmentColor = 1 AND [Appointmen"& _ 
                "tColor] IS NULL) OR ([AppointmentColor] = @Original_AppointmentColor)) AND ((@Is"& _ 
                "Null_chDefault = 1 AND [chDefault] IS NULL) OR ([chDefault] = @Original_chDefaul"& _ 
                "t)) AND ((@IsNull_chHide = 1 AND [chHide] IS NULL) OR ([chHide] = @Original_chHi"& _ 
                "de)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.VistaDB.Provider.VistaDBParameter = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_ID"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_ProviderType"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ProviderType"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_ProviderType"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ProviderType"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_Name"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_Name"
            param.DbType = Global.System.Data.DbType.StringFixedLength
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_Abbreviation"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Abbreviation"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_Abbreviation"
            param.DbType = Global.System.Data.DbType.StringFixedLength
            param.SourceColumn = "Abbreviation"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chMonday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chMonday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chMonday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chMonday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chThusday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chThusday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chThusday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chThusday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chWednesday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chWednesday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chWednesday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chWednesday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chThursday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chThursday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chThursday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chThursday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chFriday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chFriday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chFriday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chFriday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chSaturday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chSaturday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chSaturday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chSaturday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chSunday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chSunday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chSunday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chSunday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_AppointmentColor"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "AppointmentColor"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_AppointmentColor"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "AppointmentColor"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chDefault"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chDefault"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chHide"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chHide"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.VistaDB.Provider.VistaDBCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Providers] ([ID], [ProviderType], [Name], [Abbreviation], [chMonday]"& _ 
                ", [chThusday], [chWednesday], [chThursday], [chFriday], [chSaturday], [chSunday]"& _ 
                ", [Notes], [AppointmentColor], [chDefault], [chHide]) VALUES (@ID, @ProviderType"& _ 
                ", @Name, @Abbreviation, @chMonday, @chThusday, @chWednesday, @chThursday, @chFri"& _ 
                "day, @chSaturday, @chSunday, @Notes, @AppointmentColor, @chDefault, @chHide)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ID"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ProviderType"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ProviderType"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Name"
            param.DbType = Global.System.Data.DbType.StringFixedLength
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Abbreviation"
            param.DbType = Global.System.Data.DbType.StringFixedLength
            param.SourceColumn = "Abbreviation"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chMonday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chMonday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chThusday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chThusday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chWednesday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chWednesday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chThursday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chThursday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chFriday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chFriday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chSaturday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chSaturday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chSunday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chSunday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Notes"
            param.DbType = Global.System.Data.DbType.AnsiString
            param.SourceColumn = "Notes"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@AppointmentColor"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "AppointmentColor"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chDefault"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chHide"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.VistaDB.Provider.VistaDBCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Providers] SET [ID] = @ID, [ProviderType] = @ProviderType, [Name] = @Name"& _ 
                ", [Abbreviation] = @Abbreviation, [chMonday] = @chMonday, [chThusday] = @chThusd"& _ 
                "ay, [chWednesday] = @chWednesday, [chThursday] = @chThursday, [chFriday] = @chFr"& _ 
                "iday, [chSaturday] = @chSaturday, [chSunday] = @chSunday, [Notes] = @Notes, [App"& _ 
                "ointmentColor] = @AppointmentColor, [chDefault] = @chDefault, [chHide] = @chHide"& _ 
                " WHERE (([ID] = @Original_ID) AND ((@IsNull_ProviderType = 1 AND [ProviderType] "& _ 
                "IS NULL) OR ([ProviderType] = @Original_ProviderType)) AND ((@IsNull_Name = 1 AN"& _ 
                "D [Name] IS NULL) OR ([Name] = @Original_Name)) AND ((@IsNull_Abbreviation = 1 A"& _ 
                "ND [Abbreviation] IS NULL) OR ([Abbreviation] = @Original_Abbreviation)) AND ((@"& _ 
                "IsNull_chMonday = 1 AND [chMonday] IS NULL) OR ([chMonday] = @Original_chMonday)"& _ 
                ") AND ((@IsNull_chThusday = 1 AND [chThusday] IS NULL) OR ([chThusday] = @Origin"& _ 
                "al_chThusday)) AND ((@IsNull_chWednesday = 1 AND [chWednesday] IS NULL) OR ([chW"& _ 
                "ednesday] = @Original_chWednesday)) AND ((@IsNull_chThursday = 1 AND [chThursday"& _ 
                "] IS NULL) OR ([chThursday] = @Original_chThursday)) AND ((@IsNull_chFriday = 1 "& _ 
                "AND [chFriday] IS NULL) OR ([chFriday] = @Original_chFriday)) AND ((@IsNull_chSa"& _ 
                "turday = 1 AND [chSaturday] IS NULL) OR ([chSaturday] = @Original_chSaturday)) A"& _ 
                "ND ((@IsNull_chSunday = 1 AND [chSunday] IS NULL) OR ([chSunday] = @Original_chS"& _ 
                "unday)) AND ((@IsNull_AppointmentColor = 1 AND [AppointmentColor] IS NULL) OR ([AppointmentColor] = @Original_AppointmentColor)) AND ((@IsN"& _ 
                "ull_chDefault = 1 AND [chDefault] IS NULL) OR ([chDefault] = @Original_chDefault"& _ 
                ")) AND ((@IsNull_chHide = 1 AND [chHide] IS NULL) OR ([chHide] = @Original_chHid"& _ 
                "e)))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ID"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ProviderType"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ProviderType"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Name"
            param.DbType = Global.System.Data.DbType.StringFixedLength
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Abbreviation"
            param.DbType = Global.System.Data.DbType.StringFixedLength
            param.SourceColumn = "Abbreviation"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chMonday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chMonday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chThusday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chThusday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chWednesday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chWednesday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chThursday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chThursday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chFriday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chFriday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chSaturday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chSaturday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chSunday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chSunday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Notes"
            param.DbType = Global.System.Data.DbType.AnsiString
            param.SourceColumn = "Notes"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@AppointmentColor"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "AppointmentColor"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chDefault"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@chHide"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_ID"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_ProviderType"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ProviderType"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_ProviderType"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ProviderType"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_Name"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_Name"
            param.DbType = Global.System.Data.DbType.StringFixedLength
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_Abbreviation"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Abbreviation"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_Abbreviation"
            param.DbType = Global.System.Data.DbType.StringFixedLength
            param.SourceColumn = "Abbreviation"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chMonday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chMonday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chMonday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chMonday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chThusday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chThusday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chThusday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chThusday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chWednesday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chWednesday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chWednesday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chWednesday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chThursday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chThursday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chThursday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chThursday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chFriday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chFriday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chFriday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chFriday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chSaturday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chSaturday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chSaturday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chSaturday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chSunday"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chSunday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chSunday"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chSunday"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_AppointmentColor"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "AppointmentColor"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_AppointmentColor"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "AppointmentColor"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chDefault"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chDefault"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@IsNull_chHide"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "chHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_chHide"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "chHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.VistaDB.Provider.VistaDBConnection()
            Me._connection.ConnectionString = My.MySettings.Default.ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.VistaDB.Provider.VistaDBCommand(0) {}
            Me._commandCollection(0) = New Global.VistaDB.Provider.VistaDBCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ID, ProviderType, Name, Abbreviation, chMonday, chThusday, chWednesday, ch"& _ 
                "Thursday, chFriday, chSaturday, chSunday, Notes, AppointmentColor, chDefault, ch"& _ 
                "Hide FROM Providers"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsProviders.ProvidersDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsProviders.ProvidersDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsProviders.ProvidersDataTable = New dsProviders.ProvidersDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsProviders.ProvidersDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsProviders) As Integer
            Return Me.Adapter.Update(dataSet, "Providers")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_ID As Integer, ByVal Original_ProviderType As Global.System.Nullable(Of Integer), ByVal Original_Name As String, ByVal Original_Abbreviation As String, ByVal Original_chMonday As Global.System.Nullable(Of Boolean), ByVal Original_chThusday As Global.System.Nullable(Of Boolean), ByVal Original_chWednesday As Global.System.Nullable(Of Boolean), ByVal Original_chThursday As Global.System.Nullable(Of Boolean), ByVal Original_chFriday As Global.System.Nullable(Of Boolean), ByVal Original_chSaturday As Global.System.Nullable(Of Boolean), ByVal Original_chSunday As Global.System.Nullable(Of Boolean), ByVal Original_AppointmentColor As Global.System.Nullable(Of Integer), ByVal Original_chDefault As Global.System.Nullable(Of Boolean), ByVal Original_chHide As Global.System.Nullable(Of Boolean)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ID,Integer)
            If (Original_ProviderType.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_ProviderType.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Original_Name Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Name,String)
            End If
            If (Original_Abbreviation Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Abbreviation,String)
            End If
            If (Original_chMonday.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_chMonday.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Original_chThusday.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_chThusday.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Original_chWednesday.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_chWednesday.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Original_chThursday.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_chThursday.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Original_chFriday.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_chFriday.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Original_chSaturday.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_chSaturday.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Original_chSunday.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_chSunday.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Original_AppointmentColor.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_AppointmentColor.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_chDefault.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_chDefault.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_chHide.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_chHide.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal ID As Integer, ByVal ProviderType As Global.System.Nullable(Of Integer), ByVal Name As String, ByVal Abbreviation As String, ByVal chMonday As Global.System.Nullable(Of Boolean), ByVal chThusday As Global.System.Nullable(Of Boolean), ByVal chWednesday As Global.System.Nullable(Of Boolean), ByVal chThursday As Global.System.Nullable(Of Boolean), ByVal chFriday As Global.System.Nullable(Of Boolean), ByVal chSaturday As Global.System.Nullable(Of Boolean), ByVal chSunday As Global.System.Nullable(Of Boolean), ByVal Notes As String, ByVal AppointmentColor As Global.System.Nullable(Of Integer), ByVal chDefault As Global.System.Nullable(Of Boolean), ByVal chHide As Global.System.Nullable(Of Boolean)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(ID,Integer)
            If (ProviderType.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(ProviderType.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Name,String)
            End If
            If (Abbreviation Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Abbreviation,String)
            End If
            If (chMonday.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(chMonday.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (chThusday.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(chThusday.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (chWednesday.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(chWednesday.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (chThursday.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(chThursday.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (chFriday.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(chFriday.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (chSaturday.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(chSaturday.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (chSunday.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(chSunday.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Notes Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Notes,String)
            End If
            If (AppointmentColor.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(AppointmentColor.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (chDefault.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(chDefault.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (chHide.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(chHide.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal ID As Integer, ByVal ProviderType As Global.System.Nullable(Of Integer), ByVal Name As String, ByVal Abbreviation As String, ByVal chMonday As Global.System.Nullable(Of Boolean), ByVal chThusday As Global.System.Nullable(Of Boolean), ByVal chWednesday As Global.System.Nullable(Of Boolean), ByVal chThursday As Global.System.Nullable(Of Boolean), ByVal chFriday As Global.System.Nullable(Of Boolean), ByVal chSaturday As Global.System.Nullable(Of Boolean), ByVal chSunday As Global.System.Nullable(Of Boolean), ByVal Notes As String, ByVal AppointmentColor As Global.System.Nullable(Of Integer), ByVal chDefault As Global.System.Nullable(Of Boolean), ByVal chHide As Global.System.Nullable(Of Boolean), ByVal Original_ID As Integer, ByVal Original_ProviderType As Global.System.Nullable(Of Integer), ByVal Original_Name As String, ByVal Original_Abbreviation As String, ByVal Original_chMonday As Global.System.Nullable(Of Boolean), ByVal Original_chThusday As Global.System.Nullable(Of Boolean), ByVal Original_chWednesday As Global.System.Nullable(Of Boolean), ByVal Original_chThursday As Global.System.Nullable(Of Boolean), ByVal Original_chFriday As Global.System.Nullable(Of Boolean), ByVal Original_chSaturday As Global.System.Nullable(Of Boolean), ByVal Original_chSunday As Global.System.Nullable(Of Boolean), ByVal Original_AppointmentColor As Global.System.Nullable(Of Integer), ByVal Original_chDefault As Global.System.Nullable(Of Boolean), ByVal Original_chHide As Global.System.Nullable(Of Boolean)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ID,Integer)
            If (ProviderType.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ProviderType.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Name,String)
            End If
            If (Abbreviation Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Abbreviation,String)
            End If
            If (chMonday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(chMonday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (chThusday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(chThusday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (chWednesday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(chWednesday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (chThursday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(chThursday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (chFriday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(chFriday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (chSaturday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(chSaturday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (chSunday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(chSunday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Notes Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Notes,String)
            End If
            If (AppointmentColor.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(AppointmentColor.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (chDefault.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(chDefault.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (chHide.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(chHide.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_ID,Integer)
            If (Original_ProviderType.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_ProviderType.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Original_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_Name,String)
            End If
            If (Original_Abbreviation Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_Abbreviation,String)
            End If
            If (Original_chMonday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_chMonday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Original_chThusday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_chThusday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Original_chWednesday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_chWednesday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Original_chThursday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_chThursday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Original_chFriday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_chFriday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Original_chSaturday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_chSaturday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Original_chSunday.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_chSunday.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Original_AppointmentColor.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_AppointmentColor.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (Original_chDefault.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_chDefault.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Original_chHide.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_chHide.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal ProviderType As Global.System.Nullable(Of Integer), ByVal Name As String, ByVal Abbreviation As String, ByVal chMonday As Global.System.Nullable(Of Boolean), ByVal chThusday As Global.System.Nullable(Of Boolean), ByVal chWednesday As Global.System.Nullable(Of Boolean), ByVal chThursday As Global.System.Nullable(Of Boolean), ByVal chFriday As Global.System.Nullable(Of Boolean), ByVal chSaturday As Global.System.Nullable(Of Boolean), ByVal chSunday As Global.System.Nullable(Of Boolean), ByVal Notes As String, ByVal AppointmentColor As Global.System.Nullable(Of Integer), ByVal chDefault As Global.System.Nullable(Of Boolean), ByVal chHide As Global.System.Nullable(Of Boolean), ByVal Original_ID As Integer, ByVal Original_ProviderType As Global.System.Nullable(Of Integer), ByVal Original_Name As String, ByVal Original_Abbreviation As String, ByVal Original_chMonday As Global.System.Nullable(Of Boolean), ByVal Original_chThusday As Global.System.Nullable(Of Boolean), ByVal Original_chWednesday As Global.System.Nullable(Of Boolean), ByVal Original_chThursday As Global.System.Nullable(Of Boolean), ByVal Original_chFriday As Global.System.Nullable(Of Boolean), ByVal Original_chSaturday As Global.System.Nullable(Of Boolean), ByVal Original_chSunday As Global.System.Nullable(Of Boolean), ByVal Original_AppointmentColor As Global.System.Nullable(Of Integer), ByVal Original_chDefault As Global.System.Nullable(Of Boolean), ByVal Original_chHide As Global.System.Nullable(Of Boolean)) As Integer
            Return Me.Update(Original_ID, ProviderType, Name, Abbreviation, chMonday, chThusday, chWednesday, chThursday, chFriday, chSaturday, chSunday, Notes, AppointmentColor, chDefault, chHide, Original_ID, Original_ProviderType, Original_Name, Original_Abbreviation, Original_chMonday, Original_chThusday, Original_chWednesday, Original_chThursday, Original_chFriday, Original_chSaturday, Original_chSunday, Original_AppointmentColor, Original_chDefault, Original_chHide)
        End Function
    End Class
    
End Namespace
