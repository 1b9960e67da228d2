Imports DataWrk.DataFunctions

Public Class cRolesData
    Private Const EMPTY_STRING As String = ""
    Private objDB As DataWrk.cData

    Public DoctorPass As String
    Public SecretaryPass As String
    Public EnableRoles As Boolean

    Public Sub ApothikefsiStoixeiwn()

        Dim myDataFunctions As New DataWrk.DataFunctions()

        Dim strSQL As String
        ' Both passwords pass through GetStrForSQL before being placed inside quotes. With no
        ' WHERE clause, every row in Roles receives these values.
        strSQL = "UPDATE Roles SET " & _
            "DoctorPass='" & myDataFunctions.GetStrForSQL(DoctorPass) & "'," & _
            "SecretaryPass='" & myDataFunctions.GetStrForSQL(SecretaryPass) & "' ," & _
            "EnableRoles=" & EnableRoles.ToString

        Try

            objDB.ExecuteSQL(strSQL)
        Catch myEx As Exception

            Throw myEx
        End Try
    End Sub

    Public Sub New(ByVal objDataWrkcData As DataWrk.cData)
        objDB = objDataWrkcData
    End Sub

    ''' <summary>
    ''' Takes its values from the first row the reader returns.
    ''' </summary>
    Public Sub LoadRolesData()
        Dim strSQL As String
        strSQL = "SELECT * FROM Roles"
        Dim myReader As IDataReader = Nothing
        Try
            myReader = objDB.GetDataReader(strSQL)
            myReader.Read()

            ' Concatenating with "" turns null passwords into empty strings. EnableRoles has no
            ' such guard.
            Me.DoctorPass = myReader.Item("DoctorPass") & ""
            Me.SecretaryPass = myReader.Item("SecretaryPass") & ""
            Me.EnableRoles = myReader.Item("EnableRoles")

        Catch ex As Exception
            Throw ex
        Finally
            ' The reader is closed on both success and failure.
            If Not myReader Is Nothing Then myReader.Close()
        End Try
    End Sub
End Class
