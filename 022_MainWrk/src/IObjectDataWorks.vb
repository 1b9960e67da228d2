''' <summary>
''' Requires five routines: Delete and LoadObjectWithData take a string ID, ExecuteSQL takes an SQL
''' string, and Insert and Modify take nothing.
''' </summary>
Public Interface IObjectDataWorks

    Sub Insert()
    Sub Modify()
    Sub Delete(strID As String)
    Sub LoadObjectWithData(strID As String)
    Sub ExecuteSQL(strSQL As String)

End Interface
