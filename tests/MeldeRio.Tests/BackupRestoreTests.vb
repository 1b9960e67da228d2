Imports FirebirdSql.Data.FirebirdClient

' Compact, backup and restore as MeldeRio runs them (frmCompactDB, frmBackup/DoBackup, frmRestore):
' the Firebird_DBFace calls with the program's arguments, on the fixture's fresh server database.
Public Class BackupRestoreTests
    Implements IClassFixture(Of MainWrkDatabase)

    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    <Fact>
    Public Sub CompactBackupAndRestoreKeepThePatient()
        Dim objDB As DataWrk.cData = db.objDB
        Dim strConnection As String = objDB.Connection.ConnectionString
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Αντιγράφου")

        ' Compact recomputes the index statistics: the key index of the table, made empty, counts the patient now.
        Assert.Equal(0.0, IndexStatistics(objDB, "PK_ASTHENEIS"))
        objDB.DBFace.PackDatabase(objDB.Connection.Database, "", "", objDB)
        Assert.Equal(1.0, IndexStatistics(objDB, "PK_ASTHENEIS"))

        ' DoBackup's Database.fbk, here beside the database: the server's own user writes it, and
        ' Mono's all-users application data folder (/usr/share/...) is root's.
        Dim objFbk As New FileInfo(Path.ChangeExtension(objDB.Connection.Database, "fbk"))
        Try
            Assert.True(objDB.DBFace.BackupDatabase(objDB, objFbk))
            objAsthenis.DiagrafiAstheniKaiSxetikwnEgrafwn(objAsthenis.ID)
            Assert.False(New MainWrk.cAsthenis(objDB).LipsiStixeiwn(objAsthenis.ID))

            ' frmRestore closes the program's connection, restores over the database and connects again.
            objDB.CloseConnection()
            Assert.True(objDB.DBFace.RestoreDatabase(objDB, objFbk))
            objDB.CreateConnection(strConnection, True)
        Finally
            objFbk.Delete()
        End Try

        Dim objRead As New MainWrk.cAsthenis(objDB)
        Assert.True(objRead.LipsiStixeiwn(objAsthenis.ID))
        Assert.Equal("Αντιγράφου", objRead.Eponimo)
    End Sub

    Private Shared Function IndexStatistics(ByVal objDB As DataWrk.cData, ByVal strIndex As String) As Double
        Using objCommand As New FbCommand("SELECT RDB$STATISTICS FROM RDB$INDICES WHERE RDB$INDEX_NAME = @IndexName", CType(objDB.Connection, FbConnection))
            objCommand.Parameters.AddWithValue("@IndexName", strIndex)
            Return CDbl(objCommand.ExecuteScalar())
        End Using
    End Function
End Class
