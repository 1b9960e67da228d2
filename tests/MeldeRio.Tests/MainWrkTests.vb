Imports FirebirdSql.Data.FirebirdClient
Imports MainWrk

' The rules the jobs of MeldeRio rest on, run through MainWrk's own classes against a Firebird
' database made from the shipped schema (007_MeldeRio/src/Data/Schema.sql).
Public Class MainWrkDatabase
    Implements IDisposable

    ''' <summary>
    ''' Shared by every test of a class that takes this fixture. Scalar runs its commands on this
    ''' object's Connection, so helper queries and MainWrk's classes read and write the same
    ''' database.
    ''' </summary>
    Public ReadOnly objDB As DataWrk.cData
    ''' <summary>
    ''' Set only when this fixture created the database itself. Dispose drops the database only when
    ''' this is not Nothing, so a database named by the environment variable outlives the tests.
    ''' </summary>
    Private ReadOnly strCreated As String

    ' MELDERIO_TEST_CONNECTIONSTRING names a database already made from the schema (the CI's);
    ' without it a fresh one is made in the temp folder on the local server, as SYSDBA with the
    ' password of /etc/firebird/3.0/SYSDBA.password or ISC_PASSWORD.
    Public Sub New()
        ' A non-empty MELDERIO_TEST_CONNECTIONSTRING is used as it stands. Nothing checks that the
        ' database it names already holds the schema.
        Dim strConnection As String = Environment.GetEnvironmentVariable("MELDERIO_TEST_CONNECTIONSTRING")
        If String.IsNullOrEmpty(strConnection) Then
            strConnection = CreateDatabaseFromSchema()
            strCreated = strConnection
        End If
        objDB = New DataWrk.cData
        objDB.DBFace = New DataFace.Firebird_DBFace
        ' The string either came from the environment or was built by CreateDatabaseFromSchema.
        ' Either way, this connection is the one Dispose closes.
        objDB.CreateConnection(strConnection, True)
    End Sub

    Private Shared Function CreateDatabaseFromSchema() As String
        ' ISC_PASSWORD wins when it is set. The password file is read only when the variable is
        ' unset or empty.
        Dim strPassword As String = Environment.GetEnvironmentVariable("ISC_PASSWORD")
        Const PASSWORD_FILE As String = "/etc/firebird/3.0/SYSDBA.password"
        If String.IsNullOrEmpty(strPassword) AndAlso File.Exists(PASSWORD_FILE) Then
            ' Only the first line starting with ISC_PASSWORD= counts. Trim removes double quotes
            ' from both ends, so a quoted value such as ISC_PASSWORD="x1" yields x1.
            Dim strLine As String = File.ReadAllLines(PASSWORD_FILE).FirstOrDefault(Function(l) l.StartsWith("ISC_PASSWORD="))
            If strLine IsNot Nothing Then strPassword = strLine.Substring("ISC_PASSWORD=".Length).Trim(""""c)
        End If
        ' The temp folder itself, where the server's own user may create files too.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "melderio-test-" & Guid.NewGuid().ToString("N") & ".fdb")
        ' UTF8 carries the Greek names and notes the tests store. Pooling is off so that closed
        ' connections really detach from the file. The fixed fallback password is used only when
        ' strPassword is still Nothing.
        Dim objBuilder As New FbConnectionStringBuilder With {.DataSource = "localhost", .Database = strFile, .UserID = "SYSDBA",
                                                             .Password = If(strPassword, "masterkey"), .Charset = "UTF8", .Dialect = 3, .Pooling = False}
        ' Page size 16384 and forced writes are on. Overwrite is on, but the GUID in the file name
        ' already keeps each run's file distinct.
        FbConnection.CreateDatabase(objBuilder.ToString(), 16384, True, True)
        Dim objScript As New FirebirdSql.Data.Isql.FbScript(File.ReadAllText(FindSchema()))
        ' Parse splits the schema text into separate statements; AppendSqlStatements below takes
        ' them only after this has run.
        objScript.Parse()
        Using objConnection As New FbConnection(objBuilder.ToString())
            Dim objBatch As New FirebirdSql.Data.Isql.FbBatchExecution(objConnection)
            objBatch.AppendSqlStatements(objScript)
            ' Runs with auto-commit, so each schema statement is committed as it goes, before
            ' later statements build on it.
            objBatch.Execute(True)
        End Using
        ' The same builder string, so objDB connects to the new file with the same user, charset
        ' and pooling setting that created it.
        Return objBuilder.ToString()
    End Function

    Private Shared Function FindSchema() As String
        ' File.Exists returns False for Nothing, so an unset MELDERIO_SCHEMA_SQL falls through to
        ' the folder search.
        If File.Exists(Environment.GetEnvironmentVariable("MELDERIO_SCHEMA_SQL")) Then Return Environment.GetEnvironmentVariable("MELDERIO_SCHEMA_SQL")
        Dim objDir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test binaries' folder one parent at a time. At each level it looks for
        ' the schema at the repository-relative path, and stops when Parent becomes Nothing at the
        ' drive root.
        While objDir IsNot Nothing
            Dim strSchema As String = Path.Combine(objDir.FullName, "007_MeldeRio", "src", "Data", "Schema.sql")
            If File.Exists(strSchema) Then Return strSchema
            objDir = objDir.Parent
        End While
        ' Thrown out of the constructor, so the fixture fails and with it every test that takes
        ' it.
        Throw New FileNotFoundException("007_MeldeRio/src/Data/Schema.sql not found above the test folder")
    End Function

    ''' <summary>
    ''' Fills only the fields the tests need: a fixed first name and the caller's surname. Callers
    ''' give each test a different surname, because the database is shared. Callers then use the
    ''' returned object's ID as IDAstheni or HostID.
    ''' </summary>
    Public Function NewPatient(ByVal strEponimo As String) As cAsthenis
        Dim objAsthenis As New cAsthenis(objDB)
        objAsthenis.Onoma = "Ελένη"
        objAsthenis.Eponimo = strEponimo
        objAsthenis.AsfalistikoTameioID = "0"
        objAsthenis.RemindDays = "180"
        objAsthenis.PaymentRemindDays = "180"
        objAsthenis.AMKA = ""
        objAsthenis.Prosthiki()
        Return objAsthenis
    End Function

    ' The first value of a query whose parameters @p0, @p1... take objValues.
    Public Function Scalar(ByVal strSQL As String, ByVal ParamArray objValues As Object()) As Object
        Using objCommand As New FbCommand(strSQL, CType(objDB.Connection, FbConnection))
            For i As Integer = 0 To objValues.Length - 1
                ' Parameters are named by position: Scalar("… VALUES (@p0, @p1, NULL)", 5, "x")
                ' binds 5 to @p0 and "x" to @p1.
                objCommand.Parameters.AddWithValue("@p" & i, objValues(i))
            Next
            ' For an INSERT this returns Nothing, which is why
            ' AFundWithoutCommentsIsLoadedWithTheOthers can use Scalar as a plain execute.
            Return objCommand.ExecuteScalar()
        End Using
    End Function

    Public Function Count(ByVal strSQL As String, ByVal ParamArray objValues As Object()) As Integer
        ' Convert.ToInt32 narrows the 64-bit COUNT(*) that Firebird returns; a query that returns
        ' Nothing gives 0.
        Return Convert.ToInt32(Scalar(strSQL, objValues))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The connection is closed before the drop, because the file cannot be dropped while it is
        ' attached.
        objDB.Connection.Close()
        If strCreated IsNot Nothing Then
            ' Clears pooled connections so that none still holds the file when DropDatabase runs.
            FbConnection.ClearAllPools()
            FbConnection.DropDatabase(strCreated)
        End If
    End Sub
