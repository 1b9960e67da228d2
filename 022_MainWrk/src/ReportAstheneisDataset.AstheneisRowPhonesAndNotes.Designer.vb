Option Strict Off
Option Explicit On

Partial Public Class ReportAstheneisDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AstheneisRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Onoma() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.OnomaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Onoma' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.OnomaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnomaArxeiouEikonasAstheni() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.OnomaArxeiouEikonasAstheniColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnomaArxeiouEikonasAstheni' in table 'Astheneis' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.OnomaArxeiouEikonasAstheniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Patronimo() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.PatronimoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Patronimo' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.PatronimoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PerTil1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.PerTil1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PerTil1' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.PerTil1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PerTil2() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.PerTil2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PerTil2' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.PerTil2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PerTil3() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.PerTil3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PerTil3' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.PerTil3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PerTil4() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.PerTil4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PerTil4' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.PerTil4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Photo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.PhotoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Photo' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.PhotoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Poli() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.PoliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Poli' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.PoliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Remind() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.RemindColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remind' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.RemindColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemindDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.RemindDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemindDays' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.RemindDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Reminded() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.RemindedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reminded' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.RemindedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Simioseis() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.SimioseisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Simioseis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.SimioseisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Taftotita() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.TaftotitaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Taftotita' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.TaftotitaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Til1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.Til1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Til1' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.Til1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Til2() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.Til2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Til2' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.Til2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Til3() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.Til3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Til3' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.Til3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Til4() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.Til4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Til4' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.Til4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TK() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.TKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TK' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.TKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtAdenes() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtAdenesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtAdenes' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtAdenesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtAlergy() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtAlergyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtAlergy' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtAlergyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtAnapnoi() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtAnapnoiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtAnapnoi' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtAnapnoiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtAsthma() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtAsthmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtAsthma' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtAsthmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtDiafora() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtDiaforaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtDiafora' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtDiaforaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtDiafora2() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtDiafora2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtDiafora2' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtDiafora2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtDiavitis() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtDiavitisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtDiavitis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtDiavitisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtEgymosini() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtEgymosiniColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtEgymosini' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtEgymosiniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtExeis() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtExeisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtExeis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtExeisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtFarmaka() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtFarmakaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtFarmaka' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtFarmakaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtKardiakes() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtKardiakesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtKardiakes' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtKardiakesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtKFGD() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtKFGDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtKFGD' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtKFGDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtLoimodeis() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtLoimodeisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtLoimodeis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtLoimodeisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtMetamosx() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtMetamosxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtMetamosx' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtMetamosxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtNefra() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtNefraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtNefra' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtNefraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtOrthodont() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtOrthodontColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtOrthodont' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtOrthodontColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtOulitida() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtOulitidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtOulitida' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtOulitidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property txtParakolouth() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.txtParakolouthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'txtParakolouth' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.txtParakolouthColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
