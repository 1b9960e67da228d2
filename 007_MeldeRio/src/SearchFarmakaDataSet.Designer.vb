Option Strict Off
Option Explicit On

'''<summary>Typed DataSet SearchFarmakaDataSet: the table Farmaka that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class SearchFarmakaDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "SearchFarmakaDataSet"
        MyBase.Tables.Add(New FarmakaDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Farmaka() As FarmakaDataTable
        Get
            Return CType(MyBase.Tables("Farmaka"), FarmakaDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class FarmakaDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Farmaka")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Description", GetType(String))
            Me.Columns.Add("Dosologia", GetType(String))
            Me.Columns.Add("Simioseis", GetType(String))
        End Sub

    End Class

End Class
