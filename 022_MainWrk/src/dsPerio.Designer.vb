Option Strict Off
Option Explicit On

Partial Public Class dsPerio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PerioGridDataTable
        Inherits Global.System.Data.TypedTableBase(Of PerioGridRow)
        
        Private _columnPD_ANW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnPD_ANW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnPD_ANW_PAR_2 As Global.System.Data.DataColumn
        
        Private _columnMGJ_ANW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnMGJ_ANW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnMGJ_ANW_PAR_2 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_ANW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_ANW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_ANW_PAR_2 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_ANW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_ANW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_ANW_PAR_2 As Global.System.Data.DataColumn
        
        Private _columnFURC_ANW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnFURC_ANW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnFURC_ANW_PAR_2 As Global.System.Data.DataColumn
        
        Private columnMOBILITY_ANW_PAR As Global.System.Data.DataColumn
        
        Private _columnFURC_ANW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnFURC_ANW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnFURC_ANW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_ANW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_ANW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_ANW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_ANW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_ANW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_ANW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnPD_ANW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnPD_ANW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnPD_ANW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnPD_KATW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnPD_KATW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnPD_KATW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnMGJ_KATW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnMGJ_KATW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnMGJ_KATW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_KATW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_KATW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_KATW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_KATW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_KATW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_KATW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnFURC_KATW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnFURC_KATW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnFURC_KATW_GLWS_2 As Global.System.Data.DataColumn
        
        Private columnMOBILITY_KATW_PAR As Global.System.Data.DataColumn
        
        Private _columnFURC_KATW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnFURC_KATW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnFURC_KATW_PAR_2 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_KATW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_KATW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnAUTOCAL_KATW_PAR_2 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_KATW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_KATW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnGINGMARG_KATW_PAR_2 As Global.System.Data.DataColumn
        
        Private _columnMGJ_KATW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnMGJ_KATW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnMGJ_KATW_PAR_2 As Global.System.Data.DataColumn
        
        Private _columnPD_KATW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnPD_KATW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnPD_KATW_PAR_2 As Global.System.Data.DataColumn
        
        Private columnTEETH_ANW As Global.System.Data.DataColumn
        
        Private columnTEETH_KATW As Global.System.Data.DataColumn
        
        Private columnTOOTH_18_BLEEDING As Global.System.Data.DataColumn
        
        Private _columnRECESSION_ANW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_ANW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_ANW_PAR_2 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_ANW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_ANW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_ANW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_KATW_GLWS_0 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_KATW_GLWS_1 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_KATW_GLWS_2 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_KATW_PAR_0 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_KATW_PAR_1 As Global.System.Data.DataColumn
        
        Private _columnRECESSION_KATW_PAR_2 As Global.System.Data.DataColumn
        
        Private columnDIAGNWSI_ANW_PAR As Global.System.Data.DataColumn
        
        Private columnDIAGNWSI_KATW_PAR As Global.System.Data.DataColumn
        
        Private columnPROGNWSI_ANW_PAR As Global.System.Data.DataColumn
        
        Private columnPROGNWSI_KATW_PAR As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me._columnPD_ANW_PAR_0 = MyBase.Columns("PD_ANW_PAR|0")
            Me._columnPD_ANW_PAR_1 = MyBase.Columns("PD_ANW_PAR|1")
            Me._columnPD_ANW_PAR_2 = MyBase.Columns("PD_ANW_PAR|2")
            Me._columnMGJ_ANW_PAR_0 = MyBase.Columns("MGJ_ANW_PAR|0")
            Me._columnMGJ_ANW_PAR_1 = MyBase.Columns("MGJ_ANW_PAR|1")
            Me._columnMGJ_ANW_PAR_2 = MyBase.Columns("MGJ_ANW_PAR|2")
            Me._columnGINGMARG_ANW_PAR_0 = MyBase.Columns("GINGMARG_ANW_PAR|0")
            Me._columnGINGMARG_ANW_PAR_1 = MyBase.Columns("GINGMARG_ANW_PAR|1")
            Me._columnGINGMARG_ANW_PAR_2 = MyBase.Columns("GINGMARG_ANW_PAR|2")
            Me._columnAUTOCAL_ANW_PAR_0 = MyBase.Columns("AUTOCAL_ANW_PAR|0")
            Me._columnAUTOCAL_ANW_PAR_1 = MyBase.Columns("AUTOCAL_ANW_PAR|1")
            Me._columnAUTOCAL_ANW_PAR_2 = MyBase.Columns("AUTOCAL_ANW_PAR|2")
            Me._columnFURC_ANW_PAR_0 = MyBase.Columns("FURC_ANW_PAR|0")
            Me._columnFURC_ANW_PAR_1 = MyBase.Columns("FURC_ANW_PAR|1")
            Me._columnFURC_ANW_PAR_2 = MyBase.Columns("FURC_ANW_PAR|2")
            Me.columnMOBILITY_ANW_PAR = MyBase.Columns("MOBILITY_ANW_PAR")
            Me._columnFURC_ANW_GLWS_0 = MyBase.Columns("FURC_ANW_GLWS|0")
            Me._columnFURC_ANW_GLWS_1 = MyBase.Columns("FURC_ANW_GLWS|1")
            Me._columnFURC_ANW_GLWS_2 = MyBase.Columns("FURC_ANW_GLWS|2")
            Me._columnAUTOCAL_ANW_GLWS_0 = MyBase.Columns("AUTOCAL_ANW_GLWS|0")
            Me._columnAUTOCAL_ANW_GLWS_1 = MyBase.Columns("AUTOCAL_ANW_GLWS|1")
            Me._columnAUTOCAL_ANW_GLWS_2 = MyBase.Columns("AUTOCAL_ANW_GLWS|2")
            Me._columnGINGMARG_ANW_GLWS_0 = MyBase.Columns("GINGMARG_ANW_GLWS|0")
            Me._columnGINGMARG_ANW_GLWS_1 = MyBase.Columns("GINGMARG_ANW_GLWS|1")
            Me._columnGINGMARG_ANW_GLWS_2 = MyBase.Columns("GINGMARG_ANW_GLWS|2")
            Me._columnPD_ANW_GLWS_0 = MyBase.Columns("PD_ANW_GLWS|0")
            Me._columnPD_ANW_GLWS_1 = MyBase.Columns("PD_ANW_GLWS|1")
            Me._columnPD_ANW_GLWS_2 = MyBase.Columns("PD_ANW_GLWS|2")
            Me._columnPD_KATW_GLWS_0 = MyBase.Columns("PD_KATW_GLWS|0")
            Me._columnPD_KATW_GLWS_1 = MyBase.Columns("PD_KATW_GLWS|1")
            Me._columnPD_KATW_GLWS_2 = MyBase.Columns("PD_KATW_GLWS|2")
            Me._columnMGJ_KATW_GLWS_0 = MyBase.Columns("MGJ_KATW_GLWS|0")
            Me._columnMGJ_KATW_GLWS_1 = MyBase.Columns("MGJ_KATW_GLWS|1")
            Me._columnMGJ_KATW_GLWS_2 = MyBase.Columns("MGJ_KATW_GLWS|2")
            Me._columnGINGMARG_KATW_GLWS_0 = MyBase.Columns("GINGMARG_KATW_GLWS|0")
            Me._columnGINGMARG_KATW_GLWS_1 = MyBase.Columns("GINGMARG_KATW_GLWS|1")
            Me._columnGINGMARG_KATW_GLWS_2 = MyBase.Columns("GINGMARG_KATW_GLWS|2")
            Me._columnAUTOCAL_KATW_GLWS_0 = MyBase.Columns("AUTOCAL_KATW_GLWS|0")
            Me._columnAUTOCAL_KATW_GLWS_1 = MyBase.Columns("AUTOCAL_KATW_GLWS|1")
            Me._columnAUTOCAL_KATW_GLWS_2 = MyBase.Columns("AUTOCAL_KATW_GLWS|2")
            Me._columnFURC_KATW_GLWS_0 = MyBase.Columns("FURC_KATW_GLWS|0")
            Me._columnFURC_KATW_GLWS_1 = MyBase.Columns("FURC_KATW_GLWS|1")
            Me._columnFURC_KATW_GLWS_2 = MyBase.Columns("FURC_KATW_GLWS|2")
            Me.columnMOBILITY_KATW_PAR = MyBase.Columns("MOBILITY_KATW_PAR")
            Me._columnFURC_KATW_PAR_0 = MyBase.Columns("FURC_KATW_PAR|0")
            Me._columnFURC_KATW_PAR_1 = MyBase.Columns("FURC_KATW_PAR|1")
            Me._columnFURC_KATW_PAR_2 = MyBase.Columns("FURC_KATW_PAR|2")
            Me._columnAUTOCAL_KATW_PAR_0 = MyBase.Columns("AUTOCAL_KATW_PAR|0")
            Me._columnAUTOCAL_KATW_PAR_1 = MyBase.Columns("AUTOCAL_KATW_PAR|1")
            Me._columnAUTOCAL_KATW_PAR_2 = MyBase.Columns("AUTOCAL_KATW_PAR|2")
            Me._columnGINGMARG_KATW_PAR_0 = MyBase.Columns("GINGMARG_KATW_PAR|0")
            Me._columnGINGMARG_KATW_PAR_1 = MyBase.Columns("GINGMARG_KATW_PAR|1")
            Me._columnGINGMARG_KATW_PAR_2 = MyBase.Columns("GINGMARG_KATW_PAR|2")
            Me._columnMGJ_KATW_PAR_0 = MyBase.Columns("MGJ_KATW_PAR|0")
            Me._columnMGJ_KATW_PAR_1 = MyBase.Columns("MGJ_KATW_PAR|1")
            Me._columnMGJ_KATW_PAR_2 = MyBase.Columns("MGJ_KATW_PAR|2")
            Me._columnPD_KATW_PAR_0 = MyBase.Columns("PD_KATW_PAR|0")
            Me._columnPD_KATW_PAR_1 = MyBase.Columns("PD_KATW_PAR|1")
            Me._columnPD_KATW_PAR_2 = MyBase.Columns("PD_KATW_PAR|2")
            Me.columnTEETH_ANW = MyBase.Columns("TEETH_ANW")
            Me.columnTEETH_KATW = MyBase.Columns("TEETH_KATW")
            Me.columnTOOTH_18_BLEEDING = MyBase.Columns("TOOTH_18_BLEEDING")
            Me._columnRECESSION_ANW_PAR_0 = MyBase.Columns("RECESSION_ANW_PAR|0")
            Me._columnRECESSION_ANW_PAR_1 = MyBase.Columns("RECESSION_ANW_PAR|1")
            Me._columnRECESSION_ANW_PAR_2 = MyBase.Columns("RECESSION_ANW_PAR|2")
            Me._columnRECESSION_ANW_GLWS_0 = MyBase.Columns("RECESSION_ANW_GLWS|0")
            Me._columnRECESSION_ANW_GLWS_1 = MyBase.Columns("RECESSION_ANW_GLWS|1")
            Me._columnRECESSION_ANW_GLWS_2 = MyBase.Columns("RECESSION_ANW_GLWS|2")
            Me._columnRECESSION_KATW_GLWS_0 = MyBase.Columns("RECESSION_KATW_GLWS|0")
            Me._columnRECESSION_KATW_GLWS_1 = MyBase.Columns("RECESSION_KATW_GLWS|1")
            Me._columnRECESSION_KATW_GLWS_2 = MyBase.Columns("RECESSION_KATW_GLWS|2")
            Me._columnRECESSION_KATW_PAR_0 = MyBase.Columns("RECESSION_KATW_PAR|0")
            Me._columnRECESSION_KATW_PAR_1 = MyBase.Columns("RECESSION_KATW_PAR|1")
            Me._columnRECESSION_KATW_PAR_2 = MyBase.Columns("RECESSION_KATW_PAR|2")
            Me.columnDIAGNWSI_ANW_PAR = MyBase.Columns("DIAGNWSI_ANW_PAR")
            Me.columnDIAGNWSI_KATW_PAR = MyBase.Columns("DIAGNWSI_KATW_PAR")
            Me.columnPROGNWSI_ANW_PAR = MyBase.Columns("PROGNWSI_ANW_PAR")
            Me.columnPROGNWSI_KATW_PAR = MyBase.Columns("PROGNWSI_KATW_PAR")
        End Sub
    End Class
    
End Class
