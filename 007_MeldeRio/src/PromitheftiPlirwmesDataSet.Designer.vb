Option Strict Off
Option Explicit On

'''<summary>Typed DataSet PromitheftiPlirwmesDataSet: the table PromitheftiPlirwmes that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class PromitheftiPlirwmesDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "PromitheftiPlirwmesDataSet"
        MyBase.Tables.Add(New PromitheftiPlirwmesDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PromitheftiPlirwmes() As PromitheftiPlirwmesDataTable
        Get
            Return CType(MyBase.Tables("PromitheftiPlirwmes"), PromitheftiPlirwmesDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class PromitheftiPlirwmesDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("PromitheftiPlirwmes")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("ImerominiaKataxwrisis", GetType(Date))
            Me.Columns.Add("Poso", GetType(Double))
            Me.Columns.Add("Notes", GetType(String))
        End Sub

    End Class

End Class
