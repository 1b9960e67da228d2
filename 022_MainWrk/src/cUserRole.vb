' Holds one user role's permission flags and reads or writes the USER_ROLES table through the
' cData passed to the constructor. LoadRole fills every flag from one row. GetAllRolesDescription
' returns lightweight roles that have only ID and Description set and share the same cData.
' Update, Duplicate and Delete act on the current ID through Firebird commands created on that
' cData's connection. SetSingleUserModeRole grants every flag in memory without touching the
' database.
Option Strict On
Option Explicit On

Imports DataWrk
Imports GenLib
Imports FirebirdSql.Data.FirebirdClient
Public Class cUserRole

    ''' <summary>
    ''' Limited and CanViewUpToSixtyDaysBack share the value 1, so a stored 1 converts to either
    ''' name and the two compare equal.
    ''' </summary>
    Public Enum EsodaEksodaRights
        Full = 0
        Limited = 1
        CanViewUpToSixtyDaysBack = Limited
        CANNOT_VIEW_ACCESS_RIGHT = 2
    End Enum

    Private objDB As cData

    Public Sub New(objDB As cData)
        Me.objDB = objDB
    End Sub

    Public Const NORMAL_ROLE_DB_ID As Integer = 1
    Public Const ADMINISTRATOR_ROLE_DB_ID As Integer = 2
    Public Const SECRETARY_ROLE_DB_ID As Integer = 3
    ''' <summary>
    ''' Equals the highest of the three fixed role IDs above.
    ''' </summary>
    Public Const RESTRICTED_DELETE_ROLE_DB_MAX_ID As Integer = 3

    Public Property ID As Integer
    Public Property Description As String
    Public Property DisplayPracticeInfo As Boolean
    Public Property UsersAndPermissions As Boolean
    ''' <summary>
    ''' Roles that are new or built by GetAllRolesDescription keep this Limited default until
    ''' LoadRole or SetSingleUserModeRole changes it.
    ''' </summary>
    Public Property EsodaEksoda As EsodaEksodaRights = EsodaEksodaRights.Limited
    Public Property EpikirwsiErgasiwn As Short
    Public Property DisplayMedicalHistory As Boolean
    Public Property DisplayGoogleCalendarSyncSettings As Boolean
    Public Property DisplayInvoiceSettings As Boolean
    Public Property IsAdministrator As Boolean = False

    ''' <summary>
    ''' ID and Description are left as they were.
    ''' </summary>
    Public Sub SetSingleUserModeRole()
        DisplayPracticeInfo = True
        UsersAndPermissions = True
        EsodaEksoda = EsodaEksodaRights.Full
        EpikirwsiErgasiwn = 0
        DisplayMedicalHistory = True
        DisplayGoogleCalendarSyncSettings = True
        DisplayInvoiceSettings = True
        IsAdministrator = True
    End Sub

    ''' <summary>
    ''' The other properties of each returned role keep their defaults, for example EsodaEksoda
    ''' Limited and IsAdministrator False. An empty table gives an empty list.
    ''' </summary>
    Public Function GetAllRolesDescription() As List(Of cUserRole)

        Dim roles As New List(Of cUserRole)
        Dim sqlQ As String = "SELECT ID, DESCRIPTION FROM USER_ROLES"

        Using dr As IDataReader = objDB.GetDataReader(sqlQ, Nothing)
            While dr.Read
                Dim userRole As New cUserRole(objDB)
                userRole.ID = CInt(dr("ID"))
                userRole.Description = CStr(dr("DESCRIPTION"))
                roles.Add(userRole)

            End While
        End Using

        Return roles
    End Function

    ''' <summary>
    ''' Returns False and leaves the object unchanged when no row has this ID. Only the first row
    ''' read is used.
    ''' </summary>
    Public Function LoadRole(ByVal RoleID As Integer) As Boolean
        Dim strSQL As String = "SELECT * FROM USER_ROLES WHERE ID = " & RoleID.ToString
        Using oDataReader As IDataReader = objDB.GetDataReader(strSQL, Nothing)
            If oDataReader.Read Then
                Me.ID = CInt(oDataReader("ID"))
                Me.Description = CStr(oDataReader("DESCRIPTION"))
                Me.DisplayPracticeInfo = CBool(oDataReader("PRACTICE_INFO"))
                Me.UsersAndPermissions = CBool(oDataReader("USERS_AND_PERMISSIONS"))
                Me.EsodaEksoda = CType(CInt(oDataReader("ESODA_EKSODA")), EsodaEksodaRights)
                Me.EpikirwsiErgasiwn = CShort(oDataReader("EPIKIRWSI_ERGASIWN"))
                Me.DisplayMedicalHistory = CBool(oDataReader("PATIENT_MEDICAL_HISTORY"))
                Me.DisplayGoogleCalendarSyncSettings = CBool(oDataReader("GOOGLE_CALENDAR_SYNC_SETTINGS"))
                Me.DisplayInvoiceSettings = CBool(oDataReader("INVOICE_SETTINGS"))
                ' IsAdministrator comes from the ID alone, not from a column, so only role 2 gets
                ' True.
                Me.IsAdministrator = Me.ID = ADMINISTRATOR_ROLE_DB_ID
                Return True
            End If
        End Using
        Return False
    End Function

    ''' <summary>
    ''' Only PRACTICE_INFO is written. The other flags held on the object are not saved by this
    ''' statement.
    ''' </summary>
    Public Sub Update()
        Dim stSQL As String = "UPDATE USER_ROLES SET PRACTICE_INFO = @PRACTICE_INFO WHERE ID = @ID"
        Using cmd As FbCommand = DirectCast(objDB.Connection.CreateCommand, FbCommand)
            cmd.Parameters.Add("@ID", Me.ID)
            cmd.Parameters.Add("@PRACTICE_INFO", Me.DisplayPracticeInfo)
            cmd.CommandText = stSQL
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Inserts a new row with Description plus "(copy)", so "Doctor" becomes "Doctor(copy)",
    ''' together with the current PRACTICE_INFO; the statement gives no other columns. The RETURNING
    ''' clause fills the output parameter and Me.ID is then switched to the new row, so later Update
    ''' or Delete calls on this object act on the copy.
    ''' </summary>
    Public Sub Duplicate()
        Dim stSQL As String = "INSERT INTO USER_ROLES (DESCRIPTION, PRACTICE_INFO) VALUES (@DESCRIPTION, @PRACTICE_INFO) RETURNING ID"
        Using cmd As FbCommand = DirectCast(objDB.Connection.CreateCommand, FbCommand)
            Dim outPutClause As New FbParameter()
            outPutClause.ParameterName = "ID"
            outPutClause.Direction = ParameterDirection.Output
            cmd.Parameters.Add(outPutClause)
            cmd.Parameters.Add("@DESCRIPTION", Me.Description & "(copy)")
            cmd.Parameters.Add("@PRACTICE_INFO", Me.DisplayPracticeInfo)
            cmd.CommandText = stSQL
            cmd.ExecuteNonQuery()
            Me.ID = CInt(outPutClause.Value)
        End Using
    End Sub

    Public Sub Delete()
        Using cmd As FbCommand = DirectCast(objDB.Connection.CreateCommand, FbCommand)
            cmd.Parameters.Add("@ID", Me.ID)
            cmd.CommandText = "DELETE FROM USER_ROLES WHERE ID = @ID"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
