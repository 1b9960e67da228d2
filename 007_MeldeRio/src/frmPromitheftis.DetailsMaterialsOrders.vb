' This form edits one supplier record and manages that supplier's products, open orders and
' received orders. Text boxes are copied into the shared objPromitheftis when saving, and copied
' back from it when loading. The DataSaved and NewRecord properties decide whether Save and Delete
' are enabled and whether closing asks for confirmation. objPromitheftis is created by
' InitFormObjects, so that call has to come before any load, save or grid reload that reads it.
' Each grid is reloaded by clearing its dataset and merging in a query result whose table is
' renamed to match the grid band.
Imports GenLib.modEnums
Imports DataWrk.DataFunctions
Imports GenLib.CultureInfoFunctions
Imports MainWrk
Imports MainWrk.cXartis
Imports DevExpress.XtraScheduler.Outlook.Export
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmPromitheftis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the column captions of every grid from the resource manager rm. The band keys must
    ''' match the table names that the loaders assign before merging. If a band or column is
    ''' missing, an exception is raised and shown, and every caption after the failing line keeps
    ''' its designer text.
    ''' </summary>
    Sub LocalizeControls()
        Try

            'DGYlika
            With DGYlika
                .DisplayLayout.Bands("PromitheftiYlika").Columns("Description").Header.Caption = rm.GetString("MedicinesDescription")
                .DisplayLayout.Bands("PromitheftiYlika").Columns("Price").Header.Caption = rm.GetString("TIMI_MONADAS")
            End With

            'DGParagelies
            With DGParagelies
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("ImerominiaParagelias").Header.Caption = rm.GetString("DGChargesTransactionDate")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("Posotita").Header.Caption = rm.GetString("QUANTITY")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("Price").Header.Caption = rm.GetString("TIMI_MONADAS")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("Synolo").Header.Caption = rm.GetString("TOTAL")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("Simioseis").Header.Caption = rm.GetString("DGChargesNotes")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("UBDescriptionYlikou").Header.Caption = rm.GetString("PRODUCT")
            End With

            'DGParalaves
            With DGParalaves
                ' The receipts grid labels the order date as ORDER because it also shows the
                ' receipt date, which the orders grid does not have.
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("ImerominiaParagelias").Header.Caption = rm.GetString("ORDER")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("Posotita").Header.Caption = rm.GetString("QUANTITY")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("Price").Header.Caption = rm.GetString("TIMI_MONADAS")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("Synolo").Header.Caption = rm.GetString("TOTAL")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("Simioseis").Header.Caption = rm.GetString("DGChargesNotes")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("UBDescriptionYlikou").Header.Caption = rm.GetString("PRODUCT")
                .DisplayLayout.Bands("PromitheftiParageliesParalaves").Columns("ImerominiaParalavis").Header.Caption = rm.GetString("RECEIPT")
            End With

            'DGCharges
            With DGCharges
                .DisplayLayout.Bands("PromitheftiXrewseis").Columns("ImerominiaKataxwrisis").Header.Caption = rm.GetString("DGChargesTransactionDate")
                .DisplayLayout.Bands("PromitheftiXrewseis").Columns("Poso").Header.Caption = rm.GetString("DGChargesTheValue")
                .DisplayLayout.Bands("PromitheftiXrewseis").Columns("Notes").Header.Caption = rm.GetString("DGChargesNotes")
                .DisplayLayout.Bands("PromitheftiXrewseis").Columns("UBDescriptionYlikou").Header.Caption = rm.GetString("PRODUCT")
            End With

            'DGPayments
            With DGPayments
                .DisplayLayout.Bands("PromitheftiPlirwmes").Columns("ImerominiaKataxwrisis").Header.Caption = rm.GetString("DGChargesTransactionDate")
                .DisplayLayout.Bands("PromitheftiPlirwmes").Columns("Poso").Header.Caption = rm.GetString("DGChargesTheValue")
                .DisplayLayout.Bands("PromitheftiPlirwmes").Columns("Notes").Header.Caption = rm.GetString("DGChargesNotes")
            End With

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sets all three tab flags to True together.
    ''' </summary>
    Sub AllTabsTrue()
        tabYlika = True
        tabParageliesParalaves = True
        tabLogariasmoi = True
    End Sub

    ''' <summary>
    ''' True if the form deals with a new record(add). False if it deals with an edited record
    ''' </summary>
    ''' <remarks></remarks>
    Property NewRecord() As Boolean
        Get
            NewRecord = mvarNewRecord
        End Get
        Set(ByVal Value As Boolean)
            ' Only a True value changes the UI: it disables Delete and refreshes the title. Delete
            ' is enabled again through the DataSaved setter, not here.
            mvarNewRecord = Value
            If Value Then
                btnDelete.Enabled = False
                UpdateFormTitle()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The order of steps is validate, copy the form into the object, insert or update, refresh the
    ''' list form, and then mark the record saved. DataSaved = True also clears NewRecord, so a
    ''' second save of the same record becomes an update.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' On failed validation the Finally block still restores the cursor.
            If ValidateStoixeia() = Validation.NotOK Then Exit Sub
            ' FillObjPromitheftis reads NewRecord to decide whether to stamp the registration
            ' date, so it must run before DataSaved is set.
            FillObjPromitheftis(objPromitheftis)
            If NewRecord Then
                objPromitheftis.Prosthiki() 'Add a record
                Me.SendChanges()
            Else
                objPromitheftis.Metavoli()  'Update a record
                Me.SendChanges()
            End If
            DataSaved = True
            UpdateFormTitle()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only checks that the supplier name is not blank after trimming, so a name of "   " is
    ''' rejected. When it is rejected, a warning is shown and the name box gets focus.
    ''' </summary>
    Private Function ValidateStoixeia() As Validation
        If txtPromitheftis.Text.Trim = "" Then
            MsgBox(rm.GetString("PLEASE_ENTER_DENT_SUP"), MsgBoxStyle.Exclamation, rm.GetString("CANNOT_SAVE"))
            txtPromitheftis.Focus()
            Return Validation.NotOK
        End If
    End Function

    ''' <summary>
    ''' Sends the changes made(if any) with the rest of the program
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SendChanges()
        ' The supplier list is refreshed only when that list form is open.
        If Not PubFrmLstPromitheftes Is Nothing Then
            PubFrmLstPromitheftes.UpdateGridData()
        End If
    End Sub

    ''' <summary>
    ''' Fills the object with all the data form the form
    ''' </summary>
    ''' <param name="objPromitheftis">The object that will be filled with data</param>
    Private Sub FillObjPromitheftis(ByRef objPromitheftis As cPromitheftis)
        ' Every field on the object is overwritten from the controls, so any value the controls do
        ' not hold is lost.
        With objPromitheftis
            .Promitheftis = txtPromitheftis.Text
            .Dieftinsi = txtDieftinsi.Text
            .EMail = txtEMail.Text
            ' The registration date is set to today only when a new record is saved. Edits keep
            ' the date loaded with the record.
            If NewRecord Then .ImerominiaKataxorisis = getMySQLDate(Now.Date)
            .Istoselida = txtIstoselida.Text
            .NomosPerioxi = txtNomosPerioxi.Text
            ' The phone type values are read from the label controls that sit next to each phone
            ' box. Their TextChanged events also mark the record as unsaved.
            .PerTil1 = lblPerTil1.Text
            .PerTil2 = lblPerTil2.Text
            .PerTil3 = lblPerTil3.Text
            .PerTil4 = lblPerTil4.Text
            .Poli = txtPoli.Text
            .Simioseis = ""
            .Til1 = txtTil1.Text
            .Til2 = txtTil2.Text
            .Til3 = txtTil3.Text
            .Til4 = txtTil4.Text
            .TK = txtTK.Text

            .Simioseis = txtSimioseis.Text
            .AFM = txtAFM.Text
            .LogariasmosTrapezas = txtBankAccountNumber.Text
            .Trapeza = txtBankName.Text
        End With
    End Sub

    ''' <summary>
    ''' Each assignment to Text raises TextChanged, which runs _DataChanged_ and sets DataSaved to
    ''' False. For that reason callers set DataSaved to True after this method runs.
    ''' </summary>
    Private Sub FillFormWithObjectData()
        With objPromitheftis
            txtPromitheftis.Text = .Promitheftis
            txtDieftinsi.Text = .Dieftinsi
            txtEMail.Text = .EMail
            txtIstoselida.Text = .Istoselida
            txtNomosPerioxi.Text = .NomosPerioxi
            lblPerTil1.Text = .PerTil1
            lblPerTil2.Text = .PerTil2
            lblPerTil3.Text = .PerTil3
            lblPerTil4.Text = .PerTil4
            txtPoli.Text = .Poli
            txtTil1.Text = .Til1
            txtTil2.Text = .Til2
            txtTil3.Text = .Til3
            txtTil4.Text = .Til4
            txtTK.Text = .TK
            txtSimioseis.Text = .Simioseis
            txtBankAccountNumber.Text = .LogariasmosTrapezas
            txtBankName.Text = .Trapeza
            txtAFM.Text = .AFM
        End With
    End Sub

    ''' <summary>
    ''' Loads the supplier in form
    ''' </summary>
    ''' <param name="strID">The supplier's ID</param>
    ''' <remarks></remarks>
    Public Sub LoadPromithefti(ByVal strID As String)
        Try
            ' Loads the record by its ID into the shared object. Any error goes back to the caller
            ' instead of being shown here.
            objPromitheftis.LipsiStixeiwn(strID)
            FillFormWithObjectData()
            ' Cancels the unsaved state that the fill just triggered through TextChanged.
            DataSaved = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' True disables Save, enables Delete and clears NewRecord. False only enables Save. The
    ''' Closing handler reads this value to decide whether to prompt.
    ''' </summary>
    Private Property DataSaved() As Boolean
        Get
            DataSaved = mvarDataSaved
        End Get
        Set(ByVal value As Boolean)
            mvarDataSaved = value
            If value = True Then
                btnSave.Enabled = False
                btnDelete.Enabled = True
                NewRecord = False
            Else
                btnSave.Enabled = True
            End If
        End Set
    End Property

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' The confirmation lists the five kinds of related records that are deleted with the
            ' supplier. Answering No leaves everything unchanged.
            If MessageBox.Show(rm.GetString("Q_DELETE_SUPPLIER") & vbCrLf & vbCrLf & _
                               rm.GetString("DELETE_SUPPLIER_AND_RELATED") & vbCrLf & _
                               rm.GetString("1_PRODUCTS") & vbCrLf & _
                               rm.GetString("2_ORDERS") & vbCrLf & _
                               rm.GetString("3_RECEIPTS") & vbCrLf & _
                               rm.GetString("4_CHARGES") & vbCrLf & _
                               rm.GetString("5_PAYMENTS"), _
                               rm.GetString("DELETE_SUPPLIER") & objPromitheftis.Promitheftis, _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then Exit Sub

            Cursor.Current = Cursors.WaitCursor
            ' Deletion runs through a separate object on the shared connection, using the ID of
            ' the loaded supplier.
            Dim objDelPromitheftis As New cPromitheftis(PubObjDB)
            objDelPromitheftis.DiagrafiPromitheftiKaiSxetikwnEgrafwn(objPromitheftis.ID)

            SendChanges()
            ' The field is set directly, skipping the property, so no buttons change and the
            ' Closing handler closes the form without prompting.
            mvarDataSaved = True
            Me.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' An edit in any data field marks the record unsaved, and so does a fill from code.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            txtPromitheftis.TextChanged, txtDieftinsi.TextChanged, _
            txtIstoselida.TextChanged, txtEMail.TextChanged, _
            txtTil1.TextChanged, txtTil2.TextChanged, txtTil3.TextChanged, txtTil4.TextChanged, txtTK.TextChanged, _
            lblPerTil1.TextChanged, lblPerTil2.TextChanged, lblPerTil3.TextChanged, lblPerTil4.TextChanged, txtNomosPerioxi.TextChanged, _
            txtPoli.TextChanged, txtSimioseis.TextChanged, txtAFM.TextChanged, txtBankAccountNumber.TextChanged, txtBankName.TextChanged
        DataSaved = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub UpdateFormTitle()
        Try
            ' The title is skipped while ofrmTitle is Nothing, for example before InitFormObjects
            ' runs. It receives the current name and both captions so it can choose the
            ' new-supplier or existing-supplier form.
            If Not ofrmTitle Is Nothing Then ofrmTitle.SetfrmCaption(Me, txtPromitheftis.Text, rm.GetString("NEW_SUPPLIER"), rm.GetString("SUPPLIER"), NewRecord)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' txtPromitheftis has two handlers: _DataChanged_ and this one, which keeps the title in step
    ''' with the typed name.
    ''' </summary>
    Private Sub PromitheftisText_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPromitheftis.TextChanged
        UpdateFormTitle()
    End Sub

    Private Sub InitFormObjects()
        objPromitheftis = New cPromitheftis(PubObjDB)
        ofrmTitle = New cfrmWorks
    End Sub

    ''' <summary>
    ''' The confirmation appears only while there are unsaved edits, and No is the default button.
    ''' No cancels the close and keeps the form open. Yes lets the form close without saving here.
    ''' </summary>
    Private Sub frmPromitheftis_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim iStyle As MsgBoxStyle
        iStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
        If DataSaved = False Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), iStyle, PubAppName)
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If
    End Sub