End Class

''' <summary>
''' All tests of this class share one database and may run in any order. So each test makes its own
''' rows and compares against what the database holds, not against fixed totals.
''' </summary>
Public Class MainWrkTests
    Implements IClassFixture(Of MainWrkDatabase)

    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    <Fact>
    Public Sub PatientIsSavedAndReadBack()
        Dim objAsthenis As New cAsthenis(db.objDB)
        objAsthenis.Onoma = "Γιώργος"
        objAsthenis.Eponimo = "Παπαδόπουλος"
        objAsthenis.Patronimo = "Νικόλαος"
        objAsthenis.Fylo = modEnums.Fylo.Male
        ' Date.ToString uses the current culture, and CDate reads it back in that same culture, so
        ' the round trip below compares equal dates.
        objAsthenis.Genisi = New Date(1980, 3, 5).ToString()
        objAsthenis.Til1 = "2101234567"
        objAsthenis.AsfalistikoTameioID = "0"
        objAsthenis.RemindDays = "180"
        objAsthenis.PaymentRemindDays = "90"
        objAsthenis.AMKA = "05038012345"
        objAsthenis.Remind = True
        objAsthenis.Prosthiki()

        Dim objRead As New cAsthenis(db.objDB)
        Assert.True(objRead.LipsiStixeiwn(objAsthenis.ID))
        Assert.Equal("Γιώργος", objRead.Onoma)
        Assert.Equal("Παπαδόπουλος", objRead.Eponimo)
        Assert.Equal("Νικόλαος", objRead.Patronimo)
        Assert.Equal(modEnums.Fylo.Male, objRead.Fylo)
        Assert.Equal(New Date(1980, 3, 5), CDate(objRead.Genisi))
        Assert.Equal("2101234567", objRead.Til1)
        Assert.Equal("05038012345", objRead.AMKA)
        Assert.True(objRead.Remind)
        Assert.Equal("90", objRead.PaymentRemindDays)
        ' GetFullName puts the surname before the first name.
        Assert.Equal("Παπαδόπουλος Γιώργος", objRead.GetFullName())
        ' An ID that no row has makes LipsiStixeiwn return False rather than throw.
        Assert.False(New cAsthenis(db.objDB).LipsiStixeiwn("-5"))
    End Sub

    ' The patient card lists every fund, also one whose comments column is empty (NULL).
    <Fact>
    Public Sub AFundWithoutCommentsIsLoadedWithTheOthers()
        Dim strFundID As String = db.objDB.GetNewID()
        ' GetNewID hands out the ID as a string; CInt turns it into the number that the integer ID
        ' column takes.
        db.Scalar("INSERT INTO ASFALISTIKATAMEIA (ID, DESCRIPTION, SXOLIA) VALUES (@p0, @p1, NULL)", CInt(strFundID), "Ταμείο Χωρίς Σχόλια")
        Dim colTameia As New cAsfalistikaTameiaCollection With {.oDB = db.objDB}
        colTameia.LoadAsfalistikaTameiaInCollection()
        ' Compared with the table's live count, not a fixed number, since the schema and other
        ' tests may add funds.
        Assert.Equal(db.Count("SELECT COUNT(*) FROM ASFALISTIKATAMEIA"), colTameia.Count)
        ' A NULL SXOLIA must come back as an empty string.
        Assert.Contains(colTameia.Cast(Of cAsfalistikoTameio)(), Function(t) t.ID = strFundID AndAlso t.Sxolia = "")
    End Sub

    <Fact>
    Public Sub AQueryErrorClosesTheConnectionsItReplaces()
        ' The reference is taken before the failing query, because the test expects
        ' objDB.Connection to be a different, open connection afterwards.
        Dim objOld As IDbConnection = db.objDB.Connection
        Assert.Throws(Of FbException)(Sub() db.objDB.GetDataSet("SELECT NO_SUCH_COLUMN FROM RDB$DATABASE"))
        Assert.Equal(ConnectionState.Closed, objOld.State)
        Assert.Equal(ConnectionState.Open, db.objDB.Connection.State)
    End Sub

    <Fact>
    Public Sub ChargeAndPaymentChangeTheBalance()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Λογαριασμού")

        Dim objCharge As New cCharge(db.objDB)
        objCharge.Host = modEnums.Hosts.Patient
        objCharge.HostID = objAsthenis.ID
        objCharge.TransactionDate = Now
        objCharge.Value = "120"
        objCharge.Notes = "Έμφραξη"
        objCharge.RelatedTreatmentID = ""
        objCharge.Insert()
        ' Total = charges − payments: 120 here, then 120 − 50 = 70 after the payment, and back to
        ' 120 once the payment is deleted.
        Assert.Equal(120.0, CDbl(objCharge.GetChargesPaymentsTotal(modEnums.Hosts.Patient, objAsthenis.ID)))

        Dim objPayment As New cPayment(db.objDB)
        objPayment.Host = modEnums.Hosts.Patient
        objPayment.HostID = objAsthenis.ID
        objPayment.TransactionDate = Now
        objPayment.Value = "50"
        objPayment.ArithmosApodiksis = "A-17"
        objPayment.Insert()

        Assert.Equal(50.0, CDbl(objPayment.Sum(modEnums.Hosts.Patient, objAsthenis.ID)))
        Assert.Equal(70.0, CDbl(objCharge.GetChargesPaymentsTotal(modEnums.Hosts.Patient, objAsthenis.ID)))
        ' Loads the balance that GetAccountBalance then returns; this load takes the ID as an
        ' Integer.
        objAsthenis.LoadPatientInfoWithAccountBalance(CInt(objAsthenis.ID))
        Assert.Equal(70D, objAsthenis.GetAccountBalance())

        Dim objRead As New cPayment(db.objDB)
        objRead.LoadObjectWithData(objPayment.ID)
        Assert.Equal("A-17", objRead.ArithmosApodiksis)
        objRead.Delete(objRead.ID)
        Assert.Equal(120.0, CDbl(objCharge.GetChargesPaymentsTotal(modEnums.Hosts.Patient, objAsthenis.ID)))
    End Sub

    <Fact>
    Public Sub AppointmentIsStoredWithItsStatus()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Ραντεβού")
        ' Ten days back at 10:00 and ten days ahead at 09:00, so one appointment is past and one
        ' is future whatever the run date.
        Dim dtPast As Date = Now.Date.AddDays(-10).AddHours(10)
        Dim dtFuture As Date = Now.Date.AddDays(10).AddHours(9)

        Dim objDone As New cAstheniRandevou With {.oObjDB = db.objDB, .IDAstheni = objAsthenis.ID, .Simioseis = "Έλεγχος",
            .Enarksi = dtPast.ToString("yyyy-MM-dd HH:mm:ss"), .Liksi = dtPast.AddMinutes(30).ToString("yyyy-MM-dd HH:mm:ss"),
            .KatastasiRandevou = modEnums.KatastasiRandevou.Pragmatopoiithike}
        objDone.Insert()
        Dim objPending As New cAstheniRandevou With {.oObjDB = db.objDB, .IDAstheni = objAsthenis.ID, .Simioseis = "",
            .Enarksi = dtFuture.ToString("yyyy-MM-dd HH:mm:ss"), .Liksi = dtFuture.AddMinutes(30).ToString("yyyy-MM-dd HH:mm:ss"),
            .KatastasiRandevou = modEnums.KatastasiRandevou.Ekkremei}
        objPending.Insert()

        Dim objRead As New cAstheniRandevou With {.oObjDB = db.objDB}
        objRead.LoadObjectWithData(objDone.ID)
        Assert.Equal(modEnums.KatastasiRandevou.Completed, objRead.KatastasiRandevou)
        Assert.Equal(dtPast, CDate(objRead.Enarksi))
        objRead.LoadObjectWithData(objPending.ID)
        Assert.Equal(modEnums.KatastasiRandevou.Pending, objRead.KatastasiRandevou)

        ' The last completed and the next pending appointment of the patient.
        Assert.Equal(Format(dtPast, "ddd, d MMM yyy, HH:mm"), objRead.LastRandevou(objAsthenis.ID))
        ' Format uses the current culture's day and month names, as the expected text here does.
        Assert.Equal(Format(dtFuture, "ddd, d MMM yyy, HH:mm"), objRead.NextRandevou(objAsthenis.ID))
    End Sub

    <Fact>
    Public Sub LastRecallIsTheLatestOneMade()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Υπενθύμισης")
        Dim objRecall As New cRecall(db.objDB)
        ' With no recall stored, LastRecall returns an empty string.
        Assert.Equal("", objRecall.LastRecall(objAsthenis.ID))

        ' January and June are marked as made; September is not. June 20 is therefore the latest
        ' recall that was made.
        For Each objDate As Object() In {New Object() {New Date(2024, 1, 15, 9, 30, 0), True}, New Object() {New Date(2024, 6, 20, 11, 0, 0), True},
                                          New Object() {New Date(2024, 9, 1, 8, 0, 0), False}}
            Dim objNew As New cRecall(db.objDB) With {.Host = cRecall.Hosts.Asthenis, .HostID = objAsthenis.ID,
                .RecallDate = DataWrk.DataFunctions.getMySQLDateAndTime(CDate(objDate(0))), .RecallNotes = "Καθαρισμός", .Recalled = CBool(objDate(1))}
            objNew.Insert()
        Next

        ' The recall not yet made (September) does not count.
        Assert.Equal(Format(New Date(2024, 6, 20, 11, 0, 0), "ddd, d MMM yyy, HH:mm"), objRecall.LastRecall(objAsthenis.ID))
    End Sub

    ' The treatment form's pattern list offers each TreatmentBrush once, in the order of its values.
    <Fact>
    Public Sub EachTreatmentPatternIsListedOnce()
        Dim colBrushes As New cTreatmentWorkBrushCollection
        colBrushes.LoadCollection()
        ' Enum.GetValues returns the members in ascending order of value, so the collection must
        ' hold each value exactly once in that order; a duplicate or a missing one fails the test.
        Dim arrIDs = [Enum].GetValues(GetType(modEnums.TreatmentBrush)).Cast(Of modEnums.TreatmentBrush)().ToArray()
        Assert.Equal(arrIDs, colBrushes.Cast(Of cTreatmentWorkBrush)().Select(Function(b) b.ID).ToArray())
    End Sub
End Class
