' Sets up the form's DevExpress lookup editors for patient fields the first time each one gains
' focus. Its drop-down columns are created and InitLookUpEditor binds it to a one-column
' placeholder table. A grouped count query on ASTHENEIS is then handed to AsyncDataReciever with a
' DataSet whose single table is named after the control. InitLookUpEditor is the one place that
' maps each editor to its value and display column, and both the focus handlers and
' LookUp_ProcessNewValue depend on that mapping. LookUp_ProcessNewValue lets typed text that is
' not in the list be added as a row of the editor's current table.
Imports GenLib

Partial Public Class frmAsthenis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setup and query run only while the editor has no columns; adding the two columns below makes
    ''' Columns.Count non-zero, so every later focus of the same editor does nothing.
    ''' </summary>
    Private Sub LookUpEpagelma_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookUpEpagelma.GotFocus
        Dim LookUp As DevExpress.XtraEditors.LookUpEdit = sender

        If LookUp.Properties.Columns.Count = 0 Then
            LookUp.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
            Dim ColumnEpagelma As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnEpagelma.Caption = rm.GetString("DG_EPAGELMA")
            ColumnEpagelma.FieldName = "EPAGELMA"
            ColumnEpagelma.Alignment = DevExpress.Utils.HorzAlignment.Near
            LookUp.Properties.Columns.Add(ColumnEpagelma)

            Dim ColumnCNT As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnCNT.Caption = rm.GetString("COUNT")
            ColumnCNT.FieldName = "CNT"
            ColumnCNT.Alignment = DevExpress.Utils.HorzAlignment.Near
            LookUp.Properties.Columns.Add(ColumnCNT)

            ' Has to follow the column setup: it sets DisplayMember and ValueMember to EPAGELMA
            ' and gives the editor a one-row table holding the current text.
            InitLookUpEditor(LookUp, LookUp.Text)

            ' The same receiver is used by every lookup handler here, so its form and database
            ' object are set again before each request.
            AsyncDataReciever.Ctl = Me
            AsyncDataReciever.objDB = PubObjDB

            Dim Ds As New DataSet
            ' The table carries the control's name, and that same name is passed as the third
            ' argument of GetDatasetInNewThread.
            Dim Dt As New DataTable(LookUp.Name)

            Ds.Tables.Add(Dt)

            ' Counts rows per non-empty EPAGELMA value, most used first; values A, A, B give (A,
            ' 2) then (B, 1), while empty strings and NULLs fail the WHERE test and are left out.
            Dim Sql As String = "SELECT DISTINCT ASTHENEIS.EPAGELMA, COUNT(ASTHENEIS.EPAGELMA) AS CNT FROM ASTHENEIS " _
                                & "WHERE ASTHENEIS.EPAGELMA <> '' " _
                                & "GROUP BY ASTHENEIS.EPAGELMA " _
                                & "ORDER BY CNT DESC"

            AsyncDataReciever.GetDatasetInNewThread(Sql, Ds, LookUp.Name, False, 0, False)

        End If
    End Sub

    ''' <summary>
    ''' Same first-focus pattern as the EPAGELMA handler, applied to the SISTISAS column.
    ''' </summary>
    Private Sub LookUpSistisas_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles LookUpSistisas.GotFocus
        Dim LookUp As DevExpress.XtraEditors.LookUpEdit = sender

        If LookUp.Properties.Columns.Count = 0 Then
            LookUp.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
            Dim ColumnSistisas As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnSistisas.Caption = rm.GetString("DG_SISTISAS")
            ColumnSistisas.FieldName = "SISTISAS"
            ColumnSistisas.Alignment = DevExpress.Utils.HorzAlignment.Near
            LookUp.Properties.Columns.Add(ColumnSistisas)

            Dim ColumnCNT As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnCNT.Caption = rm.GetString("COUNT")
            ColumnCNT.FieldName = "CNT"
            ColumnCNT.Alignment = DevExpress.Utils.HorzAlignment.Near
            LookUp.Properties.Columns.Add(ColumnCNT)

            InitLookUpEditor(LookUp, LookUp.Text)

            AsyncDataReciever.Ctl = Me
            AsyncDataReciever.objDB = PubObjDB

            Dim Ds As New DataSet
            Dim Dt As New DataTable(LookUp.Name)

            Ds.Tables.Add(Dt)

            Dim Sql As String = "SELECT DISTINCT ASTHENEIS.SISTISAS, COUNT(ASTHENEIS.SISTISAS) AS CNT FROM ASTHENEIS " _
                    & "WHERE ASTHENEIS.SISTISAS <> '' " _
                    & "GROUP BY ASTHENEIS.SISTISAS " _
                    & "ORDER BY CNT DESC"

            AsyncDataReciever.GetDatasetInNewThread(Sql, Ds, LookUp.Name, False, 0, False)

        End If

    End Sub

    ''' <summary>
    ''' One handler serves four editors: the column list is the same for all of them, but the
    ''' grouping column in the query comes from whichever editor fired.
    ''' </summary>
    Private Sub LookUp_Dieftinsi_Nomos_Poli_TK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                        Handles LookUpDieftinsi.GotFocus, LookUpNomosPerioxi.GotFocus, LookUpPoli.GotFocus, LookUpTK.GotFocus

        Dim LookUp As DevExpress.XtraEditors.LookUpEdit = sender

        If LookUp.Properties.Columns.Count = 0 Then
            LookUp.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

            Dim ColumnDieftinsi As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnDieftinsi.Caption = rm.GetString("DG_DIEFTINSI")
            ColumnDieftinsi.FieldName = "DIEFTINSI"
            LookUp.Properties.Columns.Add(ColumnDieftinsi)

            Dim ColumnNomos As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnNomos.Caption = rm.GetString("DG_NOMOSPERIOXI")
            ColumnNomos.FieldName = "NOMOSPERIOXI"
            LookUp.Properties.Columns.Add(ColumnNomos)

            Dim ColumnPoli As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnPoli.Caption = rm.GetString("DG_POLI")
            ColumnPoli.FieldName = "POLI"
            ColumnPoli.Alignment = DevExpress.Utils.HorzAlignment.Near
            LookUp.Properties.Columns.Add(ColumnPoli)

            Dim ColumnTK As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnTK.Caption = rm.GetString("DG_TK")
            ColumnTK.FieldName = "TK"
            ColumnTK.Alignment = DevExpress.Utils.HorzAlignment.Near
            LookUp.Properties.Columns.Add(ColumnTK)

            Dim ColumnCNT As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnCNT.Caption = rm.GetString("COUNT")
            ColumnCNT.FieldName = "CNT"
            ColumnCNT.Alignment = DevExpress.Utils.HorzAlignment.Near
            LookUp.Properties.Columns.Add(ColumnCNT)

            Dim ColumnEponymo As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnEponymo.Caption = rm.GetString("DG_EPONYMO")
            ColumnEponymo.FieldName = "EPONIMO"
            ColumnEponymo.Alignment = DevExpress.Utils.HorzAlignment.Near
            LookUp.Properties.Columns.Add(ColumnEponymo)

            Dim ColumnOnoma As DevExpress.XtraEditors.Controls.LookUpColumnInfo = LookUp.Properties.Columns.CreateColumn()

            ColumnOnoma.Caption = rm.GetString("DG_ONOMA")
            ColumnOnoma.FieldName = "ONOMA"
            ColumnOnoma.Alignment = DevExpress.Utils.HorzAlignment.Near
            LookUp.Properties.Columns.Add(ColumnOnoma)

            ' Must run before the SQL is built, because it sets ValueMember to DIEFTINSI,
            ' NOMOSPERIOXI, POLI or TK for the firing editor, and that name replaces {0} below.
            InitLookUpEditor(LookUp, LookUp.Text)

            AsyncDataReciever.Ctl = Me
            AsyncDataReciever.objDB = PubObjDB

            Dim Ds As New DataSet
            Dim Dt As New DataTable(LookUp.Name)

            Ds.Tables.Add(Dt)

            ' The inner query counts rows per non-empty value of the grouping column. The right
            ' join then returns every ASTHENEIS row with a counted value, each tagged with its
            ' count. If two rows share TK 12345, both come back with CNT 2, ahead of values used
            ' only once.
            Dim Sql As String = String.Format("SELECT ASTHENEIS.DIEFTINSI,ASTHENEIS.NOMOSPERIOXI,ASTHENEIS.POLI,ASTHENEIS.TK,CNT_TABLE.CNT,ASTHENEIS.EPONIMO,ASTHENEIS.ONOMA FROM ASTHENEIS " _
                                & "RIGHT JOIN (SELECT ASTHENEIS.{0},COUNT(ASTHENEIS.{0}) AS CNT FROM ASTHENEIS " _
                                & "WHERE ASTHENEIS.{0} <> '' " _
                                & "GROUP BY ASTHENEIS.{0} " _
                                & "ORDER BY ASTHENEIS.{0} DESC) " _
                                & "AS CNT_TABLE ON ASTHENEIS.{0}=CNT_TABLE.{0} " _
                                & "ORDER BY CNT_TABLE.CNT DESC", LookUp.Properties.ValueMember)

            AsyncDataReciever.GetDatasetInNewThread(Sql, Ds, LookUp.Name, False, 0, False)

        End If
    End Sub

    ''' <summary>
    ''' Accepts text typed into any of these editors that is not yet in the list by appending it as
    ''' a new row of the editor's data table.
    ''' </summary>
    Private Sub LookUp_ProcessNewValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ProcessNewValueEventArgs) _
                Handles LookUpEponimo.ProcessNewValue, LookUpOnoma.ProcessNewValue, LookUpPatronimo.ProcessNewValue,
                        LookUpDieftinsi.ProcessNewValue, LookUpNomosPerioxi.ProcessNewValue, LookUpPoli.ProcessNewValue, LookUpTK.ProcessNewValue,
                        LookUpEpagelma.ProcessNewValue, LookUpSistisas.ProcessNewValue, LookUpMitronimo.ProcessNewValue

        ' Nothing is added when the editor has no value and the typed text converts to an empty
        ' string.
        If DirectCast(sender, DevExpress.XtraEditors.LookUpEdit).EditValue Is Nothing And ConvertDBNull(Of String)(e.DisplayValue, "") = "" Then Return

        Dim LookUpEdit As DevExpress.XtraEditors.LookUpEdit = CType(sender, DevExpress.XtraEditors.LookUpEdit)
        Dim LookUpDt As DataTable = TryCast(CType(sender, DevExpress.XtraEditors.LookUpEdit).Properties.DataSource, DataTable)

        ' Covers an editor whose DataSource is not yet a DataTable; passing Nothing gives an empty
        ' table with one column named after the value member.
        If LookUpDt Is Nothing Then
            LookUpDt = InitLookUpEditor(LookUpEdit, Nothing)
        End If

        Dim Row As DataRow = LookUpDt.NewRow()
        Dim ValueMember As String = LookUpEdit.Properties.ValueMember

        ' InitLookUpEditor leaves ValueMember empty for an editor it does not recognise; its table
        ' still has exactly one column, so the text goes into column 0.
        If (ValueMember <> "") Then
            Row(ValueMember) = e.DisplayValue
        Else
            Row(0) = e.DisplayValue
        End If

        LookUpDt.Rows.Add(Row)
        ' Marks the value as processed, so the editor keeps it instead of rejecting text that was
        ' absent from its data source.
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Picks the value and display column by comparing the passed editor by reference with the
    ''' form's fields; LookUpPatronimo and LookUpMitronimo share ONOMA with LookUpOnoma. It then
    ''' builds a table with a single column of that name and returns it so callers can add rows.
    ''' </summary>
    Private Function InitLookUpEditor(ByRef LookUp As DevExpress.XtraEditors.LookUpEdit, Optional ByVal Value As Object = Nothing) As DataTable
        Dim ValueMember As String = ""
        Dim DisplayMember As String = ""

        If LookUp.Equals(LookUpEponimo) Then
            ValueMember = "EPONIMO"
            DisplayMember = "EPONIMO"

        ElseIf LookUp.Equals(LookUpOnoma) OrElse LookUp.Equals(LookUpPatronimo) OrElse LookUp.Equals(LookUpMitronimo) Then
            ValueMember = "ONOMA"
            DisplayMember = "ONOMA"

        ElseIf LookUp.Equals(LookUpDieftinsi) Then
            ValueMember = "DIEFTINSI"
            DisplayMember = "DIEFTINSI"

        ElseIf LookUp.Equals(LookUpNomosPerioxi) Then
            ValueMember = "NOMOSPERIOXI"
            DisplayMember = "NOMOSPERIOXI"

        ElseIf LookUp.Equals(LookUpPoli) Then
            ValueMember = "POLI"
            DisplayMember = "POLI"

        ElseIf LookUp.Equals(LookUpTK) Then
            ValueMember = "TK"
            DisplayMember = "TK"

        ElseIf LookUp.Equals(LookUpEpagelma) Then
            ValueMember = "EPAGELMA"
            DisplayMember = "EPAGELMA"

        ElseIf LookUp.Equals(LookUpSistisas) Then
            ValueMember = "SISTISAS"
            DisplayMember = "SISTISAS"

        End If

        LookUp.Properties.DisplayMember = DisplayMember
        LookUp.Properties.ValueMember = ValueMember

        'Δημιουργούμε έναν DataTable για να τον δεχθεί ο DataSource του LookUp-Edit.
        Dim myDt As DataTable = New DataTable("tmp")
        Dim myColumn As DataColumn = New DataColumn(ValueMember)
        myDt.Columns.Add(myColumn)

        ' The focus handlers pass LookUp.Text, so they get one row even when the text is empty;
        ' ProcessNewValue passes Nothing and gets an empty table.
        If Value IsNot Nothing Then
            Dim myRow As DataRow = myDt.NewRow()
            myRow(0) = Value
            myDt.Rows.Add(myRow)
        End If

        ' Replacing the DataSource drops any rows the editor held before, including values added
        ' earlier through ProcessNewValue.
        LookUp.Properties.DataSource = myDt

        Return myDt

    End Function

    ''' <summary>
    ''' Forwards the embedded control's DataChanged event, with the same sender and arguments, to
    ''' the form's _DataChanged_ handler.
    ''' </summary>
    Private Sub CtlIstorikoAstheni1_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtlIstorikoAstheni1.DataChanged
        _DataChanged_(sender, e)
    End Sub

End Class
