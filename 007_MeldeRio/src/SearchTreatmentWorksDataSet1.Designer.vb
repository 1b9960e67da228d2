Option Strict Off
Option Explicit On

'''<summary>Typed DataSet SearchTreatmentWorksDataSet1: the table TreatmentWorks that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class SearchTreatmentWorksDataSet1
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "SearchTreatmentWorksDataSet1"
        MyBase.Tables.Add(New TreatmentWorksDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TreatmentWorks() As TreatmentWorksDataTable
        Get
            Return CType(MyBase.Tables("TreatmentWorks"), TreatmentWorksDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class TreatmentWorksDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("TreatmentWorks")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Description", GetType(String))
            Me.Columns.Add("Price", GetType(Double))
            Me.Columns.Add("WorkCategory", GetType(Integer))
        End Sub

    End Class

End Class
