Option Strict Off
Option Explicit On

Partial Public Class dsPerio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PerioMeasuresRow
        Inherits Global.System.Data.DataRow
        
        Private tablePerioMeasures As PerioMeasuresDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Calculus() As Boolean
            Get
                Return CType(Me(Me.tablePerioMeasures.CalculusColumn),Boolean)
            End Get
            Set
                Me(Me.tablePerioMeasures.CalculusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Bleeding() As Boolean
            Get
                Return CType(Me(Me.tablePerioMeasures.BleedingColumn),Boolean)
            End Get
            Set
                Me(Me.tablePerioMeasures.BleedingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Suppuration() As Boolean
            Get
                Return CType(Me(Me.tablePerioMeasures.SuppurationColumn),Boolean)
            End Get
            Set
                Me(Me.tablePerioMeasures.SuppurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MeasureDate() As Date
            Get
                Return CType(Me(Me.tablePerioMeasures.MeasureDateColumn),Date)
            End Get
            Set
                Me(Me.tablePerioMeasures.MeasureDateColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PerioGridRow
        Inherits Global.System.Data.DataRow
        
        Private tablePerioGrid As PerioGridDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePerioGrid = CType(Me.Table,PerioGridDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_ANW_PAR_0() As Short
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_ANW_PAR_0Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_ANW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_ANW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_ANW_PAR_1() As Short
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_ANW_PAR_1Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_ANW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_ANW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_ANW_PAR_2() As Short
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_ANW_PAR_2Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_ANW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_ANW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _MGJ_ANW_PAR_0() As Short
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._MGJ_ANW_PAR_0Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MGJ_ANW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._MGJ_ANW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _MGJ_ANW_PAR_1() As Short
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._MGJ_ANW_PAR_1Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MGJ_ANW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._MGJ_ANW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _MGJ_ANW_PAR_2() As Short
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._MGJ_ANW_PAR_2Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MGJ_ANW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._MGJ_ANW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_ANW_PAR_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_ANW_PAR_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_ANW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_ANW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_ANW_PAR_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_ANW_PAR_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_ANW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_ANW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_ANW_PAR_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_ANW_PAR_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_ANW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_ANW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_ANW_PAR_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_ANW_PAR_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_ANW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_ANW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_ANW_PAR_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_ANW_PAR_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_ANW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_ANW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_ANW_PAR_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_ANW_PAR_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_ANW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_ANW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_ANW_PAR_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_ANW_PAR_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_ANW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_ANW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_ANW_PAR_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_ANW_PAR_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_ANW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_ANW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_ANW_PAR_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_ANW_PAR_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_ANW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_ANW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MOBILITY_ANW_PAR() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid.MOBILITY_ANW_PARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MOBILITY_ANW_PAR' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid.MOBILITY_ANW_PARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_ANW_GLWS_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_ANW_GLWS_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_ANW_GLWS|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_ANW_GLWS_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_ANW_GLWS_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_ANW_GLWS_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_ANW_GLWS|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_ANW_GLWS_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_ANW_GLWS_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_ANW_GLWS_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_ANW_GLWS|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_ANW_GLWS_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_ANW_GLWS_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_ANW_GLWS_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_ANW_GLWS|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_ANW_GLWS_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_ANW_GLWS_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_ANW_GLWS_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_ANW_GLWS|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_ANW_GLWS_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_ANW_GLWS_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_ANW_GLWS_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_ANW_GLWS|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_ANW_GLWS_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_ANW_GLWS_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_ANW_GLWS_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_ANW_GLWS|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_ANW_GLWS_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_ANW_GLWS_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_ANW_GLWS_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_ANW_GLWS|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_ANW_GLWS_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_ANW_GLWS_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_ANW_GLWS_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_ANW_GLWS|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_ANW_GLWS_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_ANW_GLWS_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_ANW_GLWS_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_ANW_GLWS|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_ANW_GLWS_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_ANW_GLWS_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_ANW_GLWS_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_ANW_GLWS|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_ANW_GLWS_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_ANW_GLWS_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_ANW_GLWS_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_ANW_GLWS|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_ANW_GLWS_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_KATW_GLWS_0() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_KATW_GLWS_0Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_KATW_GLWS|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_KATW_GLWS_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_KATW_GLWS_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_KATW_GLWS_1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_KATW_GLWS|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_KATW_GLWS_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_KATW_GLWS_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_KATW_GLWS_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_KATW_GLWS|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_KATW_GLWS_2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
