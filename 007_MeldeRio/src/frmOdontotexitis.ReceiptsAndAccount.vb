' Drives the technician form's orders, receipts and account tabs, using the shared PubObjDB
' connection and the current technician in objOdontotexnitis. Grid double-clicks load a record by
' its ID and open a modal editor with CallerForm set to this form, while the add buttons prepare a
' new record and open the same editors. Deleting a receipt or return either deletes the charge
' linked to it or keeps that charge and detaches it by setting its ParalaviID to "-1". Charges
' whose ParalaviID is greater than zero cannot be deleted from the charges grid. Each tab loads
' its grids once, on its first selection, and only after the technician has been saved.
Imports MainWrk
Imports DataWrk
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmOdontotexitis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks the selected order as received: it loads the order, sets the received flag and date,
    ''' saves it, and then charges the technician before refreshing the orders, receipts and charges
    ''' grids. If no row is active, reading ActiveRow throws, and the catch shows the error before
    ''' anything is saved.
    ''' </summary>
    Private Sub btnParalavi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParalavi.Click
        ' Sygkendrwnetai zhthma paralilfeis kai epistrofwn apo to odontotexniti
        Dim strParagelia As String
        Dim objOT_ParageliaParalavi As New cOdontotexnitiParageliaParalavi
        Try
            strParagelia = DGParagelies.ActiveRow.Cells("ID").Text
            With objOT_ParageliaParalavi
                .objDB = PubObjDB
                .LoadObjectWithData(strParagelia)
                .EgineParalavi = True
                ' The receipt date is the value getMySQLDate returns for the current moment.
                .ImerominiaParalavis = DataFunctions.getMySQLDate(Now)
                ' Modify persists the received flag and date before ChargeOdontotexniti runs, so
                ' the charge is created for an order that is already stored as received.
                .Modify()
                .ChargeOdontotexniti()
            End With
            ' Load Paragelies kai Paralavi
            LoadParagelies()
            LoadParalaves()
            LoadCharges()
        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Stores the grid's new sort order through SaveGridSort each time the user re-sorts it.
    ''' </summary>
    Private Sub DGParagelies_AfterSortChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGParagelies.AfterSortChange
        SaveGridSort(Me, DGParagelies, 0)
    End Sub

    ''' <summary>
    ''' Opens the selected order in a modal frmOdontotexnitisParagelia editor, with the materials
    ''' combo filled from the current technician's list.
    ''' </summary>
    Private Sub DGParagelies_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGParagelies.DoubleClick
        Dim strID As String
        Dim objOptXrwsh As frmOdontotexnitisParagelia
        Dim objOdontotexniti As cOdontotexnitiParageliaParalavi
        Dim collOT_Ylika As cOdontotexnitiErgasiesCollection
        Dim ObjOT_Ylika As cOdontotexnitiErgasia

        Try
            ' The wait cursor is reset in Finally, which also runs on the early Exit Sub when no
            ' row is active.
            Cursor.Current = Cursors.WaitCursor

            If DGParagelies.ActiveRow Is Nothing Then
                Exit Sub
            End If

            objOptXrwsh = New frmOdontotexnitisParagelia
            objOdontotexniti = New cOdontotexnitiParageliaParalavi
            collOT_Ylika = New cOdontotexnitiErgasiesCollection
            ObjOT_Ylika = New cOdontotexnitiErgasia

            strID = DGParagelies.ActiveRow.Cells("ID").Text

            'load ola ta pedia toy ergasthriakoy
            With objOdontotexniti
                .objDB = PubObjDB
                .LoadObjectWithData(strID)
            End With

            'Load ylika
            With collOT_Ylika
                .oDB = PubObjDB
                ' The material list is loaded by the current technician's ID, not by anything read
                ' from the order row.
                .LoadYlikaInCollection(objOdontotexnitis.ID)
            End With

            objOptXrwsh.StartPosition = FormStartPosition.CenterScreen

            'Kanei load to antikeimeno kinhshs
            objOptXrwsh.objOdontotexnitiParageliaParalavi = objOdontotexniti
            ' NewRecord False tells the editor that it is editing the loaded order and not
            ' creating one.
            objOptXrwsh.NewRecord = False
            objOptXrwsh.CallerForm = Me

            'fille to combo me ta ylika toy odontotexniti
            For Each ObjOT_Ylika In collOT_Ylika
                ' The combo items are the cOdontotexnitiErgasia objects themselves, not only their
                ' descriptions.
                objOptXrwsh.cboYliko.Items.Add(ObjOT_Ylika)
            Next

            objOptXrwsh.FillFormWithObjectData()
            ' DataSaved is set after FillFormWithObjectData, so the dialog opens in the saved
            ' state even after its fields have been filled.
            objOptXrwsh.DataSaved = True

            objOptXrwsh.ShowDialog()

        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub btnParalavesAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParalavesAdd.Click
        NewPromitheftiParageliaParalaviEpistrofi()
    End Sub

    ''' <summary>
    ''' Prepares an unsaved receipt for the current technician, already flagged as received, and
    ''' opens it in the editor as a new record. When Epistrofi is True, the notes field is prefilled
    ''' with the RETURN_1 text. The add button calls this with the default False.
    ''' </summary>
    Private Sub NewPromitheftiParageliaParalaviEpistrofi(Optional ByVal Epistrofi As Boolean = False)
        'Ftiaxnei neo antikeimeno to opoio tha sthsei sthn new
        Dim objOptXrwsh As New frmOdontotexnitisParagelia
        Dim strIDOdontotexniti As String
        Dim ObjOT_Ylika As cOdontotexnitiErgasia
        Dim collOT_Ylika As cOdontotexnitiErgasiesCollection
        Dim objOdontotexnitiParageliaParalavi As New cOdontotexnitiParageliaParalavi
        collOT_Ylika = New cOdontotexnitiErgasiesCollection
        ObjOT_Ylika = New cOdontotexnitiErgasia
        strIDOdontotexniti = objOdontotexnitis.ID
        With objOdontotexnitiParageliaParalavi
            .objDB = PubObjDB
            .IDPromithefti = strIDOdontotexniti
            .EgineParalavi = True
        End With
        'Load ylika
        With collOT_Ylika
            .oDB = PubObjDB
            .LoadYlikaInCollection(strIDOdontotexniti)
        End With

        ' A new entry starts with a quantity of 1.
        objOptXrwsh.txtPosotita.Text = "1"

        objOptXrwsh.StartPosition = FormStartPosition.CenterScreen

        'Kanei load to antikeimeno kinhshs
        objOptXrwsh.objOdontotexnitiParageliaParalavi = objOdontotexnitiParageliaParalavi
        objOptXrwsh.Epistrofi = Epistrofi
        If Epistrofi Then
            objOptXrwsh.txtSimioseis.Text = rm.GetString("RETURN_1")
        End If
        objOptXrwsh.CallerForm = Me
        objOptXrwsh.DataSaved = True

        ' NewRecord True makes the editor treat the object as one still to be inserted.
        objOptXrwsh.NewRecord = True

        For Each ObjOT_Ylika In collOT_Ylika
            objOptXrwsh.cboYliko.Items.Add(ObjOT_Ylika)
        Next

        objOptXrwsh.ShowDialog()

    End Sub

    Private Sub btnParalavesDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParalavesDelete.Click
        DeleteParalaviOrEpistrofi()
    End Sub

    ''' <summary>
    ''' Deletes the selected receipt or return after two prompts. It returns True only when the
    ''' delete and the follow-up charge handling finish. It returns False on the first No, on
    ''' Cancel, or when an exception is caught and shown, because the function value is then never
    ''' assigned.
    ''' </summary>
    Public Function DeleteParalaviOrEpistrofi() As Boolean

        Dim strActiveID As String
        Dim objOTParalavi As New cOdontotexnitiParageliaParalavi
        objOTParalavi.objDB = PubObjDB
        Dim SynoloParalaviasHEpistrofis As Decimal
        Dim DelMessage, DelMessageTitle, QuestionDeleteRelatedCharge, QuestionTitleDeleteRelatedCharge As String
        Dim myStyle As MsgBoxStyle

        Try
            strActiveID = DGParalaves.ActiveRow.Cells("ID").Text
            ' The sign of Synolo chooses the wording. For example, -25 is treated as a money
            ' return, and 0 or 40 as a receipt.
            SynoloParalaviasHEpistrofis = CDec(DGParalaves.ActiveRow.Cells("Synolo").Value)
            ' YesNo with DefaultButton2 makes No the default button, so pressing Enter does not
            ' delete.
            myStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2

            DelMessage = ""
            DelMessageTitle = ""
            QuestionDeleteRelatedCharge = ""

            'Minima kai titlos analoga me to ean einai paralavh h epistrofh
            If SynoloParalaviasHEpistrofis < 0 Then 'Paraexei Epistrofh xrhmatwn
                DelMessage = rm.GetString("Q_DELETE_RETURN")  'Θέλετε να διαγράψετε αυτήν την επιστροφή χρημάτων από τον Odontotexniti?
                DelMessageTitle = rm.GetString("DELETE_RETURN")  'Διαγραφή Επιστροφής
                QuestionDeleteRelatedCharge = rm.GetString("Q_DELETE_RELATED_CHARGE_WITH_RETURN")  'Θέλετε να διαγραφεί η χρέωση του Odontotexniti που σχετίζεται με την επιστροφή αυτή?
            Else
                DelMessage = rm.GetString("Q_DELETE_RECEIPT")  'Θέλετε να διαγράψετε την παραλαβή αω τον Odontotexniti?
                DelMessageTitle = rm.GetString("DELETE_RECEIPT")  'Διαγραφή Παραλαβής
                QuestionDeleteRelatedCharge = rm.GetString("Q_DELETE_RELATED_CHARGE")  'Θέλετε να διαγράψετε την αντίστοιχη χρέωση του Odontotexniti στα Χρεώσεις?
            End If

            If MsgBox(DelMessage, myStyle, DelMessageTitle) = MsgBoxResult.No Then
                objOTParalavi = Nothing
                Return False
            End If

            ' if delete ... tote ebfanizetai entolh an thelei na svisei h xrewsh tou odontotexniti
            Dim myStyle2 As MsgBoxStyle
            Dim toBeDeletedID As MsgBoxResult
            Dim YesNoQuestionTitle As String = rm.GetString("DELETE_RELATED_CHARGE") 'Διαγραφή Συναφής Χρέωσης

            ' OkCancel (1) plus AbortRetryIgnore (2) adds up to 3, the YesNoCancel value, so the
            ' box offers Yes, No and Cancel with the Critical icon. Yes deletes the linked charge,
            ' No keeps it, and Cancel stops before anything is deleted.
            myStyle2 = MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore
            toBeDeletedID = MsgBox(QuestionDeleteRelatedCharge, myStyle2, YesNoQuestionTitle)


            If toBeDeletedID = MsgBoxResult.Cancel Then
                Return False
            End If


            Dim strNotesCHARGE As String
            Dim CurrentYlikoID As String

            ' The record is loaded before Delete so that its IDYlikou is still available for the
            ' note written on a charge that is kept.
            objOTParalavi.LoadObjectWithData(strActiveID)
            CurrentYlikoID = objOTParalavi.IDYlikou
            ' The receipt row is deleted before the linked charge is handled, so an exception in
            ' the charge step leaves the receipt deleted.
            objOTParalavi.Delete(strActiveID)


            ' The linked charge is looked up by the deleted receipt's ID, which the charge keeps
            ' in ParalaviID.
            If toBeDeletedID = MsgBoxResult.Yes Then 'To divas na svistei

                Dim objOTCharge As New cOdontotexnitiXrewsi
                objOTCharge.objDB = PubObjDB

                'Loading tou Object Charge
                objOTCharge.LoadObjectWithDataFromParalaviID(strActiveID)

                'DELETE tou Charge
                objOTCharge.Delete(objOTCharge.ID)
                LoadCharges()

            Else 'To Valame sto paliavoliko

                ' No branch: the charge stays on the account, but it is annotated and detached
                ' from the deleted receipt.
                Dim objOTXrewsh As New cOdontotexnitiXrewsi
                Dim objOdntotYliko As New cOdontotexnitiErgasia

                objOTXrewsh.objDB = PubObjDB
                'Loading tou Object Charge
                objOTXrewsh.LoadObjectWithDataFromParalaviID(strActiveID)

                ' Fetch Description Erg/ou gia na to exei sto palaioliko
                Dim strPerigrafiErgasias As String = objOdntotYliko.GetErgasiasDescription(CurrentYlikoID, PubObjDB)

                'Fill to Palaio liko tou Charge
                If CDec(objOTXrewsh.Poso) < 0 Then
                    ' The note starts with the current date and time, then the deleted-return
                    ' text, the material description and the kept-charge text. A negative Poso
                    ' selects the return wording.
                    strNotesCHARGE = DateTime.Now.ToString & ", " & rm.GetString("RETURN_DELETED") & strPerigrafiErgasias & rm.GetString("BUT_KEEP_CHARGE")
                    ' H Epitrofh: .... svistike alla h xrewsh tou odontntexniti diatirithike
                Else
                    strNotesCHARGE = DateTime.Now.ToString & ", " & rm.GetString("RECEIPT_DELETED") & strPerigrafiErgasias & rm.GetString("BUT_KEEP_CHARGE")
                    ' H Paralavh: .... svistike alla h xrewsh tou odontntexniti diatirithike
                End If

                ' The new note is placed above the existing notes with a blank line between them,
                ' so earlier notes are kept below it.
                objOTXrewsh.Notes = strNotesCHARGE & vbCrLf & vbCrLf & objOTXrewsh.Notes ' krata kai to palio liko apo katw

                ' A ParalaviID of "-1" marks a charge that has no receipt. Such a charge then
                ' shows no material description in the charges grid and can be deleted there.
                objOTXrewsh.ParalaviID = "-1"

                objOTXrewsh.Modify()
                LoadCharges()
            End If

            'Load Paragelies kai Paralaves
            LoadParalaves()

            ' Reached only after every step has succeeded, and this is the only place the function
            ' value is set to True.
            DeleteParalaviOrEpistrofi = True

        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Stores the receipts grid's sort order whenever it changes.
    ''' </summary>
    Private Sub DGParalaves_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGParalaves.AfterSortChange
        SaveGridSort(Me, DGParalaves, 0)
    End Sub

    ''' <summary>
    ''' Opens the selected receipt or return for editing. Unlike the orders grid, it lets the editor
    ''' fill its own materials combo through LoadCboYlika.
    ''' </summary>
    Private Sub DGParalaves_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGParalaves.DoubleClick
        ' Edit paralaves kai epistrofes

        Dim strID As String
        Dim objOptXrwsh As frmOdontotexnitisParagelia
        Dim objOdontotexniti As cOdontotexnitiParageliaParalavi

        Try
            Cursor.Current = Cursors.WaitCursor

            If DGParalaves.ActiveRow Is Nothing Then
                Exit Sub
            End If

            objOptXrwsh = New frmOdontotexnitisParagelia
            objOdontotexniti = New cOdontotexnitiParageliaParalavi

            strID = DGParalaves.ActiveRow.Cells("ID").Text

            'load ola ta pedia toy ergasthriakoy
            With objOdontotexniti
                .objDB = PubObjDB
                .LoadObjectWithData(strID)
            End With

            objOptXrwsh.StartPosition = FormStartPosition.CenterScreen

            'Kanei load to antikeimeno kinhshs
            objOptXrwsh.objOdontotexnitiParageliaParalavi = objOdontotexniti
            objOptXrwsh.NewRecord = False
            objOptXrwsh.CallerForm = Me

            'fille to combo me ta ylika toy odontotexniti
            objOptXrwsh.LoadCboYlika()
            objOptXrwsh.FillFormWithObjectData()
            objOptXrwsh.DataSaved = True

            objOptXrwsh.ShowDialog()

        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' For each row, looks up the material description by the row's IDYlikou, which means one
    ''' database lookup per initialized row. Any error is shown for that row alone.
    ''' </summary>
    Private Sub DGParagelies_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DGParagelies.InitializeRow
        Try
            Dim objOTYliko As New cOdontotexnitiErgasia
            e.Row.Cells("UBDescriptionErgasias").Value = objOTYliko.GetErgasiasDescription(e.Row.Cells("IDYlikou").Text, PubObjDB)
        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same per-row description lookup as the orders grid, applied to receipts and returns.
    ''' </summary>
    Private Sub DGParalaves_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DGParalaves.InitializeRow
        Try
            Dim objOTYliko As New cOdontotexnitiErgasia
            e.Row.Cells("UBDescriptionErgasias").Value = objOTYliko.GetErgasiasDescription(e.Row.Cells("IDYlikou").Text, PubObjDB)
        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        End Try
    End Sub

    ' __________________________________________________________ леяос моно ΛΟΓΑΡΙΑΣΜΟΣ ____________________________________________________________
    ' __________________________________________________________ леяос моно ΛΟΓΑΡΙΑΣΜΟΣ ____________________________________________________________
    ' __________________________________________________________ леяос моно ΛΟΓΑΡΙΑΣΜΟΣ ____________________________________________________________

    Public Sub LoadCharges()
        'Κάνει το Load στον πίνακα
        Dim objOdontotexnitiXrewsi As New cOdontotexnitiXrewsi
        ' Sum gives the technician's total charges. The raw value goes into Tag for the balance
        ' calculation, and the currency-formatted text goes into Text.
        objOdontotexnitiXrewsi.objDB = PubObjDB
        txtChargesSum.Tag = objOdontotexnitiXrewsi.Sum(objOdontotexnitis.ID)
        txtChargesSum.Text = Format(CDbl(txtChargesSum.Tag), "C")
        ' The balance is recalculated here, so it stays current after any change to the charges.
        LoadChargesAndPaymentsTotal()

        ' The typed dataset is cleared before the merge, so a reload replaces the rows instead of
        ' adding to them.
        XrewseisDataSet1.Clear()
        DGCharges.Refresh()
        LoadXrewseisGridData()
        DGCharges.Refresh()
        ' Delete is enabled only when the grid has rows.
        If DGCharges.Rows.Count > 0 Then
            btnDeleteCharge.Enabled = True
        Else
            btnDeleteCharge.Enabled = False
        End If
        objOdontotexnitiXrewsi = Nothing
    End Sub

    ''' <summary>
    ''' Loads the current technician's charges into XrewseisDataSet1, newest first. ParalaviID is
    ''' included for DGCharges_InitializeRow and the delete check.
    ''' </summary>
    Private Sub LoadXrewseisGridData()
        'Κάνει το Load στον πίνακα
        Dim strSQL As String
        Dim dsX As DataSet
        Dim lngHostID As Long

        ' If the ID does not parse, TryParse leaves lngHostID at 0 and the query filters on
        ' HostID=0. The parsed number, not the raw string, is what goes into the SQL.
        Long.TryParse(objOdontotexnitis.ID, lngHostID)

        strSQL = "SELECT ID, ImerominiaKataxwrisis, Poso, Notes,ParalaviID FROM OdontotexnitiXrewseis" & _
        " WHERE HostID=" & lngHostID.ToString() & _
        " ORDER BY ImerominiaKataxwrisis Desc"

        dsX = PubObjDB.GetDataSet(strSQL)

        ' The table is renamed so that Merge puts its rows into the typed dataset's table of the
        ' same name.
        dsX.Tables(0).TableName = "OdontotexnitiXrewseis"

        XrewseisDataSet1.Merge(dsX.Tables(0))
    End Sub


    ''' <summary>
    ''' Mirrors LoadCharges for payments: the total goes into Tag and Text, the balance is
    ''' refreshed, and the grid is reloaded and its delete button toggled.
    ''' </summary>
    Public Sub LoadPayments()
        Dim objOdontotexnitiPlirwmi As New cOdontotexnitiPlirwmi
        objOdontotexnitiPlirwmi.objDB = PubObjDB
        txtPaymentsSum.Tag = objOdontotexnitiPlirwmi.Sum(objOdontotexnitis.ID)
        txtPaymentsSum.Text = Format(CDbl(txtPaymentsSum.Tag), "C")
        LoadChargesAndPaymentsTotal()
        PlirwmesDataSet1.Clear()
        DGPayments.Refresh()
        LoadPaymentsGridData()
        DGPayments.Refresh()
        If DGPayments.Rows.Count > 0 Then
            btnDeletePayment.Enabled = True
        Else
            btnDeletePayment.Enabled = False
        End If
        objOdontotexnitiPlirwmi = Nothing
    End Sub

    ''' <summary>
    ''' Loads the current technician's payments, newest first, with the same HostID parsing as the
    ''' charges query.
    ''' </summary>
    Private Sub LoadPaymentsGridData()
        Dim strSQL As String
        Dim dsP As DataSet
        Dim lngHostID As Long

        Long.TryParse(objOdontotexnitis.ID, lngHostID)

        strSQL = "SELECT ID, ImerominiaKataxwrisis, Poso, Notes FROM OdontotexnitiPlirwmes" & _
        " WHERE HostID=" & lngHostID.ToString() & _
        " ORDER BY ImerominiaKataxwrisis DESC"

        dsP = PubObjDB.GetDataSet(strSQL)

        dsP.Tables(0).TableName = "OdontotexnitiPlirwmes"

        ' Merge fills the typed table whose name was set just above.
        PlirwmesDataSet1.Merge(dsP.Tables(0))

    End Sub

    ''' <summary>
    ''' Balance equals charges minus payments, read from the raw Tag values. CDbl of an unset Tag
    ''' gives 0, so after LoadCharges alone the payments side counts as 0 until LoadPayments runs.
    ''' For example, 150 in charges and 100 in payments display as 50 in currency format.
    ''' </summary>
    Private Sub LoadChargesAndPaymentsTotal()
        txtChargesPaymentsSum.Text = Format(CDbl(txtChargesSum.Tag) - CDbl(txtPaymentsSum.Tag), "C")
    End Sub

    ''' <summary>
    ''' Opens the charge editor for a new charge belonging to the current technician.
    ''' </summary>
    Private Sub btnNewCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCharge.Click
        'Ftiaxnei neo record to opoio tha sthsei sthn new
        Dim objOXrewsh As New frmOdontotexntisXrewsi
        Dim strIDOdontotexniti As String
        Dim objOdXrewsh As New cOdontotexnitiXrewsi

        strIDOdontotexniti = objOdontotexnitis.ID

        With objOdXrewsh
            .objDB = PubObjDB
            .HostID = strIDOdontotexniti
            ' A new manual charge is not tied to any receipt, so it gets "-1" and can later be
            ' deleted from the charges grid.
            .ParalaviID = "-1"
        End With

        objOXrewsh.StartPosition = FormStartPosition.CenterScreen

        'Kanei load to antikeimeno kinhshs
        objOXrewsh.objOdontotexnitiXrewsi = objOdXrewsh
        objOXrewsh.CallerForm = Me
        objOXrewsh.DataSaved = True

        objOXrewsh.NewRecord = True

        objOXrewsh.ShowDialog()
    End Sub

    Private Sub DGCharges_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGCharges.AfterSortChange
        SaveGridSort(Me, DGCharges, 0)
    End Sub

    ''' <summary>
    ''' Loads the selected charge by ID and opens it in the charge editor as an existing record. The
    ''' wait cursor is reset in Finally.
    ''' </summary>
    Private Sub DGCharges_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGCharges.DoubleClick
        Dim strID As String
        Dim objOXrewsh As frmOdontotexntisXrewsi
        Dim objOTXrewsh As cOdontotexnitiXrewsi

        Try
            Cursor.Current = Cursors.WaitCursor

            If DGCharges.ActiveRow Is Nothing Then
                Exit Sub
            End If

            objOXrewsh = New frmOdontotexntisXrewsi
            objOTXrewsh = New cOdontotexnitiXrewsi
            strID = DGCharges.ActiveRow.Cells("ID").Text

            'load ola ta pedia ths xrewshs
            With objOTXrewsh
                .objDB = PubObjDB
                .LoadObjectWithData(strID)
            End With

            objOXrewsh.StartPosition = FormStartPosition.CenterScreen

            'Kanei load to antikeimeno kinhshs
            objOXrewsh.objOdontotexnitiXrewsi = objOTXrewsh
            objOXrewsh.NewRecord = False
            objOXrewsh.CallerForm = Me

            objOXrewsh.FillFormWithObjectData()
            objOXrewsh.DataSaved = True

            objOXrewsh.ShowDialog()

        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only charges tied to a receipt get a material description. Rows with "-1" keep the cell
    ''' empty, and the description is looked up from the receipt ID.
    ''' </summary>
    Private Sub DGCharges_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DGCharges.InitializeRow
        Try
            Dim strParalaviID As String = e.Row.Cells("ParalaviID").Text

            If strParalaviID <> "-1" Then
                Dim objOdXrewsh As New cOdontotexnitiXrewsi
                e.Row.Cells("UBDescriptionErgasias").Value = objOdXrewsh.LipsiDescriptionYlikou(strParalaviID, PubObjDB)
            End If
        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected charge unless it belongs to a receipt or return.
    ''' </summary>
    Private Sub btnDeleteCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCharge.Click
        'Διαγραφή και ενημέρωση 
        Dim objOXrewsh As New cOdontotexnitiXrewsi
        Dim strActiveID As String
        objOXrewsh.objDB = PubObjDB

        Try
            strActiveID = DGCharges.ActiveRow.Cells("ID").Text

            'Load to activeRecord gia na eleksoyme ean eixe antistoixisei paralaviID
            objOXrewsh.LoadObjectWithData(strActiveID)

            ' Αυτοί δεν διαγράφονται γιατί 
            ' Αντιστοιχίζονται σε παραλαβή παραγγελίας.
            If CLng(objOXrewsh.ParalaviID) > 0 Then
                Dim strMessageDELCHARGE, TitleDELCHARGE As String
                Dim MyStyleDELCHARGE As MsgBoxStyle

                'Δεν μπορείτε να διαγράψετε αυτή τη χρέωση γιατί αντιστοιχίζαται σε καταχωρημένη παραλαβή ή επιστροφή.
                'Για να σιγουρευτείτε ότι η χρέωση είναι σωστή: 
                '_ Ορίστε τη χρέωση στο 0 €
                '_ ή διαγράψτε την καταχωρισμένη παραλαβή/επιστροφή

                strMessageDELCHARGE = rm.GetString("CANNOT_DELETE_CHARGE_REL_RECEIPT_ACTIVITY") & vbCrLf & vbCrLf & _
                                      rm.GetString("PROPOSED_SOLUTIONS") & vbCrLf & rm.GetString("SET_CHARGE_TO_ZEO") & vbCrLf & rm.GetString("2_DELETE_REL_ORDER")
                TitleDELCHARGE = rm.GetString("DEL_CHARGE")  'Διαγραφή Χρέωσης
                MyStyleDELCHARGE = MsgBoxStyle.Information
                MsgBox(strMessageDELCHARGE, MyStyleDELCHARGE, TitleDELCHARGE)

            Else
                Dim myStyle As MsgBoxStyle
                Dim Msg, MsgTitle As String

                ' No is the default button for this confirmation.
                myStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2

                Msg = rm.GetString("Q_DELETE_CHARGE")   'Θέλετε να διαγράψετε αυτή την χρέωση στον Odontotexniti?
                MsgTitle = rm.GetString("DEL_CHARGE")   'Διαγραφή Χρέωσης

                If MsgBox(Msg, myStyle, MsgTitle) = MsgBoxResult.No Then
                    objOXrewsh = Nothing
                    Exit Sub
                End If

                'Delete ton xrewsh
                objOXrewsh.Delete(strActiveID)

                ' Reloads the charges, which also recalculates the balance.
                LoadCharges()
            End If

        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected payment after a confirmation whose default is No. Payments have no link
    ''' check like charges do.
    ''' </summary>
    Private Sub btnDeletePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePayment.Click
        'Διαγραφή και ενημέρωση 
        Dim objOPlirwmi As New cOdontotexnitiPlirwmi
        objOPlirwmi.objDB = PubObjDB

        Dim strActiveID As String
        Try
            strActiveID = DGPayments.ActiveRow.Cells("ID").Text

            Dim myStyle As MsgBoxStyle
            Dim Msg, MsgTitle As String

            myStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2

            Msg = rm.GetString("Q_DELETE_PAYMENT")
            MsgTitle = rm.GetString("DELETE_PAYMENT")

            If MsgBox(Msg, myStyle, MsgTitle) = MsgBoxResult.No Then
                objOPlirwmi = Nothing
                Exit Sub
            End If

            'Delete tin plirwmi
            objOPlirwmi.Delete(strActiveID)

            ' LoadPayments refreshes the payments total, the balance and the grid.
            LoadPayments()

        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the payment editor for a new payment belonging to the current technician.
    ''' </summary>
    Private Sub btnNewPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewPayment.Click
        'Ftiaxnei neo record to opoio tha sthsei sthn new
        Dim objOPlirwmi As New frmOdontotexnitiPlirwmi
        Dim strIDOdontotexniti As String
        Dim objOdPlirwmi As New cOdontotexnitiPlirwmi

        strIDOdontotexniti = objOdontotexnitis.ID

        objOdPlirwmi.objDB = PubObjDB
        objOdPlirwmi.HostID = strIDOdontotexniti

        objOPlirwmi.StartPosition = FormStartPosition.CenterScreen

        'Kanei load to antikeimeno kinhshs
        objOPlirwmi.objOdontotexnitiPlirwmi = objOdPlirwmi
        objOPlirwmi.CallerForm = Me
        objOPlirwmi.DataSaved = True

        objOPlirwmi.NewRecord = True

        objOPlirwmi.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads each tab's data lazily, once per tab, and keeps new records on the first tab. Setting
    ''' SelectedIndex back to 0 raises this event again, and that second call does nothing, because
    ''' index 0 with NewRecord True matches neither branch.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' an einai new tote na fortonei sto prwto tab
        ' an den ine new tote na ginei select sto tab pou exei epileksei 
        If NewRecord And TabControl1.SelectedIndex > 0 Then
            TabControl1.Visible = False
            TabControl1.SelectedIndex = 0
            TabControl1.Visible = True
            ' The message asks the user to save the record first, since the other tabs need a
            ' stored technician ID.
            MessageBox.Show(rm.GetString("SAVE_RECORD_FIRST_P1") & vbCrLf & rm.GetString("SAVE_RECORD_FIRST_P2"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Not NewRecord Then
            ' The saved state is captured here and restored after loading, so filling grids does
            ' not mark the form as changed.
            Dim BoolDataSaved As Boolean = DataSaved
            ' To fortwma twn tab den allazei thn katastash DataSaved

            Select Case TabControl1.SelectedIndex

                ' Tab 1 loads the work list, tab 2 the orders and receipts, and tab 3 the charges
                ' and payments. Each one loads only while its flag is False, and the flag is then
                ' set.
                Case 1
                    If Not tabErgasies Then
                        LoadErgasies()
                        tabErgasies = True
                    End If
                Case 2
                    If Not tabParageliesParalaves Then
                        LoadParagelies()
                        LoadParalaves()
                        tabParageliesParalaves = True
                    End If
                Case 3
                    If Not tabLogariasmoi Then
                        LoadCharges()
                        ' Charges are loaded before payments, so the balance is final only after
                        ' LoadPayments sets the payments Tag.
                        LoadPayments()
                        tabLogariasmoi = True
                    End If
                Case Else

            End Select
            DataSaved = BoolDataSaved
        End If
    End Sub


    ''' <summary>
    ''' Sets the four phone labels from the resource strings.
    ''' </summary>
    Public Sub InitControlValues()
        lblPerTil1.Text = rm.GetString("OIKIAS") ' Οικίας 
        lblPerTil2.Text = rm.GetString("ERGASIAS")
        lblPerTil3.Text = rm.GetString("KINITO")
        lblPerTil4.Text = rm.GetString("FAX")
    End Sub

    ''' <summary>
    ''' Restores the saved window position and registers the form in PubFormsCollection. The Closed
    ''' handler undoes both.
    ''' </summary>
    Private Sub frmOdontotexitis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
        PubFormsCollection.Add(Me)
    End Sub

    Private Sub DGPayments_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGPayments.AfterSortChange
        SaveGridSort(Me, DGPayments, 0)
    End Sub

    ''' <summary>
    ''' Loads the selected payment by ID and opens it in the payment editor as an existing record.
    ''' </summary>
    Private Sub DGPayments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGPayments.DoubleClick
        Dim objOPlirwmi As frmOdontotexnitiPlirwmi
        Dim objOdontotexnitiPlirwmi As cOdontotexnitiPlirwmi

        Try
            Cursor.Current = Cursors.WaitCursor

            If DGPayments.ActiveRow Is Nothing Then
                Exit Sub
            End If

            objOPlirwmi = New frmOdontotexnitiPlirwmi
            objOdontotexnitiPlirwmi = New cOdontotexnitiPlirwmi

            'load ola ta pedia ths plirwmhs
            With objOdontotexnitiPlirwmi
                .objDB = PubObjDB
                .LoadObjectWithData(DGPayments.ActiveRow.Cells("ID").Text)
            End With

            objOPlirwmi.StartPosition = FormStartPosition.CenterScreen

            'Kanei load to antikeimeno kinhshs
            objOPlirwmi.objOdontotexnitiPlirwmi = objOdontotexnitiPlirwmi
            objOPlirwmi.NewRecord = False
            objOPlirwmi.CallerForm = Me

            objOPlirwmi.FillFormWithObjectData()
            objOPlirwmi.DataSaved = True

            objOPlirwmi.ShowDialog()

        Catch Ex As System.Exception
            PubObjErr.ShowBadError(Ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Saves the window position and removes the form from PubFormsCollection, reversing the Load
    ''' handler.
    ''' </summary>
    Private Sub frmOdontotexitis_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
        PubFormsCollection.Remove(Me)
    End Sub

    ''' <summary>
    ''' Read-only access to the technician object whose ID the loaders and new-record handlers here
    ''' use.
    ''' </summary>
    Public ReadOnly Property frmObjOdontotexnitis() As cOdontotexnitis
        Get
            Return objOdontotexnitis
        End Get
    End Property


    ''' <summary>
    ''' On each resize, calls ResizeUltraGridCollumn with the grid's Description column.
    ''' </summary>
    Private Sub DGErgasies_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGErgasies.Resize
        ResizeUltraGridCollumn(DGErgasies, "Description", 1)
    End Sub

    Private Sub DGParagelies_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGParagelies.Resize
        ResizeUltraGridCollumn(DGParagelies, "Simioseis", 1)
    End Sub

    Private Sub DGParalaves_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGParalaves.Resize
        ' The receipts grid passes 100 where the other grids pass 1.
        ResizeUltraGridCollumn(DGParalaves, "Simioseis", 100)
    End Sub


    Private Sub DGCharges_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGCharges.Resize
        ResizeUltraGridCollumn(DGCharges, "Notes", 1)
    End Sub

    Private Sub DGPayments_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGPayments.Resize
        ResizeUltraGridCollumn(DGPayments, "Notes", 1)
    End Sub

    ''' <summary>
    ''' Applies the saved sort to the work grid when this tab page's window handle is created,
    ''' through LoadGridSort.
    ''' </summary>
    Private Sub TabPage5_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.HandleCreated
        LoadGridSort(Me, DGErgasies, 0, True)
    End Sub
End Class
