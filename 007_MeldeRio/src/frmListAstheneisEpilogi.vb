Imports MainWrk
Imports MainWrk.modEnums

''' <summary>
''' Picks a patient for the form that opened it (ICaller): the patients listed by surname, found
''' by typing part of a name or phone, chosen by double-click, Enter or the select button.
''' frmListAstheneisEpilogi_old is the older version of this list (OleDb and UltraGrid).
''' </summary>
Public Class frmListAstheneisEpilogi
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents txtSearch As New DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridCtlAstheneis As New DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewAstheneis As New DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnEpilogi As New DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As New DevExpress.XtraEditors.SimpleButton

    Private dtAstheneis As DataTable

    Public Property ICaller() As IEpilogiAstheni

    ''' <summary>
    ''' The grid is added before the search box and the button panel, so WinForms docks those two
    ''' first and the Fill grid takes only the space left between them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        txtSearch.Dock = DockStyle.Top
        GridCtlAstheneis.MainView = GridViewAstheneis
        GridViewAstheneis.GridControl = GridCtlAstheneis
        GridViewAstheneis.OptionsBehavior.Editable = False
        GridCtlAstheneis.Dock = DockStyle.Fill
        Dim panel As New DevExpress.XtraEditors.PanelControl With {.Dock = DockStyle.Bottom, .Height = 36}
        btnEpilogi.SetBounds(6, 6, 95, 25)
        btnClose.SetBounds(107, 6, 95, 25)
        btnEpilogi.Text = "OK"
        btnClose.Text = rm.GetString("CLOSE")
        panel.Controls.AddRange(New Control() {btnEpilogi, btnClose})
        Me.Controls.Add(GridCtlAstheneis)
        Me.Controls.Add(txtSearch)
        Me.Controls.Add(panel)
        Me.ClientSize = New Size(640, 480)
        Me.Text = rm.GetString("PATIENTS")
        Me.ShowInTaskbar = False
        ' Escape clicks btnClose, so the form closes without picking anyone.
        Me.CancelButton = btnClose
    End Sub

    Private Sub frmListAstheneisEpilogi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            PubObjFrm.LoadFormPosition(Me)
            ' The rows are sorted by surname, then first name. The table stays Nothing until this
            ' load succeeds.
            dtAstheneis = PubObjDB.GetDataSet("SELECT ID, EPONIMO, ONOMA, PATRONIMO, POLI, PERTIL1, TIL1 FROM ASTHENEIS ORDER BY EPONIMO, ONOMA").Tables(0)
            ' The grid is bound to DefaultView, so the RowFilter set while typing filters the grid
            ' directly.
            GridCtlAstheneis.DataSource = dtAstheneis.DefaultView
            ' ID is hidden but stays in the bound data, because SelectAstheni reads it from the
            ' focused row.
            If GridViewAstheneis.Columns("ID") IsNot Nothing Then GridViewAstheneis.Columns("ID").Visible = False
            txtSearch.Focus()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If dtAstheneis Is Nothing Then Exit Sub
        ' Single quotes are doubled for the filter literal, and [, * and % are bracketed so they
        ' match literally. For example, "O'Ne*" becomes "O''Ne[*]".
        Dim text As String = txtSearch.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        ' Surname and first name match by prefix, and the two phone columns match anywhere. Empty
        ' text clears the filter and shows every row again.
        dtAstheneis.DefaultView.RowFilter = If(text = "", "", String.Format("EPONIMO LIKE '{0}*' OR ONOMA LIKE '{0}*' OR PERTIL1 LIKE '*{0}*' OR TIL1 LIKE '*{0}*'", text))
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then SelectAstheni()
    End Sub

    ''' <summary>
    ''' This handler also handles grid double-clicks, so both paths pick the focused row.
    ''' </summary>
    Private Sub btnEpilogi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEpilogi.Click, GridViewAstheneis.DoubleClick
        SelectAstheni()
    End Sub

    Private Sub SelectAstheni()
        Dim id As Object = GridViewAstheneis.GetFocusedRowCellValue("ID")
        ' With no focused row or a null ID, it only beeps and the form stays open.
        If id Is Nothing OrElse IsDBNull(id) Then
            Beep()
            Exit Sub
        End If
        Dim oAsthenis As New cAsthenis(PubObjDB)
        oAsthenis.LipsiStixeiwn(CStr(id))
        ' The loaded patient goes to the caller under Source.Astheneis. Without a caller, the form
        ' just closes.
        If ICaller IsNot Nothing Then ICaller.EpilegmenosAsthenis(Source.Astheneis) = oAsthenis
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmListAstheneisEpilogi_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' The position is saved on every close path, matching the LoadFormPosition call in Load.
        PubObjFrm.SaveFormPosition(Me)
    End Sub

End Class
