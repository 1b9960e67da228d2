Option Strict Off
Option Explicit On

'''<summary>Typed DataSet ListOdontotexnitesDataSet1: the table Odontotexnites that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class ListOdontotexnitesDataSet1
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ListOdontotexnitesDataSet1"
        MyBase.Tables.Add(New OdontotexnitesDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Odontotexnites() As OdontotexnitesDataTable
        Get
            Return CType(MyBase.Tables("Odontotexnites"), OdontotexnitesDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class OdontotexnitesDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Odontotexnites")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Odontotexnitis", GetType(String))
            Me.Columns.Add("Dieftinsi", GetType(String))
            Me.Columns.Add("Poli", GetType(String))
            Me.Columns.Add("NomosPerioxi", GetType(String))
            Me.Columns.Add("Simioseis", GetType(String))
        End Sub

    End Class

End Class
