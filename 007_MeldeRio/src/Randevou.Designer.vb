Option Strict Off
Option Explicit On

'''<summary>Typed DataSet Randevou: the table AsthenwnRandevou that the grids bind and that Merge fills by name.</summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class Randevou
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "Randevou"
        MyBase.Tables.Add(New AsthenwnRandevouDataTable())
    End Sub

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property AsthenwnRandevou() As AsthenwnRandevouDataTable
        Get
            Return CType(MyBase.Tables("AsthenwnRandevou"), AsthenwnRandevouDataTable)
        End Get
    End Property

    <Global.System.Serializable()> _
    Partial Public Class AsthenwnRandevouDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("AsthenwnRandevou")
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("Enarksi", GetType(Date))
            Me.Columns.Add("Liksi", GetType(Date))
            Me.Columns.Add("Simioseis", GetType(String))
            Me.Columns.Add("IDAstheni", GetType(Integer))
            Me.Columns.Add("Katastasi", GetType(Short))
            Me.Columns.Add("AR_VIVLIOU_ASTHENWN", GetType(String))
        End Sub

    End Class

End Class
