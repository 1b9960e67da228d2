''' <summary>
''' Keeps cDocument objects in a CollectionBase list, loads them from the Documents table through
''' the cData set with oDB, and builds thumbnails on a BackgroundWorker. The filtered
''' LoadObjectsInCollection stores SelectedItems and PatientID, and LoadAllDocuments reuses them to
''' load a matching cPatientTreatmentCollection. LoadAllDocuments hands each finished cDocument to
''' ReportProgress, then clears both lists, so the collection ends empty.
''' </summary>
Public Class cCollDocuments
    Inherits CollectionBase
    ''' <summary>
    ''' Written by the filtered load and read again by LoadAllDocuments; both stay 0 until that load
    ''' runs.
    ''' </summary>
    Public SelectedItems As Integer
    Public PatientID As Integer
#Region " Members "
    Private ObjDB As DataWrk.cData
#End Region
#Region " Methods "
    Public Sub Add(ByVal obj As cDocument)
        List.Add(obj)
    End Sub
    Default Public Property Item(ByVal iIndex As Integer) As cDocument
        Get
            Return CType(List(iIndex), cDocument)
        End Get
        Set(ByVal Value As cDocument)
            List(iIndex) = Value
        End Set
    End Property
    Public Property oDB() As DataWrk.cData
        Get
            Return ObjDB
        End Get
        Set(ByVal newValue As DataWrk.cData)
            ObjDB = newValue
        End Set
    End Property
    ''' <summary>
    ''' The untyped result is merged into the typed Documents table so rows can be read as
    ''' DocumentsRow. Every cDocument receives this collection's oDB.
    ''' </summary>
    Public Sub LoadObjectsInCollection()
        List.Clear()
        Dim sSQL As String = "SELECT * FROM Documents"
        Dim oDocsTempDS As New dsDocuments
        Dim ds As DataSet
        ds = ObjDB.GetDataSet(sSQL)

        oDocsTempDS.Documents.Merge(ds.Tables(0))

        For Each oRow As dsDocuments.DocumentsRow In oDocsTempDS.Documents
            Dim obj As New cDocument
            With oRow
                obj.LoadObjectFromRow(oRow)
            End With
            obj.objDB = Me.oDB
            Add(obj)
        Next

    End Sub

    ''' <summary>
    ''' PatientID -1 leaves out the WHERE clause, so documents for every PATIENTID load, newest
    ''' first.
    ''' </summary>
    Public Sub LoadObjectsInCollection(ByVal items As Integer, ByVal PatientID As Integer)
        List.Clear()
        Me.SelectedItems = items
        Me.PatientID = PatientID
        Dim oDocsTempDS As dsDocuments

        Dim clause As String = ObjDB.DBFace.GetClause(DataWrk.IDBFace.CLAUSE.TOP)
        Dim WhereClause As String = ""
        If Not PatientID = -1 Then
            WhereClause = String.Format("WHERE DOCUMENTS.PATIENTID = {0}", PatientID)
        End If
        ' {1} is the keyword from GetClause and {0} is the items count, so the keyword comes
        ' before the number. The blob is selected only when ISIMAGE is 1, yet DOCUMENT_BLOB_SIZE
        ' still gives every row's byte length, or 0 when the blob is null.
        Dim sSQL As String = String.Format("SELECT {1} {0} DOCUMENTS.ID, DOCUMENTS.DATEADDED, DOCUMENTS.DOCUMENTTYPE, " & _
            "DOCUMENTS.FILEEXTENSION, DOCUMENTS.FILENAMEWITHOUTEXTENSION, DOCUMENTS.ISIMAGE, " & _
            " CASE DOCUMENTS.ISIMAGE WHEN 1 THEN DOCUMENTS.DOCUMENTBLOB ELSE NULL END AS DOCUMENTBLOB, " & _
            " COALESCE(OCTET_LENGTH(DOCUMENTS.DOCUMENTBLOB),0) AS DOCUMENT_BLOB_SIZE, " & _
            "DOCUMENTS.NOTES, DOCUMENTS.PATIENTID, " & _
            "ASTHENEIS.ONOMA, ASTHENEIS.EPONIMO " & _
            "FROM DOCUMENTS " & _
            " LEFT JOIN ASTHENEIS ON DOCUMENTS.PATIENTID=ASTHENEIS.ID " & _
            "{2} ORDER BY DATEADDED DESC ", items, clause, WhereClause)

        oDocsTempDS = New dsDocuments
        ObjDB.FillDataset(sSQL, oDocsTempDS, oDocsTempDS.Documents.TableName, True)
        For Each oRow As dsDocuments.DocumentsRow In oDocsTempDS.Documents
            Dim obj As New cDocument
            With oRow
                obj.LoadObjectFromRow(oRow)
            End With
            obj.objDB = Me.oDB
            Add(obj)
        Next

    End Sub
    ''' <summary>
    ''' Runs inside DoWork. Progress counts both lists: with 3 documents and 2 photos, the second
    ''' item reports CInt(2 / 5 * 100) = 40.
    ''' </summary>
    Public Sub LoadAllDocuments(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        'This code is written to be executed in a different thread so as not to block the UI thread
        Dim obj As cDocument
        Dim i, iProg As Integer
        Dim ImageBmp As System.Drawing.Bitmap
        Dim PhotoObj As cPatientTreatment
        Dim AstheniPhotosCollection As New cPatientTreatmentCollection
        'load all images in Collection
        AstheniPhotosCollection.oDB = Me.oDB
        AstheniPhotosCollection.LoadPatientTreatmentsInCollection(Me.SelectedItems, Me.PatientID)

        For Each obj In List
            ' Cancellation is checked before each item; setting e.Cancel and exiting stops all
            ' further ReportProgress calls.
            If worker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            ' Images are decoded from their bytes and scaled into 500x500. Other files get an icon
            ' for their extension, drawn at five times its size into a 500x500 area.
            If obj.isImage Then
                ImageBmp = CType(GenLib.modShared.byteArrayToImage(obj.DocumentBLOB), System.Drawing.Bitmap)
                obj.ImageStoreLargeThumb = GenLib.modShared.GetScaledBitmap(ImageBmp, New System.Drawing.Size(500, 500))
            Else
                ImageBmp = getBitmapFromExtension(obj.FileExtension, True)
                obj.ImageStoreLargeThumb = GenLib.modShared.GetCenteredImage(ImageBmp, New System.Drawing.Rectangle(0, 0, 500, 500), New System.Drawing.Rectangle(0, 0, ImageBmp.Width * 5, ImageBmp.Height * 5), System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic, System.Drawing.GraphicsUnit.Pixel, 0, 0)
            End If
            obj.ImageStoreSmallThumb = GenLib.modShared.GetScaledBitmap(ImageBmp, New System.Drawing.Size(48, 48))
            ' The raw bytes are dropped once both thumbnails exist, so the object passed to
            ' ReportProgress no longer carries them.
            obj.DocumentBLOB = Nothing
            System.Threading.Thread.Sleep(10)
            i += 1
            iProg = CInt(i / (List.Count + AstheniPhotosCollection.Count) * 100)
            worker.ReportProgress(iProg, obj)
            obj = Nothing
            ImageBmp.Dispose()
            ImageBmp = Nothing
        Next
        For Each PhotoObj In AstheniPhotosCollection
            obj = New cDocument
            obj = obj.GetDocumentFromPatientTreatment(PhotoObj)
            i += 1
            If worker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            ImageBmp = CType(PhotoObj.PhotoFromBLOB(PhotoObj.PhotoByteArray), System.Drawing.Bitmap)
            obj.ImageStoreLargeThumb = GenLib.modShared.GetScaledBitmap(ImageBmp, New System.Drawing.Size(500, 500))
            obj.ImageStoreSmallThumb = GenLib.modShared.GetScaledBitmap(ImageBmp, New System.Drawing.Size(48, 48))
            obj.RelatedPatientTreatment = PhotoObj
            obj.RelatedPatient.Onoma = PhotoObj.AstheniOnoma
            obj.RelatedPatient.Eponimo = PhotoObj.AstheniEponimo
            ' Read before ClearAllPhotoData, which comes next and clears the photo data this
            ' length is taken from.
            obj.FileSize = PhotoObj.PhotoBLOB.Length
            PhotoObj.ClearAllPhotoData()
            System.Threading.Thread.Sleep(10)
            iProg = CInt(i / (List.Count + AstheniPhotosCollection.Count) * 100)
            worker.ReportProgress(iProg, obj)
            obj = Nothing
            ImageBmp.Dispose()
            ImageBmp = Nothing
        Next
        ' Both lists are emptied and GetTotalMemory(True) forces a collection, so the thumbnails
        ' live on only in the objects already reported.
        List.Clear()
        AstheniPhotosCollection.Clear()
        System.GC.GetTotalMemory(True)
    End Sub
#End Region
End Class
