Namespace dsBridgesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class BridgesTableAdapter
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
            tableMapping.DataSetTable = "Bridges"
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("ButtonTitle", "ButtonTitle")
            tableMapping.ColumnMappings.Add("BridgeApplication", "BridgeApplication")
            tableMapping.ColumnMappings.Add("BridgeParameters", "BridgeParameters")
            tableMapping.ColumnMappings.Add("BridgeHide", "BridgeHide")
            tableMapping.ColumnMappings.Add("ProcessName", "ProcessName")
            tableMapping.ColumnMappings.Add("Timeout", "Timeout")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.VistaDB.Provider.VistaDBCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Bridges] WHERE (([ID] = @Original_ID) AND ([ButtonTitle] = @Original"& _ 
                "_ButtonTitle) AND ([BridgeHide] = @Original_BridgeHide) AND ([Timeout] = @Origi"& _ 
                "nal_Timeout))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.VistaDB.Provider.VistaDBParameter = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_ID"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_ButtonTitle"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ButtonTitle"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_BridgeHide"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "BridgeHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_Timeout"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Timeout"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.VistaDB.Provider.VistaDBCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Bridges] ([ID], [ButtonTitle], [BridgeApplication], [BridgePara"& _ 
                "meters], [BridgeHide], [ProcessName], [Timeout]) VALUES (@ID, @ButtonTitle, @Bri"& _ 
                "dgeApplication, @BridgeParameters, @BridgeHide, @ProcessName, @Timeout)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ID"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ButtonTitle"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ButtonTitle"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@BridgeApplication"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "BridgeApplication"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@BridgeParameters"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "BridgeParameters"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@BridgeHide"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "BridgeHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ProcessName"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ProcessName"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Timeout"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Timeout"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.VistaDB.Provider.VistaDBCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Bridges] SET [ID] = @ID, [ButtonTitle] = @ButtonTitle, [BridgeApplicati"& _ 
                "on] = @BridgeApplication, [BridgeParameters] = @BridgeParameters, [BridgeHide] ="& _ 
                " @BridgeHide, [ProcessName] = @ProcessName, [Timeout] = @Timeout WHERE (([ID] = "& _ 
                "@Original_ID) AND ([ButtonTitle] = @Original_ButtonTitle) AND ([BridgeHide] = @O"& _ 
                "riginal_BridgeHide) AND ([Timeout] = @Original_Timeout))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ID"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ButtonTitle"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ButtonTitle"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@BridgeApplication"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "BridgeApplication"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@BridgeParameters"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "BridgeParameters"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@BridgeHide"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "BridgeHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@ProcessName"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ProcessName"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Timeout"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Timeout"
            param.SourceVersion = Global.System.Data.DataRowVersion.Current
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_ID"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_ButtonTitle"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ButtonTitle"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_BridgeHide"
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "BridgeHide"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.VistaDB.Provider.VistaDBParameter()
            param.ParameterName = "@Original_Timeout"
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Timeout"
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
            Me._commandCollection(0).CommandText = "SELECT     Bridges.*"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         Bridges"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsBridges.BridgesDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsBridges.BridgesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsBridges.BridgesDataTable = New dsBridges.BridgesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsBridges.BridgesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsBridges) As Integer
            Return Me.Adapter.Update(dataSet, "Bridges")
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
        Public Overloads Overridable Function Delete(ByVal Original_ID As Integer, ByVal Original_ButtonTitle As String, ByVal Original_BridgeHide As Boolean, ByVal Original_Timeout As Integer) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ID,Integer)
            If (Original_ButtonTitle Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ButtonTitle")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ButtonTitle,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_BridgeHide,Boolean)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Timeout,Integer)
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
        Public Overloads Overridable Function Insert(ByVal ID As Integer, ByVal ButtonTitle As String, ByVal BridgeApplication As String, ByVal BridgeParameters As String, ByVal BridgeHide As Boolean, ByVal ProcessName As String, ByVal Timeout As Integer) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(ID,Integer)
            If (ButtonTitle Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ButtonTitle")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(ButtonTitle,String)
            End If
            If (BridgeApplication Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BridgeApplication")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(BridgeApplication,String)
            End If
            If (BridgeParameters Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(BridgeParameters,String)
            End If
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(BridgeHide,Boolean)
            If (ProcessName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(ProcessName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(Timeout,Integer)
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
        Public Overloads Overridable Function Update(ByVal ID As Integer, ByVal ButtonTitle As String, ByVal BridgeApplication As String, ByVal BridgeParameters As String, ByVal BridgeHide As Boolean, ByVal ProcessName As String, ByVal Timeout As Integer, ByVal Original_ID As Integer, ByVal Original_ButtonTitle As String, ByVal Original_BridgeHide As Boolean, ByVal Original_Timeout As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ID,Integer)
            If (ButtonTitle Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ButtonTitle")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ButtonTitle,String)
            End If
            If (BridgeApplication Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BridgeApplication")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(BridgeApplication,String)
            End If
            If (BridgeParameters Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(BridgeParameters,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(BridgeHide,Boolean)
            If (ProcessName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(ProcessName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Timeout,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_ID,Integer)
            If (Original_ButtonTitle Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ButtonTitle")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_ButtonTitle,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_BridgeHide,Boolean)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_Timeout,Integer)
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
        Public Overloads Overridable Function Update(ByVal ButtonTitle As String, ByVal BridgeApplication As String, ByVal BridgeParameters As String, ByVal BridgeHide As Boolean, ByVal ProcessName As String, ByVal Timeout As Integer, ByVal Original_ID As Integer, ByVal Original_ButtonTitle As String, ByVal Original_BridgeHide As Boolean, ByVal Original_Timeout As Integer) As Integer
            Return Me.Update(Original_ID, ButtonTitle, BridgeApplication, BridgeParameters, BridgeHide, ProcessName, Timeout, Original_ID, Original_ButtonTitle, Original_BridgeHide, Original_Timeout)
        End Function
    End Class
    
End Namespace
