' Lists the rows of the Providers table in a grid and lets the user add, open or delete one.
' Adding and opening both build a cProvider bound to the shared PubObjDB and show frmProvider
' modally, with this form passed as its caller. Loading restores the window position, fills the
' grid, applies the saved sort and then sets column captions. Closing saves the position and
' clears the global PubFrmLstProviders reference.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports MainWrk

Public Class frmListProviders
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The column keys must match the field names returned by the grid query, so this runs only
    ''' after the grid is loaded.
    ''' </summary>
    Private Sub LocalizeControls()
        DGList.DisplayLayout.Bands(0).Columns("Name").Header.Caption = rm.GetString("NAME")
        DGList.DisplayLayout.Bands(0).Columns("Abbreviation").Header.Caption = rm.GetString("ABBREVIATION")
        DGList.DisplayLayout.Bands(0).Columns("Notes").Header.Caption = rm.GetString("DG_SIMIOSEIS")
    End Sub

#End Region

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmProvider
        Dim objProvider As New cProvider
        objProvider.objDB = PubObjDB
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.objProvider = objProvider
        frm.CallerForm = Me
        ' Unlike ShowFrom, nothing is loaded into the provider, and the detail form is flagged as
        ' a new record.
        frm.InitControls()
        frm.NewRecord = True
        frm.mblnDataSaved = True
        frm.ShowDialog()
    End Sub

    Private Sub frmListProviders_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        PubObjFrm.SaveFormPosition(Me)
        PubFrmLstProviders = Nothing
    End Sub

    Private Sub frmListProviders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters here: the sort and the captions address band 0 and its columns, which
        ' exist only after LoadListGrid has bound data.
        PubObjFrm.LoadFormPosition(Me)
        LoadListGrid()
        LoadGridSort(Me, DGList, 0, True)
        LocalizeControls()
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ShowFrom()
    End Sub

    Private Sub ShowFrom()

        ' With no selected row there is nothing to open, so the method returns silently.
        If DGList.ActiveRow Is Nothing Then Exit Sub
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim frm As New frmProvider
            Dim objProvider As New cProvider
            objProvider.objDB = PubObjDB
            ' The record is looked up by the text of the hidden ID cell of the active row.
            objProvider.LoadObjectWithData(DGList.ActiveRow.Cells("ID").Text)
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.InitControls()
            frm.NewRecord = False
            frm.objProvider = objProvider
            frm.CallerForm = Me
            frm.FillFormWithObjectData()
            frm.DataSaved = True
            frm.ShowDialog()
        Catch ex As System.Exception
            ' Errors are reported to the user, and Finally restores the cursor whether or not the
            ' form opened.
            PubObjErr.ShowBadError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Public Sub LoadListGrid()
        Try
            ' BeginUpdate is paired with EndUpdate in Finally, so painting resumes even when
            ' loading fails; the exception is rethrown to the caller.
            DGList.BeginUpdate()
            Me.DsProviders1.Providers.Clear()
            DGList.Refresh()
            LoadGridData()
            RefreshButtonStates()
        Catch ex As Exception
            Throw (ex)
        Finally
            DGList.EndUpdate()
        End Try
    End Sub

    Private Sub LoadGridData()
        Dim strSQL As String
        strSQL = "SELECT ID, Name, Abbreviation, Notes FROM Providers"
        DGList.DataSource = PubObjDB.GetDataSet(strSQL)
        DGList.Refresh()
    End Sub

    Private Sub RefreshButtonStates()
        ' Delete and Show are enabled only while the grid holds at least one row.
        If DGList.Rows.Count > 0 Then
            btnDelete.Enabled = True
            btnShow.Enabled = True
        Else
            btnDelete.Enabled = False
            btnShow.Enabled = False
        End If
    End Sub

    Private Sub DGList_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGList.AfterSortChange
        ' Each user sort change on band 0 is saved so that the next Load can restore it.
        SaveGridSort(Me, DGList, 0)
    End Sub

    Private Sub DGDGList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGList.DoubleClick
        ShowFrom()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If DGList.ActiveRow Is Nothing Then Exit Sub
        Try
            ' CInt throws on non-numeric ID text, which the Catch reports; the grid reloads only
            ' when DeleteProvider returns True.
            If DeleteProvider(CInt(DGList.ActiveRow.Cells("ID").Text)) Then
                Me.LoadListGrid()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub frmListProviders_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The Notes column is resized both on every resize and on the first showing of the form.
        ResizeUltraGridCollumn(DGList, "Notes", 1)
    End Sub

    Private Sub frmListProviders_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ResizeUltraGridCollumn(DGList, "Notes", 1)
    End Sub
End Class
