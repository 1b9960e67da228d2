Imports System.Drawing
Imports System.IO
Imports FirebirdSql.Data.FirebirdClient

Public Class cPatientTreatment

    ''' <summary>
    ''' Database wrapper used by every instance method (Insert, Modify, Delete, confirmation,
    ''' loading and the lookups); it must be assigned through oDB before any of them run.
    ''' GetPatientTreatmentWorkDescription instead uses the cData passed to it.
    ''' </summary>
    Dim ObjDB As DataWrk.cData
    Dim mstrID As String
    Dim mstrToothNumber As String
    Dim mstrTreatmentWork As String
    Dim mstrPrice As String
    ''' <summary>
    ''' Holds a Date despite the string-style prefix; when never assigned, or when
    ''' InsertPrimaryTooth sets it to Nothing, it is the default Date value, and that value is what
    ''' Insert writes.
    ''' </summary>
    Dim mstrDateAdded As Date
    Dim mstrPatientID As String
    Dim mTreatmentCategory As modEnums.TreatmentCategory
    Dim mstrNotes As String
    Dim mstrXrwma As String
    Dim mblnPanw As Boolean
    Dim mblnKatw As Boolean
    Dim mblnAristera As Boolean
    Dim mblnDeksia As Boolean
    Dim mblnKentroA As Boolean
    Dim mblnKentroD As Boolean
    Public AstheniOnoma As String
    Public AstheniEponimo As String
    Dim mblnAfxenika As Boolean
    Dim mblnEpifaneias As Boolean
    Dim mblnVothriou As Boolean
    Dim mblnAutoXrewsiAstheni As Boolean
    Dim mstrAltTreatDescription As String
    Public GefyraApo As String  'οδοντικη γεφυρα
    Public GefyraEws As String
    Public z_order As String

    ''' <summary>
    ''' One formatter serves both directions: the Photo setter serializes through it and
    ''' PhotoFromBLOB deserializes through it. Its PhotoBinder lets deserialization resolve Bitmap
    ''' and no other type.
    ''' </summary>
    Dim bPhoto As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New PhotoBinder}

    ''' <summary>
    ''' Serialized form of the current photo. PhotoBLOB returns its bytes, PhotoFromBLOB writes
    ''' incoming bytes into it, and the Photo setter and ClearAllPhotoData replace it with a new
    ''' stream.
    ''' </summary>
    Dim mPhoto As New System.IO.MemoryStream
    ''' <summary>
    ''' Image returned by Photo; Insert and Modify test this field, not mPhoto, to decide whether
    ''' the Photo column gets bytes or DBNull.
    ''' </summary>
    Dim imgPhoto As Image
    ''' <summary>
    ''' Independent of mPhoto and imgPhoto; it changes only through PhotoByteArray and
    ''' ClearAllPhotoData.
    ''' </summary>
    Dim mPhotoByteArray() As Byte
    ''' <summary>
    ''' Stays XwrisEpilogi until set by the caller or read back from PERIOXI_FRAGMOU by
    ''' LipsiStixeiwn.
    ''' </summary>
    Dim mPerioxiFragmou As modEnums.PerioxiFragmou = modEnums.PerioxiFragmou.XwrisEpilogi

    Public Class PhotoBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Only the type name is compared and assemblyName is ignored; any type other than Bitmap
        ''' in the stream throws SerializationException. PhotoFromBLOB, and LipsiStixeiwn through
        ''' it, then fail for that row.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If typeName = GetType(Bitmap).FullName Then Return GetType(Bitmap)
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in photo data: " & typeName)
        End Function
    End Class

#Region "Properties"

    ''' <summary>
    ''' Kept as text and concatenated straight into the SQL of Modify, Delete and LipsiStixeiwn, so
    ''' it must hold the numeric key. Insert overwrites it with a new value from ObjDB.GetNewID.
    ''' </summary>
    Public Property ID() As String
        Get
            Return (mstrID)
        End Get
        Set(ByVal Value As String)
            mstrID = Value
        End Set
    End Property

    ''' <summary>
    ''' The patient's ID
    ''' </summary>
    Public Property PatientID() As String
        Get
            Return mstrPatientID
        End Get
        Set(ByVal Value As String)
            mstrPatientID = Value
        End Set
    End Property

    ''' <summary>
    ''' The tooth number
    ''' </summary>
    Public Property ToothNumber() As String
        Get
            Return (mstrToothNumber)
        End Get
        Set(ByVal Value As String)
            mstrToothNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' The ID of the treatment work
    ''' </summary>
    Public Property TreatmentWork() As String
        Get
            Return (mstrTreatmentWork)
        End Get
        Set(ByVal Value As String)
            mstrTreatmentWork = Value
        End Set
    End Property

    ''' <summary>
    ''' The price of the treatment work
    ''' </summary>
    Public Property Price() As String
        Get
            ' Stored as text and written to the Price column unchanged; the hidden and primary
            ' tooth inserts set it to "0".
            Return (mstrPrice)
        End Get
        Set(ByVal Value As String)
            mstrPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' When was this treatment work recommended
    ''' </summary>
    Public Property DateAdded() As Date
        Get
            Return mstrDateAdded
        End Get
        Set(ByVal Value As Date)
            mstrDateAdded = Value
        End Set
    End Property

    ''' <summary>
    ''' The category of this treatment work
    ''' </summary>
    Public Property TreatmentCategory() As modEnums.TreatmentCategory
        Get
            Return (mTreatmentCategory)
        End Get
        Set(ByVal Value As modEnums.TreatmentCategory)
            mTreatmentCategory = Value
        End Set
    End Property

    ''' <summary>
    ''' Optional notes for this treatment work
    ''' </summary>
    Public Property Notes() As String
        Get
            Return (mstrNotes)
        End Get
        Set(ByVal Value As String)
            mstrNotes = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain pass-through to the Xrwma column. LipsiStixeiwn reads it with String.Concat, so a NULL
    ''' column comes back as an empty string.
    ''' </summary>
    Public Property Xrwma() As String
        Get
            Return mstrXrwma
        End Get
        Set(ByVal Value As String)
            mstrXrwma = Value
        End Set
    End Property

    ''' <summary>
    ''' If this treatment work applies to the top side of the recommended tooth
    ''' </summary>
    Public Property Panw() As Boolean
        Get
            Return (mblnPanw)
        End Get
        Set(ByVal Value As Boolean)
            mblnPanw = Value
        End Set
    End Property

    ''' <summary>
    ''' If this treatment work applies to the bottom side of the recommended tooth
    ''' </summary>
    Public Property Katw() As Boolean
        Get
            Return (mblnKatw)
        End Get
        Set(ByVal Value As Boolean)
            mblnKatw = Value
        End Set
    End Property

    ''' <summary>
    ''' If this treatment work applies to the left side of the recommended tooth
    ''' </summary>
    Public Property Aristera() As Boolean
        Get
            Return (mblnAristera)
        End Get
        Set(ByVal Value As Boolean)
            mblnAristera = Value
        End Set
    End Property

    ''' <summary>
    ''' If this treatment work applies to the right side of the recommended tooth
    ''' </summary>
    Public Property Deksia() As Boolean
        Get
            Return (mblnDeksia)
        End Get
        Set(ByVal Value As Boolean)
            mblnDeksia = Value
        End Set
    End Property

    ''' <summary>
    ''' If this treatment work applies to the center of the recommended tooth
    ''' </summary>
    Public Property KentroA() As Boolean
        Get
            Return (mblnKentroA)
        End Get
        Set(ByVal Value As Boolean)
            mblnKentroA = Value
        End Set
    End Property

    ''' <summary>
    ''' Pass-through to the KentroD column, written by Insert and Modify and read back with CBool.
    ''' </summary>
    Public Property KentroD() As Boolean
        Get
            Return (mblnKentroD)
        End Get
        Set(ByVal Value As Boolean)
            mblnKentroD = Value
        End Set
    End Property

    Public Property Afxenika() As Boolean
        Get
            Return (mblnAfxenika)
        End Get
        Set(ByVal Value As Boolean)
            mblnAfxenika = Value
        End Set
    End Property

    Public Property Epifaneias() As Boolean
        Get
            Return (mblnEpifaneias)
        End Get
        Set(ByVal Value As Boolean)
            mblnEpifaneias = Value
        End Set
    End Property

    Public Property Vothriou() As Boolean
        Get
            Return (mblnVothriou)
        End Get
        Set(ByVal Value As Boolean)
            mblnVothriou = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps to the column AutoXrewsi, not to a column of the same name.
    ''' </summary>
    Public Property AutoXrewsiAstheni() As Boolean
        Get
            Return (mblnAutoXrewsiAstheni)
        End Get
        Set(ByVal Value As Boolean)
            mblnAutoXrewsiAstheni = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing marks a normal recommendation and is stored as NULL. Any other value groups the row
    ''' under that alternate description, which MoveAlternateTreatToRecommendedTreat and
    ''' GetAltTreatDescriptionsCollection match against.
    ''' </summary>
    Public Property AltTreatDescription() As String
        Get
            Return (mstrAltTreatDescription)
        End Get
        Set(ByVal Value As String)
            mstrAltTreatDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' Resets all three photo holders; the new empty stream means the next Photo assignment or
    ''' PhotoFromBLOB call starts from an empty buffer instead of earlier bytes.
    ''' </summary>
    Sub ClearAllPhotoData()
        mPhoto = New System.IO.MemoryStream
        imgPhoto = Nothing
        mPhotoByteArray = Nothing
    End Sub

    Public Property PhotoByteArray() As Byte()
        Get
            Return mPhotoByteArray
        End Get
        Set(value As Byte())
            mPhotoByteArray = value
        End Set
    End Property

    Public Property Photo() As Image
        Get
            Return imgPhoto
        End Get
        Set(ByVal value As Image)

            ' With Nothing only imgPhoto is cleared and mPhoto keeps its previous bytes; Insert
            ' and Modify still write DBNull because they test Photo.
            imgPhoto = value
            If Not value Is Nothing Then
                Using stream As New MemoryStream
                    ' Re-encoding to JPEG and reloading into a new Bitmap makes the serialized
                    ' object a Bitmap whatever Image subclass was assigned, which is the only type
                    ' PhotoBinder accepts on the way back. The Bitmap is serialized while the
                    ' source stream is still open.
                    value.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Using bmp1 As New Bitmap(stream)

                        ' A fresh stream is taken so the new serialized bytes do not append to the
                        ' previous photo's bytes.
                        mPhoto = New System.IO.MemoryStream
                        bPhoto.Serialize(mPhoto, bmp1)
                    End Using
                End Using

            End If

        End Set
    End Property

    ''' <summary>
    ''' ToArray copies the whole stream content whatever its current position, so this works right
    ''' after serialization without rewinding.
    ''' </summary>
    Public ReadOnly Property PhotoBLOB() As Byte()
        Get
            Return mPhoto.ToArray
        End Get
    End Property

    ''' <summary>
    ''' Copies Bin into mPhoto byte by byte from offset 0, rewinds, and deserializes the Bitmap. For
    ''' an empty array, UBound is -1 and nothing is written. The result is returned and not stored;
    ''' LipsiStixeiwn assigns it to Photo, which re-serializes it.
    ''' </summary>
    Function PhotoFromBLOB(ByVal Bin() As Byte) As Image

        'create a memory stream
        For i As Integer = 0 To UBound(Bin)
            mPhoto.Seek(i, SeekOrigin.Begin)
            mPhoto.WriteByte(Bin(i))
        Next

        'IMPORTANT
        mPhoto.Position = 0

        ' Deserialize returns Object, narrowed here to Image; through PhotoBinder it can only be a
        ' Bitmap.
        Dim bmp1 As Image = bPhoto.Deserialize(mPhoto)
        Return bmp1

    End Function

    ''' <summary>
    ''' Written to PERIOXI_FRAGMOU as its integer value and converted straight back to the enum when
    ''' loaded.
    ''' </summary>
    Public Property PerioxiFragmou() As modEnums.PerioxiFragmou
        Get
            Return mPerioxiFragmou
        End Get
        Set(ByVal Value As modEnums.PerioxiFragmou)
            mPerioxiFragmou = Value
        End Set
    End Property

    ''' <summary>
    ''' The default Date value means not confirmed: LipsiStixeiwn loads that for a NULL column and
    ''' DeleteTreatmentConfirmation resets to it.
    ''' </summary>
    Public Property ConfirmationDate() As Date
        Get
            Return Me._ConfirmationDate
        End Get
        Set(ByVal value As Date)
            Me._ConfirmationDate = value
        End Set
    End Property
    Private _ConfirmationDate As Date
    ''' <summary>
    ''' 0 means no confirming provider, matching what LipsiStixeiwn sets for a NULL column.
    ''' </summary>
    Public Property ConfirmationProviderID() As Integer
        Get
            Return Me._ConfirmationProviderID
        End Get
        Set(ByVal value As Integer)
            Me._ConfirmationProviderID = value
        End Set
    End Property
    Private _ConfirmationProviderID As Integer
    ''' <summary>
    ''' Filled only by LipsiStixeiwn through its join on PROVIDERS; ConfirmTreatment does not set
    ''' it, so after confirming it keeps its previous value until the row is reloaded.
    ''' </summary>
    Public Property ConfirmationProviderName() As String
        Get
            Return Me._ConfirmationProviderName
        End Get
        Set(ByVal value As String)
            Me._ConfirmationProviderName = value
        End Set
    End Property
    Private _ConfirmationProviderName As String
    Public Property ConfirmationProviderLastName() As String
        Get
            Return Me._ConfirmationProviderLastName
        End Get
        Set(ByVal value As String)
            Me._ConfirmationProviderLastName = value
        End Set
    End Property
    Private _ConfirmationProviderLastName As String

    'The DB for the object
    Public Property oDB() As DataWrk.cData
        Get
            Return (ObjDB)
        End Get
        Set(ByVal Value As DataWrk.cData)
            ObjDB = Value
        End Set
    End Property
#End Region

#Region "Standard functions - inserting / modifying / deleting / listing"
    ''' <summary>
    ''' Insert a new treatment work in the database.
    ''' </summary>
    Public Sub Insert()
        Dim strSQL As String
        Dim myDataAdapter As IDataAdapter
        Dim ds As DataSet
        Dim dr As DataRow

        ' The ID=-1 filter makes Fill bring the table's columns without existing rows, as long as
        ' no row has that ID; NewRow then has every column that the assignments below need.
        strSQL = "SELECT * FROM PatientTreatment WHERE ID=-1"

        myDataAdapter = ObjDB.GetDataAdapter(strSQL)
        ds = New DataSet
        ' AddWithKey brings the primary key into the schema along with the columns.
        myDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey

        myDataAdapter.Fill(ds)
        dr = ds.Tables(0).NewRow
        ' The instance's ID changes here, before the database write, so it holds the new value
        ' even if UpdateDataset later throws.
        ID = ObjDB.GetNewID
        dr("ID") = ID
        dr("PatientID") = PatientID
        dr("ToothNumber") = ToothNumber
        dr("TreatmentWork") = TreatmentWork
        dr("Price") = Price
        dr("DateAdded") = DateAdded
        dr("TreatmentCategory") = TreatmentCategory
        dr("Notes") = Notes
        dr("Xrwma") = Xrwma
        ' IIf evaluates both branches, so PhotoBLOB is built even when Photo is Nothing; the
        ' column is then DBNull.
        dr("Photo") = IIf(Photo Is Nothing, DBNull.Value, PhotoBLOB)
        dr("AutoXrewsi") = AutoXrewsiAstheni
        dr("Panw") = Panw
        dr("Katw") = Katw
        dr("Aristera") = Aristera
        dr("Deksia") = Deksia
        dr("KentroA") = KentroA
        dr("KentroD") = KentroD
        dr("Afxenika") = Afxenika
        dr("Epifaneias") = Epifaneias
        dr("Vothriou") = Vothriou
        dr("GEFYRAAPO") = GefyraApo
        dr("GefyraEws") = GefyraEws
        dr("z_order") = z_order
        ' New rows start their UPDATES_COUNTER at 0; Modify leaves this column untouched.
        dr("UPDATES_COUNTER") = 0
        dr("PERIOXI_FRAGMOU") = CType(PerioxiFragmou, Integer)
        ' Only Nothing becomes NULL; an empty string is stored as an empty string and counts as an
        ' alternate description in later matches.
        dr("ALT_TREATMENT_DESCRIPTION") = IIf(AltTreatDescription Is Nothing, DBNull.Value, AltTreatDescription)
        ds.Tables(0).Rows.Add(dr)

        ' The added row and the adapter that filled the dataset are handed to
        ' ObjDB.DBFace.UpdateDataset to write the insert.
        ObjDB.DBFace.UpdateDataset(ds, myDataAdapter)
    End Sub

    ''' <summary>
    ''' Modify the treatment work.
    ''' </summary>
    Public Sub Modify()
        Dim strSQL As String
        Dim ds As DataSet
        Dim da As DataWrk.DataFunctions = New DataWrk.DataFunctions
        Dim dr As DataRow
        Dim myDataAdapter As IDataAdapter

        ' Loads the existing row by ID; if none exists, Rows(0) throws below and nothing is
        ' written.
        strSQL = "SELECT * FROM PatientTreatment WHERE ID=" & ID

        myDataAdapter = ObjDB.GetDataAdapter(strSQL)
        ds = New DataSet
        myDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
        myDataAdapter.Fill(ds)
        dr = ds.Tables(0).Rows(0)

        ' The same columns as Insert are overwritten from the instance, except UPDATES_COUNTER and
        ' the confirmation columns, which keep their stored values.
        dr("ID") = ID
        dr("PatientID") = PatientID
        dr("ToothNumber") = ToothNumber
        dr("TreatmentWork") = TreatmentWork
        dr("Price") = Price
        dr("DateAdded") = DateAdded
        dr("TreatmentCategory") = TreatmentCategory
        dr("Notes") = Notes
        dr("Xrwma") = Xrwma
        dr("Photo") = IIf(Photo Is Nothing, DBNull.Value, PhotoBLOB)
        dr("AutoXrewsi") = AutoXrewsiAstheni
        dr("Panw") = Panw
        dr("Katw") = Katw
        dr("Aristera") = Aristera
        dr("Deksia") = Deksia
        dr("KentroA") = KentroA
        dr("KentroD") = KentroD
        dr("Afxenika") = Afxenika
        dr("Epifaneias") = Epifaneias
        dr("Vothriou") = Vothriou
        dr("GEFYRAAPO") = GefyraApo
        dr("GefyraEws") = GefyraEws
        dr("z_order") = z_order
        dr("PERIOXI_FRAGMOU") = CType(PerioxiFragmou, Integer)
        dr("ALT_TREATMENT_DESCRIPTION") = IIf(AltTreatDescription Is Nothing, DBNull.Value, AltTreatDescription)

        ObjDB.DBFace.UpdateDataset(ds, myDataAdapter)
    End Sub

    ''' <summary>
    ''' Delete the treatment work.
    ''' </summary>
    Public Sub Delete()
        Dim strSQL As String

        ' Removes only the row with this instance's ID; the in-memory fields stay as they were.
        strSQL = "DELETE FROM PatientTreatment WHERE ID = " & ID

        Try
            ObjDB.ExecuteSQL(strSQL, Nothing)
        Catch myException As Exception
            Throw myException
        End Try
    End Sub

    ''' <summary>
    ''' Confirm that a patient treatment work has been qualitatively (and maybe quantitatively) completed
    ''' </summary>
    ''' <param name="ProviderID">The provider that is confirming the treatment work</param>
    Sub ConfirmTreatment(ByVal ProviderID As Integer)
        Dim strSql As String = "UPDATE PATIENTTREATMENT SET CONFIRMATION_PROVIDER_ID = @CONFIRMATION_PROVIDER_ID, CONFIRMATION_DATE = @CONFIRMATION_DATE WHERE ID = @ID"
        ' Now is captured once so the database and the instance get the same timestamp.
        Dim dtConfirmationDate As Date = Date.Now
        ' The command is created on ObjDB.Connection without opening it, so that connection must
        ' already be open for ExecuteNonQuery.
        Using cmd As FbCommand = CType(ObjDB.Connection.CreateCommand, FbCommand)
            cmd.Parameters.Add("@ID", ID)
            cmd.Parameters.Add("@CONFIRMATION_PROVIDER_ID", ProviderID)
            cmd.Parameters.Add("@CONFIRMATION_DATE", dtConfirmationDate)
            cmd.CommandText = strSql
            cmd.ExecuteNonQuery()
        End Using
        ' The instance is updated only after the UPDATE succeeds; the provider name fields are not
        ' refreshed here.
        ConfirmationProviderID = ProviderID
        ConfirmationDate = dtConfirmationDate
    End Sub
    ''' <summary>
    ''' Cancel the treatment work's confirmation
    ''' </summary>
    Sub DeleteTreatmentConfirmation()
        Dim strSql As String = "UPDATE PATIENTTREATMENT SET CONFIRMATION_PROVIDER_ID = NULL, CONFIRMATION_DATE = NULL WHERE ID = @ID"
        Using cmd As FbCommand = CType(ObjDB.Connection.CreateCommand, FbCommand)
            cmd.Parameters.Add("@ID", ID)
            cmd.CommandText = strSql
            cmd.ExecuteNonQuery()
        End Using
        ' Assigning Nothing yields 0 for the Integer and the default Date for the date, the same
        ' values LipsiStixeiwn loads for NULL columns.
        ConfirmationProviderID = Nothing
        ConfirmationProviderName = Nothing
        ConfirmationProviderLastName = Nothing
        ConfirmationDate = Nothing
    End Sub

    ''' <summary>
    ''' Delete a treatment from a patient.
    ''' </summary>
    ''' <param name="PatientID">The patient id.</param>
    ''' <param name="TreatmentWork">The treatment work ID.</param>
    ''' <param name="ToothID">The id of the tooth.</param>
    Sub Delete(ByVal PatientID As String, _
        ByVal TreatmentWork As String, _
        ByVal ToothID As String)
        Dim strSQL As String

        ' The three values go into the SQL unquoted, so they must be numeric text; for example
        ' ("12", "7", "21") gives "... PatientID = 12 AND TreatmentWork = 7 AND ToothNumber = 21".
        ' Every matching row is deleted, whatever its ID.
        strSQL = String.Format("DELETE FROM PatientTreatment WHERE PatientID = {0} AND TreatmentWork = {1} AND ToothNumber = {2}", PatientID, TreatmentWork, ToothID)

        Try
            ObjDB.ExecuteSQL(strSQL, Nothing)
        Catch myException As Exception
            Throw myException
        End Try
    End Sub

    ''' <summary>
    ''' Change an alternate treatment recommendation to a normal recommendation for the patient
    ''' </summary>
    ''' <param name="PatientID">The patient's ID</param>
    ''' <param name="AlternateTreatDescription">The alternate treatment's description</param>
    Sub MoveAlternateTreatToRecommendedTreat(ByVal PatientID As String, _
        ByVal AlternateTreatDescription As String)
        Dim strSQL As String

        ' Every row of the patient carrying that description becomes a normal recommendation in a
        ' single statement.
        strSQL = "UPDATE PatientTreatment SET ALT_TREATMENT_DESCRIPTION = NULL WHERE PatientID = @PatientID AND ALT_TREATMENT_DESCRIPTION = @AlternateTreatDescription"

        Try
            Using cmd As FbCommand = CType(ObjDB.Connection.CreateCommand, FbCommand)
                cmd.Parameters.Add("@PatientID", PatientID)
                ' Nothing is replaced by an empty string; because an equality test never matches
                ' NULL, that call only affects rows stored with an empty description.
                cmd.Parameters.Add("@AlternateTreatDescription", If(AlternateTreatDescription, ""))
                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()
            End Using
        Catch myException As Exception
            Throw myException
        End Try
    End Sub


    '1007x153 ********************************************************************************
    'Epistrefei collection apo tous treatment pou exei o asthenis
    '1007x153 ********************************************************************************
    Public Function GetPatientTreatmentCollection(ByVal PatientID As String) As cPatientTreatmentCollection
        Dim myCollPatientTreatment As New cPatientTreatmentCollection

        ' The new collection takes this instance's database; none of this instance's other fields
        ' are used.
        myCollPatientTreatment.oDB = ObjDB
        myCollPatientTreatment.LoadPatientTreatmentsInCollection(PatientID)

        Return myCollPatientTreatment
    End Function

    'Gemizei ta stoixeia tou treatment sto object
    Public Sub LipsiStixeiwn(ByVal strID As String)
        Dim strSQL As String
        Dim ds As DataSet
        Dim row As DataRow
        ' The LEFT JOIN still returns the treatment when it is unconfirmed, with the provider
        ' columns NULL. strID is concatenated into the SQL, so it must be the numeric key.
        strSQL = "SELECT PATIENTTREATMENT.*, PROVIDERS.NAME AS PROVIDER_NAME, PROVIDERS.LAST_NAME AS PROVIDER_LAST_NAME FROM PATIENTTREATMENT LEFT JOIN PROVIDERS ON PATIENTTREATMENT.CONFIRMATION_PROVIDER_ID = PROVIDERS.ID WHERE PATIENTTREATMENT.ID = " & strID
        ds = New DataSet
        ds = ObjDB.GetDataSet(strSQL)
        ' The row is fetched before any field is assigned, so a missing ID throws here and leaves
        ' the instance unchanged.
        row = ds.Tables(0).Rows(0)
        ' String.Concat turns a DBNull column into an empty string instead of throwing.
        ID = String.Concat(row("ID"))
        ' Assigned without a null check, so the DateAdded column must hold a value.
        DateAdded = row("DateAdded")
        Notes = String.Concat(row("Notes"))
        Xrwma = String.Concat(row("Xrwma"))
        PatientID = String.Concat(row("PatientID"))
        Price = String.Concat(row("Price"))
        ToothNumber = String.Concat(row("ToothNumber"))
        ' The stored value goes through its text form into the enum; for example "3" becomes the
        ' member with value 3.
        TreatmentCategory = CType(String.Concat(row("TreatmentCategory")), modEnums.TreatmentCategory)
        TreatmentWork = String.Concat(row("TreatmentWork"))
        ' Each flag column is converted with CBool and must be non-NULL.
        AutoXrewsiAstheni = CBool(row("AutoXrewsi"))
        Panw = CBool(row("Panw"))
        Katw = CBool(row("Katw"))
        Aristera = CBool(row("Aristera"))
        Deksia = CBool(row("Deksia"))
        KentroA = CBool(row("KentroA"))
        KentroD = CBool(row("KentroD"))
        Afxenika = CBool(row("Afxenika"))
        Epifaneias = CBool(row("Epifaneias"))
        Vothriou = CBool(row("Vothriou"))
        GefyraApo = String.Concat(row("GEFYRAAPO"))
        GefyraEws = String.Concat(row("GefyraEws"))
        z_order = String.Concat(row("z_order"))

        PerioxiFragmou = CType(row("PERIOXI_FRAGMOU"), modEnums.PerioxiFragmou)
        ' Setting Photo with the deserialized image re-serializes it into a fresh mPhoto, so
        ' PhotoBLOB afterwards returns bytes from the re-encoded Bitmap, not the raw stored bytes.
        ' For NULL only imgPhoto is cleared.
        If row("Photo") Is DBNull.Value Then
            Photo = Nothing
        Else
            Photo = PhotoFromBLOB(row("Photo"))
        End If
        ' The NULL defaults here (0, Nothing) match what DeleteTreatmentConfirmation sets in
        ' memory.
        Me.ConfirmationProviderID = If(row("CONFIRMATION_PROVIDER_ID") Is DBNull.Value, 0, row("CONFIRMATION_PROVIDER_ID"))
        Me.ConfirmationDate = If(row("CONFIRMATION_DATE") Is DBNull.Value, Nothing, row("CONFIRMATION_DATE"))
        Me.ConfirmationProviderName = If(row("PROVIDER_NAME") Is DBNull.Value, Nothing, row("PROVIDER_NAME"))
        Me.ConfirmationProviderLastName = If(row("PROVIDER_LAST_NAME") Is DBNull.Value, Nothing, row("PROVIDER_LAST_NAME"))
        ' NULL maps back to Nothing so that a later Insert or Modify writes NULL again.
        If row("ALT_TREATMENT_DESCRIPTION") Is DBNull.Value Then
            AltTreatDescription = Nothing
        Else
            AltTreatDescription = CStr(row("ALT_TREATMENT_DESCRIPTION"))
        End If

    End Sub

    'Ypostrefei tin perigrafi ths ergasias gia ena ID stoixeiou
    Public Function GetPatientTreatmentWorkDescription(ByVal PatientTreatment As String, ByVal oDB As DataWrk.cData) As String

        Dim strSQL As String
        Dim dr As IDataReader
        Dim strTreatmentWork As String
        ' Works entirely through the oDB argument, not ObjDB: it reads the row's TreatmentWork key
        ' and asks cTreatmentWork for that work's description.
        Dim myTwork As New cTreatmentWork(oDB)

        Try
            strSQL = "SELECT TreatmentWork FROM PatientTreatment WHERE ID=" & PatientTreatment

            dr = oDB.GetDataReader(strSQL, Nothing)
            dr.Read()
            strTreatmentWork = String.Concat(dr("TreatmentWork"))
            dr.Close()

            Return myTwork.LipsiMonoDescription(strTreatmentWork)
        Catch myException As Exception
            Throw myException
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Function

    Public Function hasRelatedChargeInPatient(ByVal strPatientTreatmentID As String) As String
        Dim strSQL As String
        Dim dr As IDataReader

        ' Returns the ID of the first Charges row whose RelatedTreatmentID matches, as text, or
        ' "0" when there is none. The Finally block closes the reader after either Return.
        strSQL = "SELECT RelatedTreatmentID,HostID,ID FROM Charges WHERE RelatedTreatmentID=" & strPatientTreatmentID
        Try

            dr = ObjDB.GetDataReader(strSQL, Nothing)

            If dr.Read Then
                Return (String.Concat(dr("ID")))
            Else
                Return "0"
            End If
        Catch myException As Exception
            Throw myException
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Function

    Public Function hasRelatedTreatmentWorkInPatient(ByVal TreatmentWorkID As String) As cColAstheneis
        Dim strSQL As String
        Dim dr As IDataReader
        ' Slots 0 to 100 exist, but the loop below fills at most 100, so slot 100 always stays
        ' Nothing.
        Dim arrAstheneis(100) As String
        Dim strAsthenis As String

        strSQL = "SELECT DISTINCT PatientID FROM PatientTreatment WHERE TreatmentWork=" & TreatmentWorkID
        Try
            dr = ObjDB.GetDataReader(strSQL, Nothing)
            Dim count = 0
            ' The count limit caps the result at 100 patients; any further rows are left unread.
            While dr.Read And count < 100
                arrAstheneis(count) = CStr(dr("PatientID"))
                count = count + 1
            End While
            dr.Close()
            Dim myArrAstheneis As New cColAstheneis
            ' Slots are filled from 0 upward, so the first Nothing marks the end of the collected
            ' IDs.
            For Each strAsthenis In arrAstheneis
                If strAsthenis Is Nothing Then Exit For
                ' Each patient object gets this instance's database and loads its name for the
                ' given ID.
                Dim myAsthenis As New cAsthenis(oDB)
                myAsthenis.GetOnomaEponymo(strAsthenis)
                myArrAstheneis.Add(myAsthenis)
            Next
            Return myArrAstheneis
        Catch myException As Exception
            Throw myException
        Finally

        End Try
    End Function
#End Region


    Public Overrides Function ToString() As String
        ' Produces "ToothNumber date TreatmentWork", with the date in the current culture's short
        ' format.
        Return ToothNumber & " " & DateAdded.ToShortDateString() & " " & TreatmentWork
    End Function

    ''' <summary>
    ''' Insert a hidden tooth as a treatment work for a patient
    ''' </summary>
    ''' <param name="ToothID">The tooth ID</param>
    ''' <param name="AsthenisID">The patient's ID</param>
    ''' <param name="HiddenTeethHash">The patient's hidden teeth hash table</param>
    Function InsertHiddenTooth(ByVal ToothID As String, ByVal AsthenisID As String, ByRef HiddenTeethHash As Dictionary(Of String, cPatientTreatment)) As Boolean
        ' Returns True only when a row was inserted. The dictionary is read but not updated here,
        ' so the caller must add the tooth to it to block a second insert. The call reuses Me:
        ' Insert gives it a new ID, and fields not set below (Notes, flags, DateAdded, photo) keep
        ' whatever the instance already held.
        Dim ReturnBoolean As Boolean
        If Not HiddenTeethHash.ContainsKey(ToothID) Then
            Me.TreatmentCategory = modEnums.TreatmentCategory.XwrisKatigoria
            Me.TreatmentWork = "50"
            Me.ToothNumber = ToothID
            Me.PatientID = AsthenisID
            Me.Price = "0"
            Me.GefyraApo = "-1"
            Me.GefyraEws = "-1"
            Me.z_order = "0"
            Me.Insert()
            ReturnBoolean = True
        Else
            ReturnBoolean = False
        End If
        Return ReturnBoolean
    End Function

    ''' <summary>
    ''' Insert all the teeth of a newborn child for a patient
    ''' </summary>
    ''' <param name="AstheniID">The patient's ID</param>
    ''' <param name="HiddenTeethHash">The patient's hidden teeth hash table</param>
    ''' <param name="ToothCollection">The tooth collection</param>
    Sub InsertNeogiloFragmo(ByVal AstheniID As String, ByRef HiddenTeethHash As Dictionary(Of String, cPatientTreatment), ByRef ToothCollection As cToothCollection, ByVal ExcludeToothID As String)

        '======================================================================
        InsertHiddenTooth("16", AstheniID, HiddenTeethHash)
        ' The twelve IDs 16–18, 26–28, 36–38 and 46–48 each go through InsertHiddenTooth, which
        ' skips any already in the dictionary; the Boolean results are ignored.
        InsertHiddenTooth("17", AstheniID, HiddenTeethHash)
        InsertHiddenTooth("18", AstheniID, HiddenTeethHash)

        InsertHiddenTooth("26", AstheniID, HiddenTeethHash)
        InsertHiddenTooth("27", AstheniID, HiddenTeethHash)
        InsertHiddenTooth("28", AstheniID, HiddenTeethHash)

        InsertHiddenTooth("36", AstheniID, HiddenTeethHash)
        InsertHiddenTooth("37", AstheniID, HiddenTeethHash)
        InsertHiddenTooth("38", AstheniID, HiddenTeethHash)

        InsertHiddenTooth("46", AstheniID, HiddenTeethHash)
        InsertHiddenTooth("47", AstheniID, HiddenTeethHash)
        InsertHiddenTooth("48", AstheniID, HiddenTeethHash)
        '======================================================================

        'Νεογιλά
        '======================================================================
        For Each objTooth As cTooth In ToothCollection
            ' A tooth from the collection is inserted when cTooth.IsPrimary accepts its ID and it
            ' differs from GetNeogiloToothNumber(ExcludeToothID); ExcludeToothID must convert with
            ' CInt. These inserts do not consult the hidden-teeth dictionary.
            If cTooth.IsPrimary(CInt(objTooth.ToothID)) Then
                If cTooth.GetNeogiloToothNumber(CInt(ExcludeToothID)) <> CDbl(objTooth.ToothID) Then
                    Me.InsertPrimaryTooth(objTooth.ToothID, AstheniID)
                End If
            End If
        Next
        '======================================================================

    End Sub


    Sub InsertPrimaryTooth(ByVal ToothID As String, ByVal AsthenisID As String)

        'add primary toothwork
        Me.TreatmentWork = "51"
        Me.TreatmentCategory = modEnums.TreatmentCategory.XwrisKatigoria
        Me.ToothNumber = ToothID
        Me.PatientID = AsthenisID
        Me.Price = "0"
        Me.GefyraApo = "-1"
        Me.GefyraEws = "-1"
        Me.z_order = "0"
        ' Unlike InsertHiddenTooth, this clears DateAdded, so each primary tooth row stores the
        ' default Date value.
        Me.DateAdded = Nothing
        Me.Insert()


    End Sub

    ''' <summary>
    ''' Get the list of alternate treatment descriptions for the patient
    ''' </summary>
    ''' <returns>A list of alternate treatment descriptions for the patient</returns>
    Function GetAltTreatDescriptionsCollection() As List(Of String)
        ' Returns the patient's distinct non-NULL alternate descriptions in ascending order,
        ' except the one this instance carries, using PatientID and AltTreatDescription as
        ' currently set.
        Dim ReturnList As New List(Of String)
        Dim dr As IDataReader
        Using cmd As FbCommand = CType(ObjDB.Connection.CreateCommand, FbCommand)
            cmd.CommandText = "SELECT DISTINCT PATIENTTREATMENT.ALT_TREATMENT_DESCRIPTION FROM PATIENTTREATMENT WHERE PATIENTTREATMENT.PATIENTID = @PATIENTID AND PATIENTTREATMENT.ALT_TREATMENT_DESCRIPTION IS NOT NULL AND PATIENTTREATMENT.ALT_TREATMENT_DESCRIPTION <> @ALT_TREATMENT_DESCRIPTION ORDER BY PATIENTTREATMENT.ALT_TREATMENT_DESCRIPTION ASC"
            cmd.Parameters.Add("@PATIENTID", PatientID)
            ' In VB an empty string compares equal to Nothing, so both cases send the literal text
            ' "NULL"; every non-NULL description is then returned except one stored as that exact
            ' text.
            cmd.Parameters.Add("@ALT_TREATMENT_DESCRIPTION", CStr(IIf(AltTreatDescription = Nothing, "NULL", AltTreatDescription)))
            Try
                dr = cmd.ExecuteReader
                While dr.Read
                    ReturnList.Add(CStr(dr(0)))
                End While
            Catch ex As Exception
                Throw ex
            Finally
                ' The Finally block closes the reader whether reading succeeded or threw.
                If dr IsNot Nothing Then dr.Close()
            End Try
        End Using
        Return ReturnList
    End Function

End Class
