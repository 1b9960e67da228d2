Option Explicit On

Imports DataWrk

Public Class cDocument

    Public ID As Integer
    Public RelatedPatient As New cAsthenis(objDB)
    Public RelatedPatientTreatment As New cPatientTreatment
    Public DocumentType As Document
    Public DateAdded As Date = Now
    Public Notes As String = ""

    Public DocumentBLOB As Byte()
    Public ImageStoreOriginal As Image
    Public ImageStoreLargeThumb As Image
    Public ImageStoreSmallThumb As Image
    ''' <summary>
    ''' FileSize is filled only by LoadObjectFromRow from the computed DOCUMENT_BLOB_SIZE column;
    ''' Insert and Update don't write it.
    ''' </summary>
    Public FileSize As Long

    Public FileNameWithoutExtension As String

    Public FileExtension As String

    Public isImage As Boolean

    Public objDB As cData

    ''' <summary>
    ''' The query asks for ID -1 so that the adapter gets the table's columns and no rows. A new
    ''' typed row is built and sent as an insert by UpdateDataset. Its ID comes from objDB.GetNewID
    ''' and is copied back into Me.ID afterwards.
    ''' </summary>
    Public Sub Insert()
        Dim strSQL As String = "SELECT * FROM Documents WHERE ID=-1"

        Dim da As IDataAdapter = objDB.GetDataAdapter(strSQL)

        da.TableMappings.Add("Table", "Documents")

        Dim ds As New dsDocuments
        Dim dr As dsDocuments.DocumentsRow
        dr = ds.Documents.NewDocumentsRow

        With dr
            .ID = objDB.GetNewID
            .Notes = Me.Notes
            .DocumentType = DocumentType
            .PatientID = RelatedPatient.ID
            .DateAdded = DateAdded
            .DocumentBLOB = DocumentBLOB
            .FileNameWithoutExtension = FileNameWithoutExtension
            .FileExtension = FileExtension
            ' isImage is stored as a Short: 1 for True, 0 for False.
            .isImage = If(isImage, 1S, 0S)
        End With

        ds.Documents.Rows.Add(dr)

        objDB.DBFace.UpdateDataset(ds, da)
        Me.ID = dr.ID

        dr = Nothing
        da = Nothing

        ds.Dispose()
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Loads the single row with the current ID, overwrites every column except ID and saves it
    ''' through UpdateDataset; ds.Documents(0) throws if no row has this ID.
    ''' </summary>
    Public Sub Update()

        Dim strSQL As String = "SELECT * FROM Documents WHERE ID=" & Me.ID

        Dim da As IDataAdapter = objDB.GetDataAdapter(strSQL)
        da.TableMappings.Add("Table", "Documents")
        Dim ds As New dsDocuments
        da.Fill(ds)
        Dim dr As dsDocuments.DocumentsRow
        dr = ds.Documents(0)

        With dr
            .Notes = Me.Notes
            .DocumentType = Me.DocumentType
            .PatientID = Me.RelatedPatient.ID
            .DocumentBLOB = Me.DocumentBLOB
            .DateAdded = Me.DateAdded
            .FileNameWithoutExtension = Me.FileNameWithoutExtension
            .FileExtension = Me.FileExtension
            .isImage = If(Me.isImage, 1S, 0S)
        End With


        objDB.DBFace.UpdateDataset(ds, da)

    End Sub

    ''' <summary>
    ''' Copies a typed row into the fields. A null blob becomes Nothing, Notes is trimmed, and the
    ''' patient's Onoma and Eponimo are set only when the row holds non-null values for them. Other
    ''' patient fields are left as they were.
    ''' </summary>
    Public Sub LoadObjectFromRow(ByVal row As dsDocuments.DocumentsRow)
        Dim drDocument As dsDocuments.DocumentsRow

        drDocument = row


        ID = drDocument.ID
        Notes = drDocument.Notes.Trim
        DocumentType = drDocument.DocumentType
        RelatedPatient.ID = drDocument.PatientID
        DateAdded = drDocument.DateAdded
        If drDocument.IsDocumentBLOBNull Then
            DocumentBLOB = Nothing
        Else
            DocumentBLOB = drDocument.DocumentBLOB
        End If
        FileSize = drDocument.DOCUMENT_BLOB_SIZE
        FileNameWithoutExtension = drDocument.FileNameWithoutExtension
        FileExtension = drDocument.FileExtension
        isImage = drDocument.isImage
        If Not drDocument.IsOnomaNull Then
            RelatedPatient.Onoma = drDocument.Onoma
        End If

        If Not drDocument.IsEponimoNull Then
            RelatedPatient.Eponimo = drDocument.Eponimo
        End If

    End Sub

    Public Sub Delete()

        Dim strSQL As String = "DELETE FROM Documents WHERE ID = " & Me.ID

        Try
            objDB.ExecuteSQL(strSQL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reads one document by ID, with its blob size computed by OCTET_LENGTH and COALESCE giving 0
    ''' for a null blob. Returns False and leaves the fields unchanged when no row matches;
    ''' otherwise it loads the first row through LoadObjectFromRow and returns True.
    ''' </summary>
    Public Function LoadObjectWithData(ByVal strID As String) As Boolean


        Dim strSQL As String

        strSQL = String.Format("SELECT DOCUMENTS.ID, DOCUMENTS.DATEADDED, " + _
                                                    "DOCUMENTS.DOCUMENTTYPE, " + _
                                                    "DOCUMENTS.FILEEXTENSION, " + _
                                                    "DOCUMENTS.FILENAMEWITHOUTEXTENSION, " + _
                                                    "DOCUMENTS.ISIMAGE, " + _
                                                    " DOCUMENTS.DOCUMENTBLOB, " + _
                                                    " COALESCE(OCTET_LENGTH(DOCUMENTS.DOCUMENTBLOB),0) AS DOCUMENT_BLOB_SIZE, " + _
                                                    " DOCUMENTS.NOTES, " + _
                                                    "DOCUMENTS.PATIENTID " + _
                                                    " FROM DOCUMENTS WHERE ID = {0}", strID)

        Dim ds As New dsDocuments

        objDB.FillDataset(strSQL, ds, ds.Documents.TableName, True)

        If ds.Documents.Rows.Count <= 0 Then
            LoadObjectWithData = False
            Exit Function
        Else

            With ds.Documents(0)

                LoadObjectFromRow(ds.Documents(0))

            End With
            LoadObjectWithData = True
        End If
    End Function

    ''' <summary>
    ''' Builds a separate Treatment document from a patient treatment, taking its ID, date, notes,
    ''' patient ID and database object; the instance this is called on is neither read nor changed.
    ''' </summary>
    Public Function GetDocumentFromPatientTreatment(ByVal PatTreat As cPatientTreatment) As cDocument
        Dim cDoc As New cDocument

        cDoc.objDB = PatTreat.oDB
        cDoc.DateAdded = PatTreat.DateAdded
        cDoc.DocumentType = Document.Treatment
        cDoc.ID = PatTreat.ID
        cDoc.Notes = PatTreat.Notes
        cDoc.RelatedPatient.ID = PatTreat.PatientID

        Return cDoc
    End Function

    ''' <summary>
    ''' Treatment reuses the IMAGE text with "*" appended, and any type not listed falls back to the
    ''' FILE text.
    ''' </summary>
    Public Function GetDocumentTypeString(ByRef rm As System.Resources.ResourceManager) As String
        Select Case Me.DocumentType
            Case Document.Image
                Return rm.GetString("IMAGE")
            Case Document.Treatment
                Return rm.GetString("IMAGE") + "*"
            Case Document.XRay
                Return rm.GetString("XRAY")
            Case Document.TreatmentPlan
                Return rm.GetString("TREATMENT_PLAN")
            Case Else
                Return rm.GetString("FILE")
        End Select
    End Function

    'Gets the filename of the document if it exists
    'otherwise gets the standard file name and gives the
    'standard file name used by the documents table
    Shared Function GetFileName(ByRef Doc As cDocument) As String
        ' For example, a name of "scan" with extension ".png" gives "scan.png", while a blank name
        ' gives "image.jpg"; the extension itself is not checked, so a null extension returns just
        ' the name.
        If Not Doc Is Nothing Then
            If Not Doc.FileNameWithoutExtension Is Nothing Then
                If Doc.FileNameWithoutExtension.Trim <> "" Then
                    Return Doc.FileNameWithoutExtension & Doc.FileExtension
                End If
            End If
        End If

        Return (cDocument.GetDefaultFileTitle & cDocument.GetDefaultFileExtension)
    End Function

    'Gets the file title of the document if it exists
    'otherwise gets the standard file name and gives the
    'standard file title used by the documents table
    Shared Function GetFileTitle(ByRef Doc As cDocument) As String
        ' Splits the result of GetFileName, e.g. "image.jpg" gives "image".
        Return System.IO.Path.GetFileNameWithoutExtension(GetFileName(Doc))
    End Function

    'Gets the file extension of the document if it exists
    'otherwise gets the standard file name and gives the
    'standard file extension used by the documents table
    Shared Function GetFileExtension(ByRef Doc As cDocument) As String
        ' Splits the result of GetFileName, e.g. "scan.png" gives ".png".
        Return System.IO.Path.GetExtension(GetFileName(Doc))

    End Function

    'Gets the default file title used by the documents table
    Shared Function GetDefaultFileTitle() As String
        Return "image"
    End Function

    'Gets the default file extension used by the documents table
    Shared Function GetDefaultFileExtension() As String
        Return ".jpg"
    End Function

    'Gets the related patient's id or "-1" if there is no patient
    'with this id
    Shared Function GetRelatedPatientID(ByVal Asthenis As cAsthenis) As String
        ' No lookup is made: "-1" comes only from a null patient or an ID that is blank after
        ' trimming, and any other ID is returned untrimmed.
        If Asthenis Is Nothing Then
            Return "-1"
        Else
            If Asthenis.ID.Trim = "" Then
                Return "-1"
            Else
                Return Asthenis.ID
            End If
        End If
    End Function
End Class
