Imports DevExpress.XtraBars
Imports MainWrk
Imports MainWrk.modEnums

''' <summary>
''' A patient's images and documents (DOCUMENTS) and the photos of their treatments, as
''' thumbnails, newest first; all patients' when none is chosen. Files are added in the
''' background; a document opens in frmDocument, a treatment photo in its treatment.
''' </summary>
Public Class ctlImageScanAndBrowse
    Inherits DevExpress.XtraEditors.XtraUserControl
    Implements IEpilogiAstheni

    ''' <summary>
    ''' Passed to LoadObjectsInCollection as the item limit for one load.
    ''' </summary>
    Private Const MAX_ITEMS As Integer = 500

    ''' <summary>
    ''' The bar manager and its bar items are created against this container.
    ''' </summary>
    Private components As New System.ComponentModel.Container
    Friend WithEvents BarManager1 As New BarManager(components)
    Friend BarTools As New Bar(BarManager1)
    Friend WithEvents BarSelectedPatient As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarAddFiles As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarOpen As New BarButtonItem(BarManager1, "")
    Friend WithEvents BarRefresh As New BarButtonItem(BarManager1, "")
    Private barDockControlTop As New BarDockControl(BarManager1, BarDockStyle.Top)
    Friend WithEvents lvDocuments As New ListView
    Friend ImageListThumbs As New ImageList
    Friend ProgressBar1 As New ProgressBar
    ''' <summary>
    ''' There are two workers. One stores chosen files; the other reads the listed documents. Both
    ''' drive the same progress bar and share one ProgressChanged handler.
    ''' </summary>
    Friend WithEvents BackgroundWorkerFileAdd As New System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerLoad As New System.ComponentModel.BackgroundWorker

    Private m_EpilegmenosAsthenis As cAsthenis
    ''' <summary>
    ''' Set when a reload is asked for while a load is still running. The running load is cancelled,
    ''' and RunWorkerCompleted starts the new load once the worker is free.
    ''' </summary>
    Private mblnReloadPending As Boolean

    Public Sub New()
        MyBase.New()
        BarSelectedPatient.Caption = rm.GetString("PATIENTS")
        BarAddFiles.Caption = rm.GetString("SELECT_IMAGE")
        BarOpen.Caption = "..."
        BarRefresh.Caption = "↻"
        BarTools.DockStyle = BarDockStyle.Top
        BarTools.AddItems(New BarItem() {BarSelectedPatient, BarAddFiles, BarOpen, BarRefresh})
        ' The 96 by 96 size matches the size UpdateListItem scales thumbnails to.
        ImageListThumbs.ImageSize = New Size(96, 96)
        ImageListThumbs.ColorDepth = ColorDepth.Depth24Bit
        lvDocuments.LargeImageList = ImageListThumbs
        lvDocuments.View = View.LargeIcon
        lvDocuments.Dock = DockStyle.Fill
        lvDocuments.MultiSelect = False
        ProgressBar1.Dock = DockStyle.Bottom
        ProgressBar1.Height = 12
        ProgressBar1.Visible = False
        BackgroundWorkerFileAdd.WorkerReportsProgress = True
        BackgroundWorkerLoad.WorkerReportsProgress = True
        ' Only the load can be cancelled; an add always runs through every chosen file.
        BackgroundWorkerLoad.WorkerSupportsCancellation = True
        ' Controls dock from the last one added: the bar strip takes the top first, then the
        ' progress bar the bottom, and the list fills what is left.
        Me.Controls.Add(lvDocuments)
        Me.Controls.Add(ProgressBar1)
        Me.Controls.Add(barDockControlTop)
        BarManager1.Form = Me
        Me.Size = New Size(800, 500)
        Me.Dock = DockStyle.Fill
    End Sub

    ''' <summary>The patient whose documents are shown; Nothing shows every patient's.</summary>
    Default Public Property EpilegmenosAsthenis(ByVal intCaller As Source) As cAsthenis Implements IEpilogiAstheni.EpilegmenosAsthenis
        Get
            Return m_EpilegmenosAsthenis
        End Get
        Set(ByVal value As cAsthenis)
            ' intCaller is not used. Setting the patient updates the button caption and starts a
            ' reload right away.
            m_EpilegmenosAsthenis = value
            BarSelectedPatient.Caption = If(value Is Nothing, rm.GetString("PATIENTS"), Trim(value.Eponimo & " " & value.Onoma))
            LoadDocuments()
        End Set
    End Property

    Private ReadOnly Property PatientID() As Integer
        Get
            ' -1 stands for "no patient". It is the filter passed to LoadObjectsInCollection and
            ' the value UpdateListItem tests for the all-patients view.
            Return If(m_EpilegmenosAsthenis Is Nothing, -1, CInt(m_EpilegmenosAsthenis.ID))
        End Get
    End Property

