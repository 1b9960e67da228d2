Option Strict Off
Option Explicit On

'''<summary>Typed DataSet RecallsDataset: the table Recalls that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class RecallsDataset
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "RecallsDataset"
        MyBase.Tables.Add(New RecallsDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Recalls() As RecallsDataTable
        Get
            Return CType(MyBase.Tables("Recalls"), RecallsDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class RecallsDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Recalls")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Host", GetType(Short))
            Me.Columns.Add("HostID", GetType(Integer))
            Me.Columns.Add("RecallDate", GetType(Date))
            Me.Columns.Add("RecallNotes", GetType(String))
            Me.Columns.Add("Recalled", GetType(Short))
        End Sub

    End Class

End Class
