Option Strict Off
Option Explicit On

''' <summary>
''' The appointment statistics table YearlyAll: one row per month or day (RowName) with the
''' completed, pending and not-arrived counts and their total, under the Greek column names the
''' statistics screens show.
''' </summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class StatRandevouDataset
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "StatRandevouDataset"
        Dim tbl As New Global.System.Data.DataTable("YearlyAll")
        tbl.Columns.Add("RowName", GetType(String))
        tbl.Columns.Add("Πραγματοποιήθηκαν", GetType(Integer))
        tbl.Columns.Add("Εκκρεμούν", GetType(Integer))
        tbl.Columns.Add("Δεν Προσήλθαν", GetType(Integer))
        tbl.Columns.Add("Συνολικά", GetType(Integer))
        MyBase.Tables.Add(tbl)
    End Sub
End Class

''' <summary>
''' The account statistics table Logariasmoi: one row per period (RowName) with the charges,
''' payments and the balance between them.
''' </summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.Serializable()> _
Partial Public Class StatLogariasmoiDataset
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "StatLogariasmoiDataset"
        Dim tbl As New Global.System.Data.DataTable("Logariasmoi")
        tbl.Columns.Add("RowName", GetType(String))
        tbl.Columns.Add("Charges", GetType(Double))
        tbl.Columns.Add("Payments", GetType(Double))
        tbl.Columns.Add("Ypoloipo", GetType(Double))
        MyBase.Tables.Add(tbl)
    End Sub
End Class
