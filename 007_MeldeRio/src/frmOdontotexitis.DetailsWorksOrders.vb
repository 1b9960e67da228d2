' Edits one record held in objOdontotexnitis and lists its related activities, open orders and
' received orders in bound grids, with captions also set for charges and payments grids. The save
' path runs btnSave_Click, then ValidateStoixeia, then FillObjOdontotexnitis, then Prosthiki or
' Metavoli on the object, and then SendChanges so an open list form reloads. The DataSaved and
' NewRecord properties share state: marking data saved disables Save, enables Delete and clears
' NewRecord, while any edit to a text control marks the data unsaved again. Each grid loader
' clears its dataset, queries rows by objOdontotexnitis.ID, renames the result table to the grid's
' band name and merges it in. InitFormObjects creates the record object and the title helper that
' the other methods use.
Option Strict On

Imports MeldeRio.modPublicVariables
Imports System.ComponentModel
Imports MainWrk
Imports System.Windows.Forms
Imports GenLib.modEnums

Partial Public Class frmOdontotexitis
    Inherits Form

#Region "Form object functions"

    ''' <summary>
    ''' Sets column header captions from the resource manager rm. Bands are looked up by table name,
    ''' so these names must match the TableName values set in the grid loaders below. A missing band
    ''' or column throws on that line, the error is reported, and every caption after it keeps its
    ''' designer text.
    ''' </summary>
    Public Sub LocalizeControls()

        Try
            DGErgasies.DisplayLayout.Bands("OdontotexnitiErgasies").Columns("Description").Header.Caption = rm.GetString("MedicinesDescription")
            DGErgasies.DisplayLayout.Bands("OdontotexnitiErgasies").Columns("Price").Header.Caption = rm.GetString("TIMI_MONADAS")
            DGParagelies.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("ImerominiaParagelias").Header.Caption = rm.GetString("DGChargesTransactionDate")
            DGParagelies.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("Posotita").Header.Caption = rm.GetString("QUANTITY")
            DGParagelies.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("Price").Header.Caption = rm.GetString("TIMI_MONADAS")
            DGParagelies.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("Synolo").Header.Caption = rm.GetString("TOTAL")
            DGParagelies.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("Simioseis").Header.Caption = rm.GetString("DGChargesNotes")
            DGParagelies.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("UBDescriptionErgasias").Header.Caption = rm.GetString("ACTIVITY")
            ' In the received grid the order date gets the ORDER caption, and the receipt date is
            ' added below, because received rows carry both dates while open orders carry only the
            ' order date.
            DGParalaves.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("ImerominiaParagelias").Header.Caption = rm.GetString("ORDER")
            DGParalaves.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("Posotita").Header.Caption = rm.GetString("QUANTITY")
            DGParalaves.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("Price").Header.Caption = rm.GetString("TIMI_MONADAS")
            DGParalaves.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("Synolo").Header.Caption = rm.GetString("TOTAL")
            DGParalaves.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("Simioseis").Header.Caption = rm.GetString("DGChargesNotes")
            DGParalaves.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("UBDescriptionErgasias").Header.Caption = rm.GetString("ACTIVITY")
            DGParalaves.DisplayLayout.Bands("OdontotexnitiParageliesParalave").Columns("ImerominiaParalavis").Header.Caption = rm.GetString("RECEIPT")
            DGCharges.DisplayLayout.Bands("OdontotexnitiXrewseis").Columns("ImerominiaKataxwrisis").Header.Caption = rm.GetString("DGChargesTransactionDate")
            DGCharges.DisplayLayout.Bands("OdontotexnitiXrewseis").Columns("Poso").Header.Caption = rm.GetString("DGChargesTheValue")
            DGCharges.DisplayLayout.Bands("OdontotexnitiXrewseis").Columns("Notes").Header.Caption = rm.GetString("DGChargesNotes")
            DGCharges.DisplayLayout.Bands("OdontotexnitiXrewseis").Columns("UBDescriptionErgasias").Header.Caption = rm.GetString("ACTIVITY")
            DGPayments.DisplayLayout.Bands("OdontotexnitiPlirwmes").Columns("ImerominiaKataxwrisis").Header.Caption = rm.GetString("DGChargesTransactionDate")
            DGPayments.DisplayLayout.Bands("OdontotexnitiPlirwmes").Columns("Poso").Header.Caption = rm.GetString("DGChargesTheValue")
            DGPayments.DisplayLayout.Bands("OdontotexnitiPlirwmes").Columns("Notes").Header.Caption = rm.GetString("DGChargesNotes")
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Sub
    
    ''' <summary>
    ''' Raises all three tab flags in one call.
    ''' </summary>
    Public Sub AllTabsTrue()

        tabErgasies = True
        tabParageliesParalaves = True
        tabLogariasmoi = True

    End Sub
    
#End Region

#Region "Stoixeia Odontotexniti"

    ''' <summary>
    ''' The setter acts on the form only when the value is True: it disables Delete and refreshes
    ''' the caption. Setting False changes just the field, so Delete is enabled again only by the
    ''' DataSaved setter.
    ''' </summary>
    Public Property NewRecord() As Boolean
        Get
            NewRecord = mvarNewRecord
        End Get
        Set(ByVal value As Boolean)
            mvarNewRecord = value
            If value = True Then
                btnDelete.Enabled = False
                UpdateFormTitle()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Saves the form through the record object. A new record is inserted and an existing one is
    ''' updated, and in both cases the list form is refreshed afterwards.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' Leaving on a validation error still runs the Finally block, so the wait cursor is
            ' always restored.
            If ValidateStoixeia() = Validation.Err Then
                Exit Sub
            End If

            FillObjOdontotexnitis(objOdontotexnitis)

            If NewRecord Then
                objOdontotexnitis.Prosthiki()
                SendChanges()
            Else
                objOdontotexnitis.Metavoli()
                SendChanges()
            End If

            ' Through the DataSaved setter this also sets NewRecord to False, so pressing Save
            ' again after more edits updates the row instead of inserting a second one.
            DataSaved = True

            ' Runs after NewRecord has been cleared, so the caption switches from the new-record
            ' wording to the entered name.
            UpdateFormTitle()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Only an empty or all-blank name is rejected, with a message and focus moved to the name box.
    ''' In every other case the function ends without an assignment and returns the default value of
    ''' Validation, and the caller only compares the result with Validation.Err.
    ''' </summary>
    Private Function ValidateStoixeia() As Validation

        If txtOdontotexnitis.Text.Trim = "" Then
            MsgBox(rm.GetString("PLEASE_ENTER_DENT_TECH"), MsgBoxStyle.Exclamation, rm.GetString("CANNOT_SAVE"))
            txtOdontotexnitis.Focus()
            ValidateStoixeia = Validation.Err
        End If

    End Function

    ''' <summary>
    ''' Asks the list form to reload its grid after an insert, update or delete. The call is skipped
    ''' when PubFrmLstOdontotexnites is Nothing.
    ''' </summary>
    Private Sub SendChanges()

        If Not PubFrmLstOdontotexnites Is Nothing Then PubFrmLstOdontotexnites.UpdateGridData()

    End Sub

    ''' <summary>
    ''' Copies every editable control into the record object. The registration date is the only
    ''' field set conditionally. Simioseis is assigned twice, and the text box value written last is
    ''' the one that stays.
    ''' </summary>
    Private Sub FillObjOdontotexnitis(ByRef objOdontotexnitis As cOdontotexnitis)

        With objOdontotexnitis
            .Odontotexnitis = Me.txtOdontotexnitis.Text
            .Dieftinsi = Me.txtDieftinsi.Text
            .EMail = Me.txtEMail.Text
            ' The registration date is set to today's date only when a new record is saved.
            ' Edits keep the date loaded with the record.
            If NewRecord Then .ImerominiaKataxorisis = DataWrk.DataFunctions.getMySQLDate(Date.Now.Date)
            .Istoselida = Me.txtIstoselida.Text
            .NomosPerioxi = Me.txtNomosPerioxi.Text
            .PerTil1 = Me.lblPerTil1.Text
            .PerTil2 = Me.lblPerTil2.Text
            .PerTil3 = Me.lblPerTil3.Text
            .PerTil4 = Me.lblPerTil4.Text
            .Poli = Me.txtPoli.Text
            .Simioseis = ""
            .Til1 = Me.txtTil1.Text
            .Til2 = Me.txtTil2.Text
            .Til3 = Me.txtTil3.Text
            .Til4 = Me.txtTil4.Text
            .TK = Me.txtTK.Text
            .Simioseis = Me.txtSimioseis.Text
            .AFM = Me.txtAFM.Text
            .LogariasmosTrapezas = Me.txtBankAccountNumber.Text
            .Trapeza = Me.txtBankName.Text
        End With

    End Sub

    ''' <summary>
    ''' The reverse of FillObjOdontotexnitis, without the registration date. Each Text assignment
    ''' fires the TextChanged handlers, which set DataSaved to False, so callers have to mark the
    ''' data saved after this method returns.
    ''' </summary>
    Private Sub FillFormWithObjectData()

        With Me.objOdontotexnitis
            Me.txtOdontotexnitis.Text = .Odontotexnitis
            Me.txtDieftinsi.Text = .Dieftinsi
            Me.txtEMail.Text = .EMail
            Me.txtIstoselida.Text = .Istoselida
            Me.txtNomosPerioxi.Text = .NomosPerioxi
            Me.lblPerTil1.Text = .PerTil1
            Me.lblPerTil2.Text = .PerTil2
            Me.lblPerTil3.Text = .PerTil3
            Me.lblPerTil4.Text = .PerTil4
            Me.txtPoli.Text = .Poli
            Me.txtTil1.Text = .Til1
            Me.txtTil2.Text = .Til2
            Me.txtTil3.Text = .Til3
            Me.txtTil4.Text = .Til4
            Me.txtTK.Text = .TK
            Me.txtSimioseis.Text = .Simioseis
            Me.txtBankAccountNumber.Text = .LogariasmosTrapezas
            Me.txtBankName.Text = .Trapeza
            Me.txtAFM.Text = .AFM
        End With

    End Sub

    ''' <summary>
    ''' Loads the record by ID and shows it. DataSaved = True comes after the fill so it overrides
    ''' the unsaved state that the fill's TextChanged events cause, and it also clears NewRecord.
    ''' Errors are passed to the caller rather than shown here.
    ''' </summary>
    Public Sub LoadOdontotexniti(ByVal strID As String)

        Try
            Me.objOdontotexnitis.LipsiStixeiwn(strID)
            FillFormWithObjectData()
            DataSaved = True
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' This setter is the one place that ties the buttons to the saved state. True disables Save,
    ''' enables Delete and ends new-record mode. False only enables Save and leaves Delete as it
    ''' was.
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

    ''' <summary>
    ''' Deletes after the user confirms. The prompt lists the related activities, orders, receipts,
    ''' charges and payments that go with the record. A separate cOdontotexnitis instance performs
    ''' the cascade by the current ID.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim objDel As cOdontotexnitis

        Try

            If MessageBox.Show(rm.GetString("Q_DELETE_DENTAL_TECHNICIAN") & vbCrLf & vbCrLf & rm.GetString("DELETE_DENTAL_TECHNICIAN_AND_RELATED") & vbCrLf & rm.GetString("1_ACTIVITIES") & vbCrLf & rm.GetString("2_ORDERS") & vbCrLf & rm.GetString("3_RECEIPTS") & vbCrLf & rm.GetString("4_CHARGES") & vbCrLf & rm.GetString("5_PAYMENTS"), rm.GetString("DELETE_DENTAL_TECHNICIAN") & Me.objOdontotexnitis.Odontotexnitis, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then Exit Sub

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            objDel = New cOdontotexnitis(PubObjDB)
            objDel.DiagrafiOdontotexnitiKaiSxetikwnEgrafwn(Me.objOdontotexnitis.ID)

            'close form
            SendChanges()
            ' Writes the field directly, not the property, so no buttons or NewRecord change on a
            ' closing form. The Closing handler then sees the data as saved and does not ask its
            ' question.
            mvarDataSaved = True
            Me.Close()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Covers every editable text box and the four lblPerTil labels. The name box also raises
    ''' OdontotexnitisText_Changed, so typing a name both enables Save and updates the caption.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSimioseis.TextChanged, txtTK.TextChanged, txtAFM.TextChanged, txtBankAccountNumber.TextChanged, txtBankName.TextChanged, txtDieftinsi.TextChanged, txtEMail.TextChanged, txtIstoselida.TextChanged, txtNomosPerioxi.TextChanged, txtOdontotexnitis.TextChanged, txtPoli.TextChanged, txtTil1.TextChanged, txtTil2.TextChanged, txtTil3.TextChanged, txtTil4.TextChanged, lblPerTil1.TextChanged, lblPerTil2.TextChanged, lblPerTil3.TextChanged, lblPerTil4.TextChanged
        ' Enabled the Save buttons for modification of data
        DataSaved = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the current name, the new and existing caption texts and the NewRecord flag to
    ''' ofrmTitle, which builds the window caption. Nothing happens while ofrmTitle is Nothing, for
    ''' example if NewRecord is set before InitFormObjects runs.
    ''' </summary>
    Private Sub UpdateFormTitle()

        Try
            If ofrmTitle IsNot Nothing Then
                ofrmTitle.SetfrmCaption(Me, Me.txtOdontotexnitis.Text, rm.GetString("NEW_DENTAL_TECHNICIAN"), rm.GetString("DENTAL_TECHNICIAN"), Me.NewRecord)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
        
    End Sub

    Private Sub OdontotexnitisText_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOdontotexnitis.TextChanged
        UpdateFormTitle()
    End Sub

    ''' <summary>
    ''' Creates the record object bound to PubObjDB and the title helper. Both must exist before any
    ''' load, save or caption update uses them.
    ''' </summary>
    Private Sub InitFormObjects()

        objOdontotexnitis = New cOdontotexnitis(PubObjDB)
        ofrmTitle = New cfrmWorks

    End Sub

    ''' <summary>
    ''' Asks only when changes are unsaved. No is the default button and cancels the close. Yes lets
    ''' the close go ahead, and nothing is saved here.
    ''' </summary>
    Private Sub frmOdontotexnitis_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If Not DataSaved Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, PubAppName)
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If

    End Sub

#End Region

#Region "Activities (Ergasies)"

    ''' <summary>
    ''' Reloads the activities grid and enables the activity Delete button only when the grid has
    ''' rows, so an empty grid offers nothing to delete.
    ''' </summary>
    Public Sub LoadErgasies()

        ErgasiesDataSet1.Clear()
        Me.DGErgasies.Refresh()
        LoadErgasiesGridData()
        Me.DGErgasies.Refresh()
        If Me.DGErgasies.Rows.Count > 0 Then
            Me.btnDeleteErgasia.Enabled = True
        Else
            Me.btnDeleteErgasia.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fetches the activities whose IDPromithefti equals the current record ID. The table is
    ''' renamed to match the grid band, so Merge fills the dataset table of that name and the band
    ''' column captions apply.
    ''' </summary>
    Private Sub LoadErgasiesGridData()

        Dim strSQL As String
        Dim ds As DataSet

        strSQL = "SELECT ID, Description, Price FROM OdontotexnitiErgasies WHERE IDPromithefti=" & objOdontotexnitis.ID
        ds = PubObjDB.GetDataSet(strSQL)
        ds.Tables(0).TableName = "OdontotexnitiErgasies"

        ErgasiesDataSet1.Merge(ds.Tables(0))

    End Sub

    ''' <summary>
    ''' Opens a modal editor for a new activity that is already linked to this record through
    ''' IDPromithefti. CallerForm gives the dialog a reference back to this form.
    ''' </summary>
    Private Sub btnNeaErgasia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNeaErgasia.Click

        Dim objfrmOdontotexnitisErgasia As frmOdontotexnitisErgasia
        Dim objErgasia As cOdontotexnitiErgasia

        objfrmOdontotexnitisErgasia = New frmOdontotexnitisErgasia

        objErgasia = New cOdontotexnitiErgasia
        objErgasia.objDB = PubObjDB
        objErgasia.IDPromithefti = objOdontotexnitis.ID

        objfrmOdontotexnitisErgasia.StartPosition = FormStartPosition.CenterScreen
        objfrmOdontotexnitisErgasia.NewRecord = True
        objfrmOdontotexnitisErgasia.objOdontotexnitiErgasia = objErgasia
        objfrmOdontotexnitisErgasia.CallerForm = Me
        objfrmOdontotexnitisErgasia.ShowDialog()

    End Sub

    ''' <summary>
    ''' The reconnect setting is read before the Try block, so the Finally block restores it on
    ''' every path, including when the user answers No. Reconnect is turned off only for the delete
    ''' itself. Any failure, including having no active row, shows the cannot-delete warning.
    ''' </summary>
    Private Sub btnDeleteErgasia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteErgasia.Click

        Dim objCollection As New cOdontotexnitiErgasia
        Dim IDYliko As String
        Dim NoError As Boolean

        NoError = PubObjDB.TryToReconnect

        objCollection.objDB = PubObjDB

        Try

            IDYliko = DGErgasies.ActiveRow.Cells("ID").Text
            If MsgBox(rm.GetString("Q_DELETE_ACTIVITY"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, rm.GetString("DELETE_ACTIVITY")) = MsgBoxResult.No Then
                objCollection = Nothing
                Exit Sub
            End If

            PubObjDB.TryToReconnect = False
            objCollection.Delete(IDYliko)
            LoadErgasies()

        Catch ex As Exception
            MessageBox.Show(rm.GetString("CANNOT_DELETE_ACTIVITY"), rm.GetString("CANNOT_DELETE"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            PubObjDB.TryToReconnect = NoError
        End Try

    End Sub

    ''' <summary>
    ''' Stores the new sort order of the activities grid under index 0.
    ''' </summary>
    Private Sub DGErgasies_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGErgasies.AfterSortChange

        SaveGridSort(Me, DGErgasies, 0)

    End Sub

    ''' <summary>
    ''' Opens the selected activity for editing. Without an active row it exits, and the Finally
    ''' block still resets the cursor. The order of steps matches LoadOdontotexniti: the dialog is
    ''' filled first and then marked saved, and only then shown.
    ''' </summary>
    Private Sub DGErgasies_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGErgasies.DoubleClick

        Dim objfrmOdontotexnitisErgasia As frmOdontotexnitisErgasia
        Dim objEName As cOdontotexnitiErgasia

        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            If Me.DGErgasies.ActiveRow Is Nothing Then Exit Sub

            objfrmOdontotexnitisErgasia = New frmOdontotexnitisErgasia

            objEName = New cOdontotexnitiErgasia
            objEName.objDB = PubObjDB
            objEName.LoadObjectWithData(Me.DGErgasies.ActiveRow.Cells("ID").Text)

            objfrmOdontotexnitisErgasia.StartPosition = FormStartPosition.CenterScreen
            objfrmOdontotexnitisErgasia.NewRecord = False
            objfrmOdontotexnitisErgasia.objOdontotexnitiErgasia = objEName
            objfrmOdontotexnitisErgasia.CallerForm = Me
            objfrmOdontotexnitisErgasia.FillFormWithObjectData()
            objfrmOdontotexnitisErgasia.DataSaved = True
            objfrmOdontotexnitisErgasia.ShowDialog()

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region

#Region "Paragelies"

    ''' <summary>
    ''' Shows the sum of open orders, from Sum(False, ID), as currency in the current culture, so a
    ''' sum of 12.5 is displayed with two decimals and the local currency symbol. Delete and
    ''' Paralavi are enabled only when open orders exist.
    ''' </summary>
    Public Sub LoadParagelies()

        Dim objParagelies As New cOdontotexnitiParageliaParalavi

        objParagelies.objDB = PubObjDB
        Me.txtParageliesTotal.Text = Format(CDbl(objParagelies.Sum(False, objOdontotexnitis.ID)), "C")

        ParageliesDataSet1.Clear()
        Me.DGParagelies.Refresh()
        LoadParageliesGridData()
        Me.DGParagelies.Refresh()
        If Me.DGParagelies.Rows.Count > 0 Then
            Me.btnParageliesDelete.Enabled = True
            Me.btnParalavi.Enabled = True
        Else
            Me.btnParageliesDelete.Enabled = False
            Me.btnParalavi.Enabled = False
        End If

        objParagelies = Nothing

    End Sub

    ''' <summary>
    ''' Open orders are the rows whose EgineParalavi equals the database-specific false literal from
    ''' DBFace. The newest order is listed first.
    ''' </summary>
    Private Sub LoadParageliesGridData()

        Dim strSQL As String
        Dim ds As DataSet

        strSQL = "SELECT ID, IDYlikou, ImerominiaParagelias, Posotita, Price, Synolo, Simioseis FROM OdontotexnitiParageliesParalave WHERE IDPromithefti=" & objOdontotexnitis.ID & _
                  " AND EgineParalavi = " & PubObjDB.DBFace.GetBool(False) & _
                  " ORDER BY ImerominiaParagelias DESC"
        ds = PubObjDB.GetDataSet(strSQL)
        ds.Tables(0).TableName = "OdontotexnitiParageliesParalave"


        ParageliesDataSet1.Merge(ds.Tables(0))

    End Sub

    ''' <summary>
    ''' Same pattern as LoadParagelies for received rows, with the total taken from Sum(True, ID).
    ''' Only the Delete button of this grid is toggled.
    ''' </summary>
    Public Sub LoadParalaves()

        Dim objParalaves As New cOdontotexnitiParageliaParalavi

        objParalaves.objDB = PubObjDB
        Me.txtParalavesTotal.Text = Format(CDbl(objParalaves.Sum(True, objOdontotexnitis.ID)), "C")

        ParalavesDataSet1.Clear()
        Me.DGParalaves.Refresh()
        LoadParalavesGridData()
        Me.DGParalaves.Refresh()
        If Me.DGParalaves.Rows.Count > 0 Then
            Me.btnParalavesDelete.Enabled = True
        Else
            Me.btnParalavesDelete.Enabled = False
        End If

        objParalaves = Nothing

    End Sub


    ''' <summary>
    ''' Reads the same table as the open orders but keeps the rows with EgineParalavi true, newest
    ''' receipt first. Each grid has its own dataset, so both can use the same table name.
    ''' </summary>
    Private Sub LoadParalavesGridData()

        Dim strSQL As String
        Dim ds As DataSet

        strSQL = "SELECT ID, IDYlikou, ImerominiaParagelias, ImerominiaParalavis, Posotita, Price, Synolo, Simioseis FROM OdontotexnitiParageliesParalave WHERE IDPromithefti=" & objOdontotexnitis.ID & _
                  " AND EgineParalavi = " & PubObjDB.DBFace.GetBool(True) & _
                  " ORDER BY ImerominiaParalavis DESC"
        ds = PubObjDB.GetDataSet(strSQL)
        ds.Tables(0).TableName = "OdontotexnitiParageliesParalave"

        ParalavesDataSet1.Merge(ds.Tables(0))

    End Sub

    ''' <summary>
    ''' Prepares a new order for this record with EgineParalavi False, a quantity of 1, and a
    ''' product list made of this record's activities. The dialog is marked saved before it is
    ''' switched to new-record mode.
    ''' </summary>
    Private Sub btnParageliesAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParageliesAdd.Click

        Dim objFrmParagelies As New frmOdontotexnitisParagelia
        Dim IDPromithefti As String
        Dim objErgasia As cOdontotexnitiErgasia
        Dim objErgasiesCollection As cOdontotexnitiErgasiesCollection
        Dim objCollectionParageliesParalaves As New cOdontotexnitiParageliaParalavi

        objErgasiesCollection = New cOdontotexnitiErgasiesCollection
        objErgasia = New cOdontotexnitiErgasia

        IDPromithefti = objOdontotexnitis.ID
       
        With objCollectionParageliesParalaves
            .objDB = PubObjDB
            .IDPromithefti = IDPromithefti
            .EgineParalavi = False
        End With

        objErgasiesCollection.oDB = PubObjDB
        objErgasiesCollection.LoadYlikaInCollection(IDPromithefti)

        objFrmParagelies.txtPosotita.Text = "1" 'Defaults to one

        objFrmParagelies.StartPosition = FormStartPosition.CenterScreen
        objFrmParagelies.objOdontotexnitiParageliaParalavi = objCollectionParageliesParalaves
        objFrmParagelies.CallerForm = Me
        objFrmParagelies.DataSaved = True
        objFrmParagelies.NewRecord = True

        ' The combo items are the activity objects themselves, not their text, so the dialog can
        ' read the selected activity directly.
        For Each objErgasia In objErgasiesCollection

            objFrmParagelies.cboYliko.Items.Add(objErgasia)

        Next
   

        objFrmParagelies.ShowDialog()

    End Sub

    Private Sub btnParageliesDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParageliesDelete.Click

        DeleteParagelia()

    End Sub

#End Region

#Region "Delete Paragelies"

    ''' <summary>
    ''' Returns True after the order is deleted and the grid reloaded, and False when the user
    ''' answers No. On an error, such as having no active row, the error is shown and the function
    ''' returns the default value False.
    ''' </summary>
    Public Function DeleteParagelia() As Boolean

        Dim objDeleteParagelia As New cOdontotexnitiParageliaParalavi
        Dim IDParagelia As String

        objDeleteParagelia.objDB = PubObjDB

        Try

            IDParagelia = Me.DGParagelies.ActiveRow.Cells("ID").Text
            If MsgBox(rm.GetString("Q_DELETE_ORDER"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, rm.GetString("DELETE_ORDER")) = MsgBoxResult.No Then
                objDeleteParagelia = Nothing
                DeleteParagelia = False
                Exit Function
            End If

            objDeleteParagelia.Delete(IDParagelia)
            LoadParagelies()
            DeleteParagelia = True

        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try

    End Function

#End Region

End Class
