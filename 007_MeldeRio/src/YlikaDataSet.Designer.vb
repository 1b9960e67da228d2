Option Strict Off
Option Explicit On

'''<summary>Typed DataSet YlikaDataSet: the table PromitheftiYlika that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class YlikaDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "YlikaDataSet"
        MyBase.Tables.Add(New PromitheftiYlikaDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PromitheftiYlika() As PromitheftiYlikaDataTable
        Get
            Return CType(MyBase.Tables("PromitheftiYlika"), PromitheftiYlikaDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class PromitheftiYlikaDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("PromitheftiYlika")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Description", GetType(String))
            Me.Columns.Add("Price", GetType(Double))
        End Sub

    End Class

End Class
