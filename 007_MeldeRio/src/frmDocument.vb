' Edits one cDocument held in oDoc. FillFormWithObjectData copies the record into the editors, and
' the user can change the picture or file, the title, extension, notes, date and linked patient.
' btnSave then validates, copies the editors back with FillObjectWithData, calls oDoc.Update and
' asks CallerControl to refresh its list entry before closing. Every edit runs _DataChanged_,
' which clears DataSaved and enables Save, and FormClosing asks the user before closing while
' DataSaved is False. The patient is chosen in frmListAstheneis, which gets this form as ICaller
' and returns the choice through EpilegmenosAsthenis.
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports System.IO
Imports Microsoft.Win32
Imports MainWrk
Imports GenLib

Public Class frmDocument
    Implements MainWrk.IEpilogiAstheni

    Private mblnNewRecord As Boolean
    ''' <summary>
    ''' Starts True. Writing this field directly skips the Save/Delete button updates that the
    ''' DataSaved setter makes.
    ''' </summary>
    Public mblnDataSaved As Boolean = True
    Private m_EpilegmenosAsthenis As cAsthenis
    Private m_CallerControl As ctlImageScanAndBrowse
    Public oDoc As cDocument

    ''' <summary>
    ''' The intCaller index is ignored, and callers in this form pass 0. The setter changes
    ''' txtOnomateponimo.Text, which fires TextChanged, so any assignment marks the form unsaved. A
    ''' non-null patient also enables Save; Nothing only shows the prompt text.
    ''' </summary>
    Public Property EpilegmenosAsthenis(ByVal intCaller As MainWrk.modEnums.Source) As cAsthenis _
        Implements IEpilogiAstheni.EpilegmenosAsthenis
        Get
            Return m_EpilegmenosAsthenis
        End Get
        Set(ByVal Value As cAsthenis)
            m_EpilegmenosAsthenis = Value
            Try
                If Not (Value Is Nothing) Then
                    txtOnomateponimo.Text = m_EpilegmenosAsthenis.Onoma & " " & m_EpilegmenosAsthenis.Eponimo
                    btnSave.Enabled = True
                Else
                    txtOnomateponimo.Text = rm.GetString("CLICK_HERE_SELECT_PATIENT")
                End If
            Catch ex As Exception
                PubObjErr.ShowBadError(ex)
            End Try
        End Set
    End Property
    Public Sub SetImage(ByVal bmp As Image)
        Me.CtlPicEdit1.picDocument.Image = bmp
    End Sub

    Private Sub txtOnomateponimo_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOnomateponimo.ButtonPressed
        If e.Button.Kind = ButtonPredefines.Delete Then
            ' The editor's Delete button unlinks the patient. The setter then shows the selection
            ' prompt in place of the name.
            Me.EpilegmenosAsthenis(0) = Nothing
        End If
    End Sub

    Private Sub txtOnomateponimo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtOnomateponimo.MouseClick
        Try
            ' A hit test on the view info means only a click on the editor's button opens the
            ' patient list; a click in the text area does nothing.
            Dim ThisEditor As DevExpress.XtraEditors.ButtonEdit = _
                         TryCast(sender, DevExpress.XtraEditors.ButtonEdit)
            Dim thisInfo As ButtonEditViewInfo = _
                 TryCast(ThisEditor.GetViewInfo,  _
                          DevExpress.XtraEditors.ViewInfo.ButtonEditViewInfo)
            Dim hitInfo As EditHitInfo = thisInfo.CalcHitInfo(New [Point](e.X, e.Y))
            ' Check whether an end-user clicked the specific button.
            If hitInfo.HitTest = EditHitTest.Button Then
                Cursor.Current = Cursors.WaitCursor
                Dim frmListAsth As New frmListAstheneis
                ' The list form uses ICaller to write the chosen patient back into
                ' EpilegmenosAsthenis of this form.
                frmListAsth.ICaller = Me
                frmListAsth.StartPosition = FormStartPosition.CenterScreen
                frmListAsth.CtlListAstheneis1.InitControl(MainWrk.modEnums.ListType.Asthenis)
                frmListAsth.ShowDialog()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' True disables Save and enables Delete. False enables Save but leaves Delete as it was.
    ''' </summary>
    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal value As Boolean)
            mblnDataSaved = value
            If value = True Then
                Me.btnSave.Enabled = False
                Me.btnDelete.Enabled = True
            Else
                Me.btnSave.Enabled = True
            End If
        End Set
    End Property

    Public Property CallerControl() As ctlImageScanAndBrowse
        Get
            Return m_CallerControl
        End Get
        Set(ByVal Value As ctlImageScanAndBrowse)
            m_CallerControl = Value
        End Set
    End Property

    ''' <summary>
    ''' One handler serves every editor, so any text, date or bitmap change marks the record
    ''' unsaved.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
             txtSimioseis.TextChanged, _
             txtOnomateponimo.TextChanged, _
             txtFileTitle.TextChanged, _
             txtFileExtension.TextChanged, _
             dtDateAdded.DateTimeChanged, _
             CtlPicEdit1.BitmapChanged

        Me.DataSaved = False
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            ' The order matters. The fields are validated first, then the editors are copied into
            ' oDoc, then the record is saved, and only then is the list notified.
            If ValidateFields() = GenLib.modEnums.Validation.NO_ERRORS Then
                Cursor.Current = Cursors.WaitCursor
                FillObjectWithData()
                oDoc.Update()
                ' DataSaved is set before Close so FormClosing does not ask the save question
                ' again.
                Me.DataSaved = True
                'Notify parent to reflect changes in the ListView
                Me.CallerControl.UpdateListItem(oDoc)
                Me.Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The checks stop at the first failure: a missing picture is reported before an empty title.
    ''' Only the title check moves focus.
    ''' </summary>
    Private Function ValidateFields() As GenLib.modEnums.Validation
        'Returns NO_ERRORS if data are valid
        'Else returns ERRORS if data are not valid
        If Me.CtlPicEdit1.picDocument.Image Is Nothing Then
            MessageBox.Show(rm.GetString("PLEASE_SELECT_PICTURE"), _
                            rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return GenLib.modEnums.Validation.ERRORS
        ElseIf Me.txtFileTitle.Text.Trim = "" Then
            MessageBox.Show(rm.GetString("PLEASE_SELECT_FILE_NAME"), _
                            rm.GetString("CANNOT_SAVE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtFileTitle.Focus()
            Return GenLib.modEnums.Validation.ERRORS
        End If

        Return GenLib.modEnums.Validation.NO_ERRORS
    End Function

    Private Sub FillObjectWithData()
        With Me.oDoc
            ' For an image the BLOB is the control's picture bytes; otherwise it is the selected
            ' file's bytes. If it is neither, the BLOB already in oDoc is kept.
            If CtlPicEdit1.isImage = True Then
                .DocumentBLOB = CtlPicEdit1.GetImageByteArray()
            Else
                If CtlPicEdit1.SelectedFile Is Nothing = False Then
                    .DocumentBLOB = FileToByteArray(CtlPicEdit1.SelectedFile)
                End If
            End If

            .DocumentType = MainWrk.modEnums.Document.OTHER_DOCUMENT
            .Notes = Me.txtSimioseis.Text
            .DateAdded = Me.dtDateAdded.EditValue
            ' The size comes from the BLOB just set; for example, a 2048-byte file gives FileSize
            ' 2048.
            .FileSize = .DocumentBLOB.Length
            .FileNameWithoutExtension = txtFileTitle.Text.Trim
            .FileExtension = Me.txtFileExtension.Text.Trim
            .isImage = CtlPicEdit1.isImage

            ' "-1" marks a document with no patient; FillFormWithObjectData checks for the same
            ' value.
            If EpilegmenosAsthenis(0) Is Nothing Then
                .RelatedPatient.ID = "-1"
            Else
                .RelatedPatient = EpilegmenosAsthenis(0)
            End If

        End With
    End Sub

    ''' <summary>
    ''' This reverses FillObjectWithData. A non-image record shows a bitmap picked by its extension
    ''' and gives the control oDoc, so the stored bytes stay reachable. Setting the editors fires
    ''' the change handlers, so the form ends up marked unsaved.
    ''' </summary>
    Public Sub FillFormWithObjectData()
        With Me.oDoc
            Me.dtDateAdded.DateTime = .DateAdded
            If .isImage = True Then
                Me.CtlPicEdit1.picDocument.EditValue = .DocumentBLOB
                CtlPicEdit1.isImage = True
                CtlPicEdit1.SelectedFile = Nothing
            Else
                Me.CtlPicEdit1.picDocument.Image = getBitmapFromExtension(.FileExtension)
                CtlPicEdit1.isImage = False
                CtlPicEdit1.SelectedFile = Nothing
                CtlPicEdit1.oDocument = oDoc
            End If
            Me.txtSimioseis.Text = .Notes
            Me.txtFileTitle.Text = .FileNameWithoutExtension
            Me.txtFileExtension.Text = .FileExtension
            If .RelatedPatient.ID = "-1" Then
                Me.EpilegmenosAsthenis(0) = Nothing
            Else
                ' The related patient gets the shared database object and loads its names by ID
                ' before it is shown through EpilegmenosAsthenis.
                oDoc.RelatedPatient.objDB = PubObjDB
                oDoc.RelatedPatient.GetOnomaEponymo(.RelatedPatient.ID)
                Me.EpilegmenosAsthenis(0) = .RelatedPatient
            End If

        End With
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmDocument_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The window position is saved here and restored in frmDocument_Load.
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Sub frmDocument_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' No is the default button, so pressing Enter keeps the form open.
        Dim intBtns As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or _
                                     MsgBoxStyle.Exclamation

        If Not Me.DataSaved Then
            ' Answering Yes lets the close go ahead and No cancels it. The question is only asked
            ' while DataSaved is False.
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), intBtns, PubAppName)
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
            End Select

        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' CallerControl.RemoveDocument decides and reports the result. Only a Yes marks the
            ' form saved, so the close that follows does not prompt.
            If Me.CallerControl.RemoveDocument(Me.oDoc) = Windows.Forms.DialogResult.Yes Then
                Me.DataSaved = True
                Me.Close()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex)
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
    End Sub
    Public Sub InitControls()

    End Sub


    Private Sub CtlPicEdit1_FilesAdded(ByVal NewFileInfo As System.Collections.Generic.List(Of cFileInfo)) Handles CtlPicEdit1.FilesAdded
        ' Only the last entry in the list fills the title and extension. An entry without a
        ' FileInfo gets the default title and extension from cDocument.
        Dim fi As FileInfo = NewFileInfo(NewFileInfo.Count - 1).File
        If fi Is Nothing = False Then
            Me.txtFileTitle.Text = Path.GetFileNameWithoutExtension(fi.FullName)
            Me.txtFileExtension.Text = fi.Extension

        Else
            Me.txtFileTitle.Text = cDocument.GetDefaultFileTitle
            Me.txtFileExtension.Text = cDocument.GetDefaultFileExtension
        End If
    End Sub

    'ctl pic edit menu click
    Private Sub CtlPicEdit1_PopupMenuItemClicked(ByVal MenuItem As ctlPicEdit.MenuItemEnum) Handles CtlPicEdit1.PopupMenuItemClicked
        ' Before a show or export, the control is reloaded from the stored oDoc, so it works on
        ' the saved bytes and not on an unsaved pick. Other menu items are not handled here. The
        ' non-image branch passes True to getBitmapFromExtension, unlike FillFormWithObjectData.
        Select Case MenuItem
            Case ctlPicEdit.MenuItemEnum.ShowFile, ctlPicEdit.MenuItemEnum.ExportFile
                If Me.oDoc.isImage = True Then
                    Me.CtlPicEdit1.picDocument.EditValue = Me.oDoc.DocumentBLOB
                    CtlPicEdit1.isImage = True
                    CtlPicEdit1.SelectedFile = Nothing
                    CtlPicEdit1.oDocument = Me.oDoc
                Else
                    CtlPicEdit1.picDocument.Image = getBitmapFromExtension(oDoc.FileExtension, True)
                    CtlPicEdit1.isImage = False
                    CtlPicEdit1.SelectedFile = Nothing
                    CtlPicEdit1.oDocument = Me.oDoc
                End If
        End Select
    End Sub
End Class
