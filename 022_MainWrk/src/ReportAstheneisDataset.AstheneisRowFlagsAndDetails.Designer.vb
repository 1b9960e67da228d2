Partial Public Class ReportAstheneisDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AstheneisRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnAdenes() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnAdenesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnAdenes' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnAdenesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnAlergy() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnAlergyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnAlergy' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnAlergyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnAnapnoi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnAnapnoiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnAnapnoi' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnAnapnoiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnAsthma() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnAsthmaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnAsthma' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnAsthmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnDiafora() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnDiaforaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnDiafora' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnDiaforaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnDiafora2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnDiafora2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnDiafora2' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnDiafora2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnDiavitis() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnDiavitisColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnDiavitis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnDiavitisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnEgymosini() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnEgymosiniColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnEgymosini' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnEgymosiniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnExeis() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnExeisColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnExeis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnExeisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnFarmaka() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnFarmakaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnFarmaka' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnFarmakaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnKardiakes() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnKardiakesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnKardiakes' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnKardiakesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnKFGD() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnKFGDColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnKFGD' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnKFGDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnLoimodeis() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnLoimodeisColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnLoimodeis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnLoimodeisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnMetamosx() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnMetamosxColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnMetamosx' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnMetamosxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnNefra() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnNefraColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnNefra' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnNefraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnOrthodont() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnOrthodontColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnOrthodont' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnOrthodontColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnOulitida() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnOulitidaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnOulitida' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnOulitidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnParakolouth() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnParakolouthColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnParakolouth' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnParakolouthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnPeriodont() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnPeriodontColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnPeriodont' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnPeriodontColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnPiksis() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnPiksisColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnPiksis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnPiksisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnStomatiki() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnStomatikiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnStomatiki' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnStomatikiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnSyglisi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnSyglisiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnSyglisi' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnSyglisiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnThiroidis() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnThiroidisColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnThiroidis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnThiroidisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnVlenog() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnVlenogColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnVlenog' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnVlenogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnXeirourg() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnXeirourgColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnXeirourg' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnXeirourgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property blnYpertasi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.blnYpertasiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'blnYpertasi' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.blnYpertasiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Dieftinsi() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.DieftinsiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dieftinsi' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.DieftinsiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Epagelma() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.EpagelmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Epagelma' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.EpagelmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Eponimo() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.EponimoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Eponimo' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.EponimoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fylo() As Short
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.FyloColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fylo' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.FyloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Genisi() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.GenisiColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Genisi' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.GenisiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableAstheneis.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableAstheneis.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ImerominiaKataxorisis() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.ImerominiaKataxorisisColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImerominiaKataxorisis' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.ImerominiaKataxorisisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Istoselida() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.IstoselidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Istoselida' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.IstoselidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastReminded() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.LastRemindedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastReminded' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.LastRemindedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NomosPerioxi() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.NomosPerioxiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomosPerioxi' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.NomosPerioxiColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
