Option Strict Off
Option Explicit On

'''<summary>Typed DataSet ErgasiesDataSet: the table OdontotexnitiErgasies that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class ErgasiesDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ErgasiesDataSet"
        MyBase.Tables.Add(New OdontotexnitiErgasiesDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property OdontotexnitiErgasies() As OdontotexnitiErgasiesDataTable
        Get
            Return CType(MyBase.Tables("OdontotexnitiErgasies"), OdontotexnitiErgasiesDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class OdontotexnitiErgasiesDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("OdontotexnitiErgasies")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Description", GetType(String))
            Me.Columns.Add("Price", GetType(Double))
        End Sub

    End Class

End Class
