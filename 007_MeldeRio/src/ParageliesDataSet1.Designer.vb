Option Strict Off
Option Explicit On

'''<summary>Typed DataSet ParageliesDataSet1: the table PromitheftiParageliesParalaves that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class ParageliesDataSet1
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ParageliesDataSet1"
        MyBase.Tables.Add(New PromitheftiParageliesParalavesDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PromitheftiParageliesParalaves() As PromitheftiParageliesParalavesDataTable
        Get
            Return CType(MyBase.Tables("PromitheftiParageliesParalaves"), PromitheftiParageliesParalavesDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class PromitheftiParageliesParalavesDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("PromitheftiParageliesParalaves")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("IDYlikou", GetType(Integer))
            Me.Columns.Add("ImerominiaParagelias", GetType(Date))
            Me.Columns.Add("Posotita", GetType(Double))
            Me.Columns.Add("Price", GetType(Double))
            Me.Columns.Add("Synolo", GetType(Double))
            Me.Columns.Add("Simioseis", GetType(String))
        End Sub

    End Class

End Class
