Option Strict Off
Option Explicit On

'''<summary>Typed DataSet ListPromitheftesDataset: the table Promitheftes that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class ListPromitheftesDataset
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ListPromitheftesDataset"
        MyBase.Tables.Add(New PromitheftesDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Promitheftes() As PromitheftesDataTable
        Get
            Return CType(MyBase.Tables("Promitheftes"), PromitheftesDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class PromitheftesDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Promitheftes")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Promitheftis", GetType(String))
            Me.Columns.Add("Dieftinsi", GetType(String))
            Me.Columns.Add("Poli", GetType(String))
            Me.Columns.Add("NomosPerioxi", GetType(String))
            Me.Columns.Add("Simioseis", GetType(String))
        End Sub

    End Class

End Class