#Region " Ylika Functions "

    ''' <summary>
    ''' Loads the ylika in the grid
    ''' </summary>
    ''' <remarks></remarks>
    Sub LoadYlika()
        ' The old rows are cleared before the reload, because Merge would otherwise combine them
        ' with the new ones. Delete is enabled only when at least one product row exists.
        YlikaDataSet1.Clear()
        DGYlika.Refresh()
        DGYlika.Refresh()
        LoadYlikaGridData()
        If DGYlika.Rows.Count > 0 Then
            btnDeleteYliko.Enabled = True
        Else
            btnDeleteYliko.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads current supplier's ylika to grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadYlikaGridData()
        Dim strSQL As String
        ' Selects only this supplier's products, filtered by the loaded supplier ID.
        strSQL = "SELECT ID,Description,Price FROM PromitheftiYlika WHERE IDPromithefti=" & objPromitheftis.ID

        Dim ds As DataSet
        ds = PubObjDB.GetDataSet(strSQL)
        ' The table is renamed so that Merge fills the dataset table of the same name, which is
        ' also the band name LocalizeControls uses.
        ds.Tables(0).TableName = "PromitheftiYlika"
        YlikaDataSet1.Merge(ds.Tables(0))
    End Sub

    ''' <summary>
    ''' Adds a new yliko
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnNeoYliko_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNeoYliko.Click
        ' Opens the product dialog modally for a new product. The product is already tied to this
        ' supplier and connection, and this form is passed as CallerForm.
        Dim frm As New frmPromitheftisYliko
        Dim objX As New cPromitheftiYliko

        objX.objDB = PubObjDB
        objX.IDPromithefti = objPromitheftis.ID

        frm.StartPosition = FormStartPosition.CenterScreen
        frm.NewRecord = True
        frm.objPromitheftiYliko = objX
        frm.CallerForm = Me
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes a yliko
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnDeleteYliko_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteYliko.Click
        Dim obj As New cPromitheftiYliko
        obj.objDB = PubObjDB

        Dim strYlikoID As String
        ' Keeps the current reconnect setting so that the Finally block can restore it on every
        ' exit path, including the No answer.
        Dim b As Boolean = PubObjDB.TryToReconnect

        Try
            ' If no row is active, this line throws and the user sees the cannot-delete message.
            strYlikoID = DGYlika.ActiveRow.Cells("ID").Text
            Dim iStyle As MsgBoxStyle
            iStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
            If MsgBox(rm.GetString("Q_DELETE_PRODUCT"), _
                      iStyle, _
                      rm.GetString("DELETE_PRODUCT")) = MsgBoxResult.No Then obj = Nothing : Exit Sub

            ' With reconnecting turned off, a failed delete raises at once into the Catch block
            ' and shows the cannot-delete message.
            PubObjDB.TryToReconnect = False               'Do not try to reconnect !!!!!!!!!

            obj.Delete(strYlikoID)
            LoadYlika()
        Catch ex As Exception
            MessageBox.Show(rm.GetString("CANNOT_DELETE_PRODUCT"), rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            PubObjDB.TryToReconnect = b
        End Try
    End Sub

    ''' <summary>
    ''' Makes the change of the sort on DG correct
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DGYlika_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGYlika.AfterSortChange
        ' Stores the new sort of band 0 for this form.
        SaveGridSort(Me, DGYlika, 0)
    End Sub

    ''' <summary>
    ''' Edits a yliko
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DGYlika_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGYlika.DoubleClick

        Try
            Cursor.Current = Cursors.WaitCursor
            ' A double-click with no active row does nothing.
            If DGYlika.ActiveRow Is Nothing Then Exit Sub

            Dim frm As New frmPromitheftisYliko
            Dim obj As New cPromitheftiYliko
            obj.objDB = PubObjDB
            ' Loads the product whose ID is in the active row.
            obj.LoadObjectWithData(DGYlika.ActiveRow.Cells("ID").Text)
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.NewRecord = False
            frm.objPromitheftiYliko = obj
            frm.CallerForm = Me
            frm.FillFormWithObjectData()
            ' Set after filling, in the same order LoadPromithefti uses, so the dialog opens in
            ' the saved state.
            frm.DataSaved = True
            frm.ShowDialog()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Parageliaparalavi"

    ''' <summary>
    ''' Loads the orders
    ''' </summary>
    ''' <remarks></remarks>
    Sub LoadParagelies()
        Dim obj As New cPromitheftiParageliaParalavi
        obj.objDB = PubObjDB
        ' The total of orders not yet received, from Sum(False, ID), is shown as currency in the
        ' current culture. For example, 1234.5 under en-US appears as "$1,234.50".
        txtParageliesTotal.Text = Format(CDbl(obj.Sum(False, objPromitheftis.ID)), "C")
        ParageliesDataSet11.Clear()
        DGParagelies.Refresh()
        LoadParageliesGridData()
        DGParagelies.Refresh()
        ' Delete and Receive are both enabled only when open orders are listed.
        If DGParagelies.Rows.Count > 0 Then
            btnParageliesDelete.Enabled = True
            btnParalavi.Enabled = True
        Else
            btnParageliesDelete.Enabled = False
            btnParalavi.Enabled = False
        End If
        obj = Nothing
    End Sub

    ''' <summary>
    ''' Loads current supplier's orders to grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadParageliesGridData()
        Dim strSQL As String
        ' The orders grid shows only rows whose received flag is false. The flag literal comes
        ' from DBFace, so it matches the database in use.
        strSQL = "SELECT ID, IDYlikou, ImerominiaParagelias, Posotita, Price, Simioseis, Synolo" _
               & " FROM PromitheftiParageliesParalaves" _
               & " WHERE IDPromithefti=" & objPromitheftis.ID _
               & " AND EgineParalavi = " & PubObjDB.DBFace.GetBool(False)

        Dim ds As DataSet
        ds = PubObjDB.GetDataSet(strSQL)
        ' The orders and receipts datasets both use this table name, because both queries read the
        ' same table.
        ds.Tables(0).TableName = "PromitheftiParageliesParalaves"
        ParageliesDataSet11.Merge(ds.Tables(0))
    End Sub

    ''' <summary>
    ''' Loads the receipts
    ''' </summary>
    ''' <remarks></remarks>
    Sub LoadParalaves()
        Dim obj As New cPromitheftiParageliaParalavi
        obj.objDB = PubObjDB
        txtParalavesTotal.Text = Format(CDbl(obj.Sum(True, objPromitheftis.ID)), "C")
        ParalavesDataSet11.Clear()
        DGParalaves.Refresh()
        LoadParalavesGridData()
        DGParalaves.Refresh()
        If DGParalaves.Rows.Count > 0 Then
            btnParalavesDelete.Enabled = True
        Else
            btnParalavesDelete.Enabled = False
        End If
        obj = Nothing
    End Sub

    ''' <summary>
    ''' Loads current supplier's receipts to grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadParalavesGridData()
        Dim strSQL As String
        ' Same table as the orders query, but this one keeps only received rows and adds the
        ' receipt date.
        strSQL = "SELECT ID, IDYlikou, ImerominiaParagelias, ImerominiaParalavis, Posotita, Price, Synolo, Simioseis" _
               & " FROM PromitheftiParageliesParalaves" _
               & " WHERE IDPromithefti=" & objPromitheftis.ID _
               & " AND EgineParalavi = " & PubObjDB.DBFace.GetBool(True)

        Dim ds As DataSet
        ds = PubObjDB.GetDataSet(strSQL)
        ds.Tables(0).TableName = "PromitheftiParageliesParalaves"
        ParalavesDataSet11.Merge(ds.Tables(0))
    End Sub

    ''' <summary>
    ''' Adds a new order
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnParageliesAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParageliesAdd.Click
        ' Prepares a new, not yet received order for this supplier with a default quantity of 1.
        ' The supplier's products are offered in the dialog's combo, which stays empty if the
        ' supplier has none.
        Dim frm As New frmPromitheftisParagelia
        Dim strIDPromithefti As String = objPromitheftis.ID
        Dim objT As New cPromitheftiParageliaParalavi
        Dim colY As New cPromitheftiYlikaCollection
        Dim objY As New cPromitheftiYliko

        objT.objDB = PubObjDB
        objT.IDPromithefti = strIDPromithefti
        objT.EgineParalavi = False

        colY.oDB = PubObjDB
        colY.LoadYlikaInCollection(strIDPromithefti)
        frm.txtPosotita.Text = "1"

        frm.StartPosition = FormStartPosition.CenterScreen
        frm.objPromitheftiParageliaParalavi = objT
        frm.CallerForm = Me
        ' DataSaved is set before NewRecord, and the dialog is shown modally.
        frm.DataSaved = True
        frm.NewRecord = True
        For Each objY In colY
            frm.cboYliko.Items.Add(objY)
        Next

        frm.ShowDialog()
    End Sub

    Private Sub btnParageliesDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnParageliesDelete.Click
        DeleteParagelia()
    End Sub

    ''' <summary>
    ''' Deletes an order
    ''' </summary>
    ''' <remarks></remarks>
    Function DeleteParagelia() As Boolean
        ' Returns True after deleting and reloading the orders, and False when the user answers
        ' No. After an exception it shows the error and returns the default False.
        Dim obj As New cPromitheftiParageliaParalavi
        obj.objDB = PubObjDB
        Dim strID As String

        Try
            ' If no order row is active, this throws and the error is shown.
            strID = DGParagelies.ActiveRow.Cells("ID").Text
            Dim iStyle As MsgBoxStyle
            iStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
            If MsgBox(rm.GetString("Q_DELETE_ORDER"), _
                      iStyle, _
                      rm.GetString("DELETE_ORDER")) = MsgBoxResult.No Then obj = Nothing : Return False
            obj.Delete(strID)
            LoadParagelies()
            Return True
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Marks the active order as received today, saves it and charges the supplier.
    ''' </summary>
    Private Sub btnParalavi_Click(sender As Object, e As EventArgs) Handles btnParalavi.Click
        Dim obj As New cPromitheftiParageliaParalavi
        Dim strID As String

        Try
            strID = DGParagelies.ActiveRow.Cells("ID").Text
            obj.objDB = PubObjDB
            obj.LoadObjectWithData(strID)
            obj.EgineParalavi = True
            obj.ImerominiaParalavis = getMySQLDate(Now.Date)
            obj.Modify()
            obj.ChargePromithefti()
            ' All three grids are reloaded: the row moves from orders to receipts, and a new
            ' charge appears.
            LoadParagelies()
            LoadParalaves()
            LoadCharges()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Makes the change of the sort on DG correct
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DGParagelies_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGParagelies.AfterSortChange
        ' Stores the new sort of band 0 for this form.
        SaveGridSort(Me, DGParagelies, 0)
    End Sub

#End Region

End Class
