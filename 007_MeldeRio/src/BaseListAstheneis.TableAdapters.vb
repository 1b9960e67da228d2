Option Strict Off
Option Explicit On

Namespace BaseListAstheneisTableAdapters

    ''' <summary>
    ''' TableAdapter of BaseListAstheneis.ASTHENEIS_LIST: the patient list with the insurance fund
    ''' and the doctor joined, on the program's Firebird connection.
    ''' </summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
    Partial Public Class ASTHENEIS_LIST_TableAdapter
        Inherits MainWrk.FbTableAdapter

        Public Sub New()
            MyBase.New("SELECT ASTHENEIS.*, ASFALISTIKATAMEIA.DESCRIPTION AS ASFAL_DESCRIPTION, PROVIDERS.NAME AS PROVIDER_NAME FROM ASTHENEIS " & _
                       "LEFT OUTER JOIN ASFALISTIKATAMEIA ON ASFALISTIKATAMEIA.ID = ASTHENEIS.ASFALISTIKOTAMEIOID " & _
                       "LEFT JOIN PROVIDERS ON PROVIDERS.ID = ASTHENEIS.PROVIDERID")
        End Sub

        Public Function Fill(ByVal dataTable As BaseListAstheneis.ASTHENEIS_LISTDataTable) As Integer
            If PubObjDB IsNot Nothing Then Me.Connection = PubObjDB.Connection
            Return FillTable(dataTable)
        End Function

    End Class

End Namespace