#Region "Loading"

    ''' <summary>Reads the thumbnails again in the background.</summary>
    Public Sub LoadDocuments()
        Try
            ' A running load cannot be restarted. It is asked to stop, and the flag makes
            ' RunWorkerCompleted call this method again, so several quick calls end in one fresh
            ' load.
            If BackgroundWorkerLoad.IsBusy Then
                mblnReloadPending = True
                BackgroundWorkerLoad.CancelAsync()
                Exit Sub
            End If
            ' The list and the image list are emptied together, so image indexes start again from
            ' zero.
            lvDocuments.Items.Clear()
            ImageListThumbs.Images.Clear()
            Dim oColl As New cCollDocuments
            oColl.oDB = PubObjDB
            ' The collection is prepared on the UI thread and handed to the worker as its
            ' argument.
            oColl.LoadObjectsInCollection(MAX_ITEMS, PatientID)
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            BackgroundWorkerLoad.RunWorkerAsync(oColl)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub BackgroundWorkerLoad_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerLoad.DoWork
        ' LoadAllDocuments receives the worker and the event arguments, so it can report progress
        ' and see a cancel request. Any cDocument it reports as UserState reaches UpdateListItem
        ' on the UI thread.
        CType(e.Argument, cCollDocuments).LoadAllDocuments(BackgroundWorkerLoad, e)
    End Sub

    Private Sub BackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerLoad.ProgressChanged, BackgroundWorkerFileAdd.ProgressChanged
        ' The value is clamped because ProgressBar throws outside its 0–100 range; a report of 101
        ' shows as 100.
        ProgressBar1.Value = Math.Max(0, Math.Min(100, e.ProgressPercentage))
        ' This runs on the UI thread for both workers, which is where the ListView may be changed.
        Dim oDoc As cDocument = TryCast(e.UserState, cDocument)
        If oDoc IsNot Nothing Then UpdateListItem(oDoc)
    End Sub

    Private Sub BackgroundWorkerLoad_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerLoad.RunWorkerCompleted
        ProgressBar1.Visible = False
        ' An exception thrown in the worker arrives here as e.Error instead of being thrown.
        If e.Error IsNot Nothing Then PubObjErr.ShowBadError(e.Error, "")
        ' A reload asked for during the run starts only now, when IsBusy is false again.
        If mblnReloadPending Then
            mblnReloadPending = False
            LoadDocuments()
        End If
    End Sub

#End Region

#Region "List items"

    ''' <summary>
    ''' Matches by ID and by whether the entry is a treatment photo. A treatment with ID 7 is kept
    ''' apart from a document with ID 7, while Image and OTHER_DOCUMENT entries count as one kind.
    ''' </summary>
    Private Function FindItem(ByVal DocumentType As Document, ByVal ID As Integer) As ListViewItem
        For Each item As ListViewItem In lvDocuments.Items
            Dim oDoc As cDocument = CType(item.Tag, cDocument)
            If oDoc.ID = ID AndAlso (oDoc.DocumentType = Document.Treatment) = (DocumentType = Document.Treatment) Then Return item
        Next
        Return Nothing
    End Function

    ''' <summary>Shows a new or changed document; a document now of another patient leaves the list.</summary>
    Public Sub UpdateListItem(ByVal oDoc As cDocument)
        Dim item As ListViewItem = FindItem(oDoc.DocumentType, oDoc.ID)
        ' While one patient is shown (PatientID not -1), a document reported for another patient
        ' is removed if listed and never added. For example, with patient 12 on screen, a document
        ' of patient 30 drops out. The IDs are compared as text.
        If PatientID <> -1 AndAlso oDoc.RelatedPatient IsNot Nothing AndAlso CStr(oDoc.RelatedPatient.ID) <> CStr(PatientID) Then
            If item IsNot Nothing Then lvDocuments.Items.Remove(item)
            Exit Sub
        End If
        ' The thumbnail is built once per object: from the file bytes for an image, otherwise from
        ' the icon for its extension, then scaled to 96 by 96.
        If oDoc.ImageStoreSmallThumb Is Nothing Then
            Dim bmp As Image = If(oDoc.isImage AndAlso oDoc.DocumentBLOB IsNot Nothing, GenLib.modShared.byteArrayToImage(oDoc.DocumentBLOB), CType(getBitmapFromExtension(oDoc.FileExtension, True), Image))
            If bmp IsNot Nothing Then oDoc.ImageStoreSmallThumb = GenLib.modShared.GetScaledBitmap(CType(bmp, Bitmap), New Size(96, 96))
        End If
        ' New entries are inserted at the top of the list.
        If item Is Nothing Then
            item = New ListViewItem
            lvDocuments.Items.Insert(0, item)
        End If
        If oDoc.ImageStoreSmallThumb IsNot Nothing Then
            ' The item's ImageIndex is the position of the image just appended, which is Count -
            ' 1.
            ImageListThumbs.Images.Add(oDoc.ImageStoreSmallThumb)
            item.ImageIndex = ImageListThumbs.Images.Count - 1
        End If
        Dim patient As String = If(oDoc.RelatedPatient Is Nothing, "", Trim(oDoc.RelatedPatient.Eponimo & " " & oDoc.RelatedPatient.Onoma))
        ' The caption is the date, then the patient's surname and name (only when all patients are
        ' shown), then the file name on a second line when there is one.
        item.Text = oDoc.DateAdded.ToShortDateString & If(PatientID = -1 AndAlso patient <> "", " " & patient, "") & _
                    If(String.IsNullOrEmpty(oDoc.FileNameWithoutExtension), "", Environment.NewLine & oDoc.FileNameWithoutExtension)
        item.ToolTipText = oDoc.Notes
        ' The file bytes are not kept on the listed object. OpenSelectedItem reads the full
        ' document again by its ID.
        oDoc.DocumentBLOB = Nothing
        item.Tag = oDoc
    End Sub

    ''' <summary>Asks, deletes the document and takes it off the list; Yes when it was deleted.</summary>
    Public Function RemoveDocument(ByVal oDoc As cDocument) As DialogResult
        ' No is the default button, so pressing Enter does not delete.
        Dim answer As DialogResult = MessageBox.Show(rm.GetString("Q_DELETE"), rm.GetString("DELETE"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If answer = DialogResult.Yes Then
            oDoc.objDB = PubObjDB
            ' The entry leaves the list only after Delete returns. If Delete throws, the exception
            ' goes to the caller and the entry stays.
            oDoc.Delete()
            Dim item As ListViewItem = FindItem(oDoc.DocumentType, oDoc.ID)
            If item IsNot Nothing Then lvDocuments.Items.Remove(item)
        End If
        Return answer
    End Function

    ''' <summary>Takes off the list the photo of a treatment that was deleted.</summary>
    Public Sub RemoveItemFromPatientTreatID(ByVal PatientTreatmentID As Object)
        ' The ID arrives as Object and is converted with CInt before matching treatment entries.
        Dim item As ListViewItem = FindItem(Document.Treatment, CInt(PatientTreatmentID))
        If item IsNot Nothing Then lvDocuments.Items.Remove(item)
    End Sub

#End Region

#Region "Commands"

    Private Sub BarSelectedPatient_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarSelectedPatient.ItemClick
        ' The picker gets this control as ICaller. A patient set through the IEpilogiAstheni
        ' property reloads the list through the property's setter.
        Dim frmAs As New frmListAstheneisEpilogi
        frmAs.ICaller = Me
        frmAs.StartPosition = FormStartPosition.CenterScreen
        frmAs.ShowDialog()
    End Sub

    Private Sub BarRefresh_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarRefresh.ItemClick
        LoadDocuments()
    End Sub

    Private Sub BarAddFiles_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarAddFiles.ItemClick
        ' Only one add can run at a time; clicking again while files are being stored just beeps.
        If BackgroundWorkerFileAdd.IsBusy Then
            Beep()
            Exit Sub
        End If
        Using dlg As New OpenFileDialog
            dlg.Multiselect = True
            If dlg.ShowDialog(Me.FindForm) <> DialogResult.OK Then Exit Sub
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            ' The worker gets the array of file names, so it can still use them after the dialog
            ' is disposed at End Using.
            BackgroundWorkerFileAdd.RunWorkerAsync(dlg.FileNames)
        End Using
    End Sub

    ''' <summary>Stores each chosen file as a document of the patient on screen.</summary>
    Private Sub BackgroundWorkerFileAdd_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerFileAdd.DoWork
        ' Runs on a worker thread. Each file is read whole into memory, stored with Insert, and
        ' reported with its percentage so the UI thread can list it. An exception stops the loop:
        ' files already inserted stay, and the error is shown in RunWorkerCompleted.
        Dim files() As String = CType(e.Argument, String())
        Dim imageExtensions() As String = {".jpg", ".jpeg", ".png", ".bmp", ".gif", ".tif", ".tiff"}
        For i As Integer = 0 To files.Length - 1
            Dim fi As New IO.FileInfo(files(i))
            Dim oDoc As New cDocument
            oDoc.objDB = PubObjDB
            oDoc.DocumentBLOB = IO.File.ReadAllBytes(fi.FullName)
            oDoc.FileSize = fi.Length
            oDoc.FileExtension = fi.Extension
            oDoc.FileNameWithoutExtension = IO.Path.GetFileNameWithoutExtension(fi.Name)
            ' The extension test ignores case, so ".JPG" matches ".jpg". Any other extension is
            ' stored as OTHER_DOCUMENT.
            oDoc.isImage = Array.IndexOf(imageExtensions, fi.Extension.ToLowerInvariant) >= 0
            oDoc.DocumentType = If(oDoc.isImage, Document.Image, Document.OTHER_DOCUMENT)
            oDoc.DateAdded = Now
            If m_EpilegmenosAsthenis IsNot Nothing Then
                oDoc.RelatedPatient = m_EpilegmenosAsthenis
            Else
                oDoc.RelatedPatient.ID = "-1"
            End If
            oDoc.Insert()
            ' Progress is the share of files done. With 3 files the reports are 33, 67 and 100.
            BackgroundWorkerFileAdd.ReportProgress(CInt((i + 1) / files.Length * 100), oDoc)
        Next
    End Sub

    Private Sub BackgroundWorkerFileAdd_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerFileAdd.RunWorkerCompleted
        ProgressBar1.Visible = False
        If e.Error IsNot Nothing Then PubObjErr.ShowBadError(e.Error, "")
    End Sub

    Private Sub BarOpen_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarOpen.ItemClick
        OpenSelectedItem()
    End Sub

    Private Sub lvDocuments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDocuments.DoubleClick
        OpenSelectedItem()
    End Sub

    ''' <summary>A document opens in frmDocument, a treatment photo in its treatment.</summary>
    Private Sub OpenSelectedItem()
        Try
            ' With nothing selected, the method only beeps.
            If lvDocuments.SelectedItems.Count = 0 Then
                Beep()
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            Dim oDoc As cDocument = CType(lvDocuments.SelectedItems(0).Tag, cDocument)
            ' A treatment photo opens its treatment, loaded by the entry's ID. Any other entry is
            ' read again in full by ID, since the listed object no longer holds its bytes.
            If oDoc.DocumentType = Document.Treatment Then
                Dim oTreatment As New cPatientTreatment
                oTreatment.oDB = PubObjDB
                oTreatment.LipsiStixeiwn(CStr(oDoc.ID))
                Dim oFrm As New frmPatientTreatment2
                ' The treatment control is given this control as caller, marked as an existing
                ' record, filled from the loaded treatment, and then marked as saved.
                oFrm.CtlPatientTreatmentDetails1.CallerControl = Me
                oFrm.CtlPatientTreatmentDetails1.mobjPatientTreatment = oTreatment
                oFrm.CtlPatientTreatmentDetails1.NewRecord = False
                oFrm.CtlPatientTreatmentDetails1.FillFormWithObjPatientTreatmentData()
                oFrm.CtlPatientTreatmentDetails1.mblnDataSaved = True
                oFrm.StartPosition = FormStartPosition.CenterScreen
                oFrm.ShowDialog()
                ' ShowDialog does not dispose a modal form, so it is disposed here once it closes.
                oFrm.Dispose()
            Else
                Dim oFull As New cDocument
                oFull.objDB = PubObjDB
                ' LoadObjectWithData reads the full record, including what the listed object
                ' dropped.
                oFull.LoadObjectWithData(CStr(oDoc.ID))
                Dim frm As New frmDocument
                frm.oDoc = oFull
                frm.CallerControl = Me
                frm.InitControls()
                frm.FillFormWithObjectData()
                frm.DataSaved = True
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.ShowDialog()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' The wait cursor is reset even when opening fails.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region

End Class
