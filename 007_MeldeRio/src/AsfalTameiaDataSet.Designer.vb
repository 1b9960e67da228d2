Option Strict Off
Option Explicit On

'''<summary>Typed DataSet AsfalTameiaDataSet: the table AsfalistikaTameia that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class AsfalTameiaDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "AsfalTameiaDataSet"
        MyBase.Tables.Add(New AsfalistikaTameiaDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property AsfalistikaTameia() As AsfalistikaTameiaDataTable
        Get
            Return CType(MyBase.Tables("AsfalistikaTameia"), AsfalistikaTameiaDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class AsfalistikaTameiaDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("AsfalistikaTameia")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Description", GetType(String))
            Me.Columns.Add("Sxolia", GetType(String))
        End Sub

    End Class

End Class
