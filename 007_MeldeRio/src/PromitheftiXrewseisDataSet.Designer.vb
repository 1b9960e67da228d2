Option Strict Off
Option Explicit On

'''<summary>Typed DataSet PromitheftiXrewseisDataSet: the table PromitheftiXrewseis that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class PromitheftiXrewseisDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "PromitheftiXrewseisDataSet"
        MyBase.Tables.Add(New PromitheftiXrewseisDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PromitheftiXrewseis() As PromitheftiXrewseisDataTable
        Get
            Return CType(MyBase.Tables("PromitheftiXrewseis"), PromitheftiXrewseisDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class PromitheftiXrewseisDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("PromitheftiXrewseis")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("ImerominiaKataxwrisis", GetType(Date))
            Me.Columns.Add("Poso", GetType(Double))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("ParalaviID", GetType(Integer))
        End Sub

    End Class

End Class
