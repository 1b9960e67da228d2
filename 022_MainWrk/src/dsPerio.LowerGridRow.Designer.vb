Option Strict Off
Option Explicit On

Partial Public Class dsPerio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PerioGridRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _MGJ_KATW_GLWS_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._MGJ_KATW_GLWS_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MGJ_KATW_GLWS|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._MGJ_KATW_GLWS_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _MGJ_KATW_GLWS_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._MGJ_KATW_GLWS_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MGJ_KATW_GLWS|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._MGJ_KATW_GLWS_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _MGJ_KATW_GLWS_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._MGJ_KATW_GLWS_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MGJ_KATW_GLWS|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._MGJ_KATW_GLWS_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_KATW_GLWS_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_KATW_GLWS_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_KATW_GLWS|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_KATW_GLWS_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_KATW_GLWS_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_KATW_GLWS_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_KATW_GLWS|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_KATW_GLWS_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_KATW_GLWS_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_KATW_GLWS_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_KATW_GLWS|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_KATW_GLWS_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_KATW_GLWS_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_KATW_GLWS_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_KATW_GLWS|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_KATW_GLWS_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_KATW_GLWS_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_KATW_GLWS_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_KATW_GLWS|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_KATW_GLWS_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_KATW_GLWS_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_KATW_GLWS_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_KATW_GLWS|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_KATW_GLWS_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_KATW_GLWS_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_KATW_GLWS_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_KATW_GLWS|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_KATW_GLWS_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_KATW_GLWS_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_KATW_GLWS_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_KATW_GLWS|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_KATW_GLWS_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_KATW_GLWS_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_KATW_GLWS_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_KATW_GLWS|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_KATW_GLWS_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MOBILITY_KATW_PAR() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid.MOBILITY_KATW_PARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MOBILITY_KATW_PAR' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid.MOBILITY_KATW_PARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_KATW_PAR_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_KATW_PAR_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_KATW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_KATW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_KATW_PAR_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_KATW_PAR_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_KATW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_KATW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _FURC_KATW_PAR_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._FURC_KATW_PAR_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FURC_KATW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._FURC_KATW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_KATW_PAR_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_KATW_PAR_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_KATW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_KATW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_KATW_PAR_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_KATW_PAR_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_KATW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_KATW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _AUTOCAL_KATW_PAR_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._AUTOCAL_KATW_PAR_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTOCAL_KATW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._AUTOCAL_KATW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_KATW_PAR_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_KATW_PAR_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_KATW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_KATW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_KATW_PAR_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_KATW_PAR_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_KATW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_KATW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _GINGMARG_KATW_PAR_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._GINGMARG_KATW_PAR_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINGMARG_KATW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._GINGMARG_KATW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _MGJ_KATW_PAR_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._MGJ_KATW_PAR_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MGJ_KATW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._MGJ_KATW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _MGJ_KATW_PAR_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._MGJ_KATW_PAR_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MGJ_KATW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._MGJ_KATW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _MGJ_KATW_PAR_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._MGJ_KATW_PAR_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MGJ_KATW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._MGJ_KATW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_KATW_PAR_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_KATW_PAR_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_KATW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_KATW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_KATW_PAR_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_KATW_PAR_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_KATW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_KATW_PAR_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _PD_KATW_PAR_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._PD_KATW_PAR_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PD_KATW_PAR|2' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._PD_KATW_PAR_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TEETH_ANW() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid.TEETH_ANWColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TEETH_ANW' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid.TEETH_ANWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TEETH_KATW() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid.TEETH_KATWColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TEETH_KATW' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid.TEETH_KATWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOOTH_18_BLEEDING() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid.TOOTH_18_BLEEDINGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOOTH_18_BLEEDING' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid.TOOTH_18_BLEEDINGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _RECESSION_ANW_PAR_0() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._RECESSION_ANW_PAR_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RECESSION_ANW_PAR|0' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._RECESSION_ANW_PAR_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _RECESSION_ANW_PAR_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerioGrid._RECESSION_ANW_PAR_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RECESSION_ANW_PAR|1' in table 'PerioGrid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerioGrid._RECESSION_ANW_PAR_1Column) = value
            End Set
        End Property
        
    End Class
    
End Class
