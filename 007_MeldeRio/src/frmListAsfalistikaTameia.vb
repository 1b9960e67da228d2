' Lists the insurance-fund records in an Infragistics grid and lets the user add, open or delete
' them. Load restores the form position, fills the grid and applies the stored sort, and every
' later change to the data ends in LoadListGrid. Add and Show both open frmAsfalistikoTameio
' modally with a cAsfalistikoTameio bound to PubObjDB, differing only in whether a record is
' loaded first. Delete first checks for open patient forms and for linked patients. On close, the
' form saves its position and clears the shared PubFrmLstAsfalistikaTameia reference.
Imports MainWrk
Imports DataWrk
Public Class frmListAsfalistikaTameia

    Public Sub New()
        InitializeComponent()
        ' The grid columns already exist after InitializeComponent, so renaming their headers must
        ' come after that call.
        LocalizeControls()
    End Sub

    Private Sub LocalizeControls()
        ' The column keys Description and Sxolia must match the column names selected in
        ' LoadGridData.
        DGListAsfalTameia.DisplayLayout.Bands(0).Columns("Description").Header.Caption = rm.GetString("MedicinesDescription")
        DGListAsfalTameia.DisplayLayout.Bands(0).Columns("Sxolia").Header.Caption = rm.GetString("MedicinesSimioseis")

    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmAT As New frmAsfalistikoTameio
        Dim objAT As New cAsfalistikoTameio
        objAT.objDB = PubObjDB
        frmAT.StartPosition = FormStartPosition.CenterScreen
        ' NewRecord True with no LoadObjectWithData call opens the dialog on an empty object.
        frmAT.NewRecord = True
        frmAT.objAsfalistikoTameio = objAT
        frmAT.CallerForm = Me
        frmAT.ShowDialog()
        frmAT.Dispose()
    End Sub


    Private Sub frmListAsfalistikaTameia_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
        PubFrmLstAsfalistikaTameia = Nothing
    End Sub

    Private Sub frmListAsfalistikaTameia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)

        LoadListGrid()

        LoadGridSort(Me, DGListAsfalTameia, 0, True)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        ShowAsfalistikoTameio()

    End Sub

    Private Sub ShowAsfalistikoTameio()
        If DGListAsfalTameia.ActiveRow Is Nothing Then Exit Sub

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Dim frmAT As New frmAsfalistikoTameio
            Dim objAT As New cAsfalistikoTameio
            objAT.objDB = PubObjDB
            ' The record is looked up by the text of the ID cell in the active row.
            objAT.LoadObjectWithData(DGListAsfalTameia.ActiveRow.Cells("ID").Text)
            frmAT.StartPosition = FormStartPosition.CenterScreen
            frmAT.NewRecord = False
            frmAT.objAsfalistikoTameio = objAT
            frmAT.CallerForm = Me
            frmAT.FillFormWithObjectData()
            ' DataSaved is set True before showing, so freshly loaded data starts out marked as
            ' saved.
            frmAT.DataSaved = True
            frmAT.ShowDialog()
            frmAT.Dispose()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Public Sub LoadListGrid()
        Try

            ' BeginUpdate pauses grid painting while the dataset is emptied and refilled, and
            ' EndUpdate in Finally restores it even if loading throws.
            DGListAsfalTameia.BeginUpdate()

            ' Clearing first empties the dataset so the refill starts from no rows.
            AsfalTameiaDataSet1.Clear()

            DGListAsfalTameia.Refresh()

            LoadGridData()

            ' Runs after the fill, so Delete and Show are enabled only when rows were loaded.
            RefreshButtonStates()


        Catch ex As Exception

            ' The error passes to the caller, while Finally still ends the grid update.
            Throw ex

        Finally

            DGListAsfalTameia.EndUpdate()

        End Try
    End Sub

    Private Sub LoadGridData()
        Dim cmd As String = "SELECT ID, Description, Sxolia FROM AsfalistikaTameia"
        PubObjDB.FillDataset(cmd, AsfalTameiaDataSet1, AsfalTameiaDataSet1.AsfalistikaTameia.TableName, True)
        DGListAsfalTameia.Refresh()
    End Sub

    Private Sub RefreshButtonStates()

        If DGListAsfalTameia.Rows.Count > 0 Then
            btnDelete.Enabled = True
            btnShow.Enabled = True
        Else
            btnDelete.Enabled = False
            btnShow.Enabled = False
        End If

    End Sub

    Private Sub DGListAsfalTameia_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGListAsfalTameia.AfterSortChange
        ' Saves the new sort for band 0 so LoadGridSort in Load can restore it next time.
        SaveGridSort(Me, DGListAsfalTameia, 0)
    End Sub

    Private Sub DGListAsfalTameia_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGListAsfalTameia.DoubleClick
        ShowAsfalistikoTameio()
    End Sub

    Private Sub ResizeGrids()
        Try
            ' Splits the width minus 40 pixels between the two visible columns. For example, width
            ' 545 gives 505 / 2 = 252.5, and the conversion to Integer rounds this to 252.
            Dim Width As Integer = (DGListAsfalTameia.Width - 40) / 2

            DGListAsfalTameia.DisplayLayout.Bands(0).Columns("Description").Width = Width
            DGListAsfalTameia.DisplayLayout.Bands(0).Columns("Description").Width = Width

            DGListAsfalTameia.DisplayLayout.Bands(0).Columns("Sxolia").Width = Width
            DGListAsfalTameia.DisplayLayout.Bands(0).Columns("Sxolia").Width = Width
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGListAsfalTameia_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGListAsfalTameia.Resize
        ResizeGrids()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim objAT As New cAsfalistikoTameio
        Try


            ' Deletion is refused while isFormLoaded reports a frmAsthenis form open.
            If isFormLoaded(GetType(frmAsthenis)) = True Then

                MessageBox.Show(rm.GetString("CANNOT_DEL_INS_CAR"), rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub

            End If

            If DGListAsfalTameia.ActiveRow Is Nothing Then Exit Sub

            ' The second button (No) is the default, so pressing Enter does not delete.
            If MessageBox.Show(rm.GetString("Q_SURE_DELETE_INS_CAR"), rm.GetString("DEL_INS_CAR"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Dim strID As String = DGListAsfalTameia.ActiveRow.Cells("ID").Text

            objAT.objDB = PubObjDB

            ' A fund that BelongsInAstheni reports as linked to a patient is not deleted;
            ' otherwise it is deleted and the grid reloads.
            If objAT.BelongsInAstheni(strID) = False Then
                objAT.Delete(strID)
                LoadListGrid()
            Else
                MessageBox.Show(rm.GetString("CANNOT_DEL_INS_CAR_RELATED"), rm.GetString("CANNOT_DELETE"), System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub
End Class
