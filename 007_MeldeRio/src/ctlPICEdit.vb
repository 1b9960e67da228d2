Imports System.IO
Imports System.Collections.Specialized
Imports MainWrk
Imports Nini.Ini
Imports Nini.Config

Public Class ctlPicEdit
    Private WithEvents objTwain As Bridges.cTwain
    Public Enum MenuItemEnum
        Properties
        ShowFile
        Delete
        ExportFile
        Copy
    End Enum

    Public Function ScanWithTwain(ByVal sDeviceName As String, Optional ByVal ForceSelectSource As Boolean = False) As String

        Return objTwain.AcquireModal(sDeviceName, ForceSelectSource, PubObjNINI.Configs("Settings").GetBoolean("ShowAllTwainErrors", False))

    End Function
    Private Sub PopupMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupMenu.Popup
        'Enable or disable popup menu items depending on the clipboard contents
        BarPaste.Enabled = My.Computer.Clipboard.ContainsImage Or (My.Computer.Clipboard.ContainsFileDropList And Not AcceptOnlyImages)

        'Enable or disable a number of items depending on whether or not the picture box contains an image
        Dim ImageIsPresent As Boolean = (Not picDocument.Image Is Nothing)

        barCopy.Enabled = ImageIsPresent
        BarDelete.Enabled = ImageIsPresent
        BarExport.Enabled = ImageIsPresent
        BarShow.Enabled = ImageIsPresent
        ' Raised after the default Enabled states are set, so handlers can override them.
        RaiseEvent WillShowPopup()
    End Sub
    Private Sub BarManager_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarManager.ItemClick
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Items are matched by Name, so designer names must stay unique.
            Select Case e.Item.Name
                Case BarLoadFromFile.Name
                    'Fetch an image from file and paste it into the picturebox.
                    LoadImageFromFile()
                Case BarExport.Name
                    'Save an image from the picture box.
                    RaiseEvent PopupMenuItemClicked(MenuItemEnum.ExportFile)
                    ExportFile()
                Case BarPaste.Name
                    'Fetch an image from the clipboard and assign it to the picturebox.
                    DoPaste()
                Case BarDelete.Name
                    'Remove any image from the picture box.
                    picDocument.Image = Nothing
                    ' Removing the picture also clears the file, and BitmapDeleted fires before
                    ' BitmapChanged.
                    SelectedFile = Nothing
                    RaiseEvent BitmapDeleted()
                    RaiseEvent BitmapChanged(sender, e)
                    RaiseEvent PopupMenuItemClicked(MenuItemEnum.Delete)
                Case barCopy.Name
                    'Copy an image from the picturebox to the clipboard.
                    DoCopy()
                Case BarShow.Name
                    'Launch an external viewer application.
                    ShowFile()
                Case BarProperties.Name
                    'Default handler for the Properties item
                    RaiseEvent PopupMenuItemClicked(MenuItemEnum.Properties)
                Case BarScan.Name
                    Dim sDeviceName As String = PubObjNINI.Configs("Settings").GetString("popup-scan-device", "")
                    ' AcquireModal returns the device it used, and that name is stored back so the
                    ' next popup scan goes straight to the same scanner.
                    PubObjNINI.Configs("Settings").Set("popup-scan-device", objTwain.AcquireModal(sDeviceName, False, PubObjNINI.Configs("Settings").GetBoolean("ShowAllTwainErrors", False)))

                Case BarSelectScaner.Name
                    ' An empty name with ForceSelectSource makes the user pick a scanner; the pick
                    ' is remembered for BarScan.
                    PubObjNINI.Configs("Settings").Set("popup-scan-device", objTwain.AcquireModal("", True, PubObjNINI.Configs("Settings").GetBoolean("ShowAllTwainErrors", False)))

            End Select
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            ' The cursor is restored even when the action throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    Public Sub DoCopy()
        'Copy an image to the clipboard.
        Dim sc As StringCollection
        Dim oPreviewer As GenLib.cFilePreviewer
        Dim oFile As FileInfo

        RaiseEvent PopupMenuItemClicked(MenuItemEnum.Copy)
        ' This branches on the control's isImage, so oDocument is only needed when copying a
        ' non-image document.
        If isImage Then
            My.Computer.Clipboard.SetImage(picDocument.Image)
        Else
            oPreviewer = New GenLib.cFilePreviewer()
            ' A non-image document is written to a file under PubTmpPath, and that file's path
            ' goes on the clipboard.
            oFile = oPreviewer.DoFilePreview(PubTmpPath, oDocument.FileNameWithoutExtension, oDocument.FileExtension, oDocument.DocumentBLOB, True, True, False)

            sc = New StringCollection
            sc.Add(oFile.FullName)
            My.Computer.Clipboard.SetFileDropList(sc)
        End If
    End Sub


    Public Sub DoPaste()
        'Check to see if clipboard contains an image.
        If My.Computer.Clipboard.ContainsImage Then
            picDocument.Image = My.Computer.Clipboard.GetImage
            ' A pasted image has no file on disk, so any earlier file is cleared.
            SelectedFile = Nothing
            isImage = True
            'Generate a new instance of the cFileInfo class.
            Dim oFileInfoList As New List(Of cFileInfo)
            Dim oFileInfo As New cFileInfo
            ' This is the same Image object the picture box shows.
            oFileInfo.bmp = picDocument.Image
            oFileInfo.isImage = True
            oFileInfoList.Add(oFileInfo)
            'Assign the new image data to the InsertedFiles object
            RaiseEvent FilesAdded(oFileInfoList)
            RaiseEvent BitmapChanged(Me, New EventArgs)
        ElseIf My.Computer.Clipboard.ContainsFileDropList Then
            'Handle a filedroplist - rebuild the SelectedFileList object and reassign it
            InsertFilesFromDropList()
        End If
    End Sub

    Private Sub InsertFilesFromDropList()
        Dim FileInfoList As New List(Of cFileInfo)
        Dim sFileName As String
        For Each sFileName In My.Computer.Clipboard.GetFileDropList()
            ' Paths that no longer exist are skipped; if none remain, InsertFiles beeps.
            If My.Computer.FileSystem.FileExists(sFileName) Then
                'Add it to the list.
                Dim oFileInfo As New cFileInfo
                oFileInfo.File = New FileInfo(sFileName)
                FileInfoList.Add(oFileInfo)
            End If
        Next
        InsertFiles(FileInfoList)
    End Sub

    Public Sub InsertFilesFromStringArray(ByVal strFileArray() As String)
        Dim FileInfoList As New List(Of cFileInfo)
        For Each sFileName As String In strFileArray
            If My.Computer.FileSystem.FileExists(sFileName) Then
                'Add it to the list.
                Dim oFileInfo As New cFileInfo
                oFileInfo.File = New FileInfo(sFileName)
                FileInfoList.Add(oFileInfo)
            End If
        Next
        InsertFiles(FileInfoList)
    End Sub

    Public Sub ShowFile()
        Try
            RaiseEvent PopupMenuItemClicked(MenuItemEnum.ShowFile)
            Dim oPreviewer As New GenLib.cFilePreviewer
            ' Images are previewed from the displayed bitmap under a default title.
            If isImage Then
                oPreviewer.DoImagePreview(PubTmpPath, picDocument.Image, cDocument.GetFileTitle(Nothing), cDocument.GetFileExtension(Nothing), True, True, True)
            Else
                oPreviewer.DoFilePreview(PubTmpPath, cDocument.GetFileTitle(oDocument), cDocument.GetFileExtension(oDocument), oDocument.DocumentBLOB, True, True, True)
            End If


        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub


    Private Sub ExportFile()
        Try
            Dim ofDlg As New SaveFileDialog
            If Not oDocument Is Nothing Then
                ofDlg.FileName = oDocument.FileNameWithoutExtension + oDocument.FileExtension
            Else
                ' With no document, the default title gets the date and time appended, so repeated
                ' exports suggest different names.
                ofDlg.FileName = GenLib.modShared.AddDateAndTimeToString(cDocument.GetDefaultFileTitle) + cDocument.GetDefaultFileExtension
            End If
            ofDlg.Filter = rm.GetString("IMAGE_FILE_TYPE")
            If ofDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim oImageFormatter As New GenLib.cFilePreviewer
                If isImage Then
                    oImageFormatter.DoImagePreview(New DirectoryInfo(Path.GetDirectoryName(ofDlg.FileName)), picDocument.Image, Path.GetFileNameWithoutExtension(ofDlg.FileName), Path.GetExtension(ofDlg.FileName), False, False, False)
                Else
                    oImageFormatter.DoFilePreview(New DirectoryInfo(Path.GetDirectoryName(ofDlg.FileName)), Path.GetFileNameWithoutExtension(ofDlg.FileName), Path.GetExtension(ofDlg.FileName), oDocument.DocumentBLOB, False, False, False)
                End If

                oImageFormatter = Nothing
            End If
            ofDlg.Dispose()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Public Sub LoadImageFromFile()
        Dim ImageFile As FileInfo
        Dim ImageFiles As List(Of FileInfo) = SelectFiles(AcceptOnlyImages)
        ' An empty selection does nothing, without the beep that InsertFiles gives.
        If ImageFiles.Count = 0 Then
            'Nothing to do
        Else
            Dim FileList As New List(Of cFileInfo)
            For Each ImageFile In ImageFiles
                Dim oFileInfo As New cFileInfo
                oFileInfo.File = ImageFile
                FileList.Add(oFileInfo)
            Next
            InsertFiles(FileList)
        End If
    End Sub

    Private Sub InsertFiles(ByVal FileList As List(Of cFileInfo))
        ' An empty list only beeps: nothing is displayed and no events are raised.
        If FileList.Count = 0 Then
            Beep()
        Else
            'Current logic assumes only a single file will be inserted
            'Therefore the SelectedFileList object should only have one file in it.
            'Display it in the control and unhide if necessary
            Dim oFileInfo As New cFileInfo
            Dim newBitmap As Bitmap
            ' Only the first file is displayed, but FilesAdded still receives the whole list.
            oFileInfo = FileList.Item(0)
            If IsValidImage(oFileInfo.File) Then
                ' Bitmap.FromFile keeps the file locked while the bitmap is in use.
                newBitmap = Bitmap.FromFile(oFileInfo.File.FullName)
                isImage = True
            Else
                ' Non-image files show an icon chosen by extension, and isImage False makes
                ' ShowFile and ExportFile read oDocument.DocumentBLOB instead.
                newBitmap = getBitmapFromExtension(oFileInfo.File.Extension, True)
                isImage = False
            End If
            oFileInfo.isImage = isImage
            oFileInfo.bmp = newBitmap
            SelectedFile = oFileInfo.File
            picDocument.Image = newBitmap
            RaiseEvent FilesAdded(FileList)
            ' Here sender and e are Nothing, so BitmapChanged handlers must allow for that.
            RaiseEvent BitmapChanged(Nothing, Nothing)
        End If
    End Sub
    Public Property SelectedFile() As FileInfo
    ''' <summary>
    ''' Defaults to True until a non-image file is inserted.
    ''' </summary>
    Public Property isImage As Boolean = True
    Public Event FilesAdded(ByVal NewFileInfo As List(Of cFileInfo))
    Public Event BitmapDeleted()
    Public Event BitmapChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event PopupMenuItemClicked(ByVal MenuItem As MenuItemEnum)
    Public Event WillShowPopup()


    ''' <summary>
    ''' gets/sets Value indicating whether the control should accept only bitmaps or files of any kind.
    ''' </summary>
    ''' <value>
    ''' True - only bitmaps should be accepted
    ''' False - any files should be accepted
    ''' </value>
    ''' <returns>
    ''' </returns>
    ''' <remarks></remarks>
    Public Property AcceptOnlyImages As Boolean = False


    Public oDocument As cDocument
    Private Sub objTwain_TwainImageAcquired(ByVal sender As Object, ByVal e As System.EventArgs, ByVal CurrentImage As System.Drawing.Image) Handles objTwain.TwainImageAcquired
        If CurrentImage Is Nothing Then
            Exit Sub
        Else
            picDocument.Image = CurrentImage
            isImage = True
            SelectedFile = Nothing
            Dim oFileInfo As New cFileInfo
            ' The scanned image is copied, so the stored bitmap does not share the instance shown
            ' in the picture box.
            oFileInfo.bmp = New Bitmap(CType(CurrentImage, Bitmap))
            oFileInfo.isImage = True
            Dim oFileInfoList As New List(Of cFileInfo)
            oFileInfoList.Add(oFileInfo)

            RaiseEvent FilesAdded(oFileInfoList)
            RaiseEvent BitmapChanged(sender, e)

        End If
    End Sub

    ''' <summary>
    ''' Returns a JPEG ByteArray, or a null if the control contains no image
    ''' </summary>
    ''' <returns>JPEG Byte Array, or Nothing if no image is present</returns>
    Public Function GetImageByteArray() As Byte()
        If Not (picDocument.Image Is Nothing) Then
            ' Any displayed picture is returned re-encoded as JPEG; for a non-image file that is
            ' the icon bitmap.
            Return DevExpress.XtraEditors.Controls.ByteImageConverter.ToByteArray(picDocument.Image, System.Drawing.Imaging.ImageFormat.Jpeg)
        Else
            Return Nothing
        End If
    End Function
    Private Sub picDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDocument.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Clicking an empty box loads a file; clicking one with a picture opens the viewer.
            If picDocument.Image Is Nothing Then
                'Fetch an image from file and paste it into the picturebox.
                LoadImageFromFile()
            Else
                'Show an image from file
                ShowFile()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub ctlPicEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' In the designer, skip the settings and scanner setup.
        If DesignMode Then
            Exit Sub
        Else
            Dim oForm As Form = Me.FindForm
            If oForm Is Nothing Then Exit Sub

            Dim oMDIParent As Form = oForm.MdiParent

            ' If the form is not an MDI child, its own form becomes the owner window for the
            ' scanner dialogs.
            If oMDIParent Is Nothing Then oMDIParent = Me.FindForm

            ' objTwain is created only here, so ScanWithTwain and the Scan menu items need the
            ' control to have loaded on a form first.
            objTwain = New Bridges.cTwain(PubAppName, oMDIParent)
        End If

    End Sub

End Class
