Option Strict Off
Option Explicit On

'''<summary>Typed DataSet PlirwmesDataSet: the table OdontotexnitiPlirwmes that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class PlirwmesDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "PlirwmesDataSet"
        MyBase.Tables.Add(New OdontotexnitiPlirwmesDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property OdontotexnitiPlirwmes() As OdontotexnitiPlirwmesDataTable
        Get
            Return CType(MyBase.Tables("OdontotexnitiPlirwmes"), OdontotexnitiPlirwmesDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class OdontotexnitiPlirwmesDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("OdontotexnitiPlirwmes")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("ImerominiaKataxwrisis", GetType(Date))
            Me.Columns.Add("Poso", GetType(Double))
            Me.Columns.Add("Notes", GetType(String))
        End Sub

    End Class

End Class
