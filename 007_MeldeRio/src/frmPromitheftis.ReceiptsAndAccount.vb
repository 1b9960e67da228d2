' Runs the receipt, charge and payment parts of the frmPromitheftis form, with all data loaded
' through PubObjDB for the record held in objPromitheftis. Grid double-clicks and the "new"
' buttons load or create a business object, hand it to a modal detail dialog together with
' CallerForm = Me, and show that dialog. Deleting a receipt or return can also delete its linked
' charge, or keep the charge and unlink it, and then both grids are reloaded. Charge and payment
' totals are kept as raw numbers in the Tag of their sum text boxes, and the balance is their
' difference. The data for each tab loads only the first time that tab is selected, and grid sort
' orders are saved on every sort change and restored when a tab page's handle is created.
Imports MainWrk

Partial Public Class frmPromitheftis
    Inherits System.Windows.Forms.Form

#Region "Private variables"

    ' Flags gia to an exei fortwthei to sugkekrimeno tab

#End Region
#Region "Click of buttons in DGParagelia"
    ''' <summary>
    ''' Opens the selected DGParagelies row in an existing-record frmPromitheftisParagelia dialog.
    ''' The item combo is filled with every item loaded for objPromitheftis.ID before
    ''' FillFormWithObjectData runs. DataSaved is set only after that fill, so the dialog opens with
    ''' no pending changes.
    ''' </summary>
    Private Sub DGParagelies_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGParagelies.DoubleClick
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Exit Sub inside Try still runs the Finally block, so the cursor is restored even
            ' when no row is active.
            If DGParagelies.ActiveRow Is Nothing Then Exit Sub
            Dim frmParagelia As New frmPromitheftisParagelia
            Dim ParaggeliaID As String = DGParagelies.ActiveRow.Cells("ID").Text
            Dim objParagelia As New cPromitheftiParageliaParalavi
            objParagelia.objDB = PubObjDB
            objParagelia.LoadObjectWithData(ParaggeliaID)

            Dim objYlika As New cPromitheftiYlikaCollection
            Dim objYliko As New cPromitheftiYliko

            objYlika.oDB = PubObjDB
            objYlika.LoadYlikaInCollection(objPromitheftis.ID)

            frmParagelia.StartPosition = FormStartPosition.CenterScreen
            frmParagelia.objPromitheftiParageliaParalavi = objParagelia
            frmParagelia.NewRecord = False
            frmParagelia.CallerForm = Me

            For Each objYliko In objYlika
                frmParagelia.cboYliko.Items.Add(objYliko)
            Next

            frmParagelia.FillFormWithObjectData()
            frmParagelia.DataSaved = True
            frmParagelia.ShowDialog()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region
#Region "Click of buttons in DGParalaves"
    Private Sub btnParalavesAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParalavesAdd.Click
        NewPromitheftiParageliaParalaviEpistrofi(False)
    End Sub

    ''' <summary>
    ''' Builds a new receipt (Epistrofi False) or return (Epistrofi True) for objPromitheftis and
    ''' shows it in frmPromitheftisParagelia. EgineParalavi is preset to True, and the quantity box
    ''' defaults to "1". Unlike the double-click handlers, this has no Try block, so load errors
    ''' propagate to the caller.
    ''' </summary>
    Private Sub NewPromitheftiParageliaParalaviEpistrofi(Optional ByVal Epistrofi As Boolean = False)
        Dim frmParalavi As New frmPromitheftisParagelia
        Dim IDPromithefti As String = objPromitheftis.ID
        Dim objParalavi As New cPromitheftiParageliaParalavi

        objParalavi.objDB = PubObjDB
        objParalavi.IDPromithefti = IDPromithefti
        objParalavi.EgineParalavi = True

        Dim objYlika As New cPromitheftiYlikaCollection
        Dim objYliko As New cPromitheftiYliko
        objYlika.oDB = PubObjDB
        objYlika.LoadYlikaInCollection(IDPromithefti)
        frmParalavi.txtPosotita.Text = "1"

        frmParalavi.StartPosition = FormStartPosition.CenterScreen

        frmParalavi.objPromitheftiParageliaParalavi = objParalavi
        frmParalavi.Epistrofi = Epistrofi

        ' A return starts with the RETURN_1 resource text already in its notes.
        If Epistrofi Then frmParalavi.txtSimioseis.Text = rm.GetString("RETURN_1")
        ' Ypenthumizw sto kainourio paraliptes oti eimaste sth forma toy Promitheuth
        frmParalavi.CallerForm = Me
        frmParalavi.DataSaved = True
        frmParalavi.NewRecord = True

        For Each objYliko In objYlika
            frmParalavi.cboYliko.Items.Add(objYliko)
        Next
        frmParalavi.ShowDialog()
    End Sub

    Private Sub btnParalavesDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParalavesDelete.Click
        DeleteParalaviOrEpistrofi()
    End Sub

    ''' <summary>
    ''' Deletes the selected DGParalaves row after two prompts. It returns True after a delete, and
    ''' False when the user declines or cancels. On an exception the error is shown and the function
    ''' falls through, returning the default False. With no active row, the ActiveRow access throws
    ''' and ends up in that same error path.
    ''' </summary>
    Public Function DeleteParalaviOrEpistrofi() As Boolean
        Dim objParalavi As New cPromitheftiParageliaParalavi
        objParalavi.objDB = PubObjDB
        Try
            Dim ID As String
            ID = DGParalaves.ActiveRow.Cells("ID").Text

            Dim ParalavesDeleteTypeMessage As String = ""
            Dim ParalavesValue As Decimal = DGParalaves.ActiveRow.Cells("Synolo").Value

            Dim msgStyle As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2

            Dim Message_Title As String = ""
            Dim FirstQuestionText As String = ""
            Dim SecondQuestionText As String = ""
            ' The sign of the row's Synolo picks the wording. For example, Synolo -20 is treated
            ' as a return and 35 as a receipt. A total of 0 counts as a receipt.
            If ParalavesValue < 0 Then
                FirstQuestionText = rm.GetString("Q_DELETE_RETURN")
                Message_Title = rm.GetString("DELETE_RETURN")
                SecondQuestionText = rm.GetString("Q_DELETE_RELATED_CHARGE_WITH_RETURN")
            Else
                FirstQuestionText = rm.GetString("Q_DELETE_RECEIPT")
                Message_Title = rm.GetString("DELETE_RECEIPT")
                SecondQuestionText = rm.GetString("Q_DELETE_RELATED_CHARGE")
            End If

            If MsgBox(FirstQuestionText, msgStyle, Message_Title) = MsgBoxResult.No Then
                objParalavi = Nothing
                Return False
            End If

            Dim msgResponse As MsgBoxResult
            Dim DeleteTitle As String = rm.GetString("DELETE_RELATED_CHARGE")

            ' OkCancel (1) Or AbortRetryIgnore (2) combine to 3, the YesNoCancel button set. So
            ' the prompt offers Yes (delete the linked charge), No (keep it) and Cancel.
            Dim msgMyStyle As MsgBoxStyle = MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Critical
            msgResponse = MsgBox(SecondQuestionText, msgMyStyle, DeleteTitle)

            ' Cancel leaves without touching any record. Only Yes and No reach the delete below.
            If msgResponse = MsgBoxResult.Cancel Then Return False

            ' The record is loaded before the delete so that its IDYlikou survives. That value is
            ' used later only to look up the item description for the note.
            objParalavi.LoadObjectWithData(ID)
            Dim ChargeID As String = objParalavi.IDYlikou
            objParalavi.Delete(ID)


            ' Both branches find the charge by the deleted receipt's ID. This still works after
            ' the delete because the charge row keeps that ParalaviID until it is changed here.
            If msgResponse = MsgBoxResult.Yes Then
                ' To xrewsh svisthike
                Dim objXrewsi As New cPromitheftiXrewsi
                objXrewsi.objDB = PubObjDB
                objXrewsi.LoadObjectWithDataFromParalaviID(ID)
                objXrewsi.Delete(objXrewsi.ID)
                LoadCharges()
            Else
                ' To xrewsh diathrithike
                Dim objXrewsi As New cPromitheftiXrewsi
                Dim objYliko As New cPromitheftiYliko
                objXrewsi.objDB = PubObjDB
                objXrewsi.LoadObjectWithDataFromParalaviID(ID)
                Dim DescriptionYliko As String = objYliko.GetYlikoyDescription(ChargeID, PubObjDB)

                ' The charge's own Poso sign, not Synolo, chooses the text. For example, Poso -20
                ' gives the RETURN_DELETED message and Poso 0 gives RECEIPT_DELETED.
                If CDec(objXrewsi.Poso) < 0 Then
                    ParalavesDeleteTypeMessage = Now.ToString & ", " & rm.GetString("RETURN_DELETED") & DescriptionYliko & rm.GetString("BUT_KEEP_CHARGE")
                Else
                    ParalavesDeleteTypeMessage = Now.ToString & ", " & rm.GetString("RECEIPT_DELETED") & DescriptionYliko & rm.GetString("BUT_KEEP_CHARGE")
                End If
                ' The timestamped message goes in front of the existing notes, separated by a
                ' blank line, so the newest entry is read first.
                objXrewsi.Notes = ParalavesDeleteTypeMessage & vbCrLf & vbCrLf & objXrewsi.Notes
                ' "-1" is the marker for a charge with no receipt. DGCharges_InitializeRow then
                ' skips the description lookup, and btnDeleteCharge_Click allows the charge to be
                ' deleted, because CLng("-1") > 0 is False.
                objXrewsi.ParalaviID = "-1"
                objXrewsi.Modify()
                LoadCharges()
            End If
            ' Reloads the receipts grid in both branches, after LoadCharges has already refreshed
            ' the charges.
            LoadParalaves()
            Return True
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Saves the new sort of band 0 so that TabPage2_HandleCreated can restore it next time.
    ''' </summary>
    Private Sub DGParalaves_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGParalaves.AfterSortChange
        SaveGridSort(Me, DGParalaves, 0)
    End Sub

    ''' <summary>
    ''' Opens the selected receipt for editing. The dialog fills its own item list through
    ''' LoadCboYlika before FillFormWithObjectData, instead of the caller adding the items as
    ''' DGParagelies_DoubleClick does.
    ''' </summary>
    Private Sub DGParalaves_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGParalaves.DoubleClick
        Try
            Cursor.Current = Cursors.WaitCursor
            If DGParalaves.ActiveRow Is Nothing Then Exit Sub

            Dim frmParalavi As New frmPromitheftisParagelia
            Dim ParalaviID As String = DGParalaves.ActiveRow.Cells("ID").Text
            Dim objParalavi As New cPromitheftiParageliaParalavi
            objParalavi.objDB = PubObjDB
            objParalavi.LoadObjectWithData(ParalaviID)

            frmParalavi.StartPosition = FormStartPosition.CenterScreen
            frmParalavi.objPromitheftiParageliaParalavi = objParalavi
            frmParalavi.CallerForm = Me
            frmParalavi.LoadCboYlika()
            frmParalavi.FillFormWithObjectData()
            frmParalavi.NewRecord = False
            frmParalavi.DataSaved = True
            frmParalavi.ShowDialog()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills the unbound UBDescriptionYlikou cell with a database lookup for each row as the grid
    ''' initialises it. A failure shows an error for that row only and does not stop the grid
    ''' loading.
    ''' </summary>
    Private Sub DGParagelies_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DGParagelies.InitializeRow
        Try
            Dim objYliko As New cPromitheftiYliko
            e.Row.Cells("UBDescriptionYlikou").Value = _
                objYliko.GetYlikoyDescription(e.Row.Cells("IDYlikou").Text, PubObjDB)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub DGParalaves_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DGParalaves.InitializeRow
        Try
            Dim objYliko As New cPromitheftiYliko
            e.Row.Cells("UBDescriptionYlikou").Value = _
                objYliko.GetYlikoyDescription(e.Row.Cells("IDYlikou").Text, PubObjDB)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub
#End Region
#Region "Click kai Handles toy tab Logariasmoi"
    ''' <summary>
    ''' Recomputes the charge total and reloads the charges grid. The raw sum is kept in Tag, so
    ''' that LoadChargesAndPaymentsTotal can subtract numbers instead of parsing currency text. The
    ''' delete button is enabled only when at least one charge row exists.
    ''' </summary>
    Public Sub LoadCharges()
        Dim objXrewseis As New cPromitheftiXrewsi
        objXrewseis.objDB = PubObjDB
        txtChargesSum.Tag = objXrewseis.Sum(objPromitheftis.ID)
        txtChargesSum.Text = Format(CDbl(txtChargesSum.Tag), "C")
        ' Recomputes the balance at once. If payments have not been loaded yet, CDbl of an unset
        ' Tag gives 0, and LoadPayments recomputes the balance later anyway.
        LoadChargesAndPaymentsTotal()
        ' The dataset is cleared before the merge so that rows from an earlier load are not kept
        ' alongside the new ones.
        PromitheftiXrewseisDataSet1.Clear()
        DGCharges.Refresh()
        LoadChargesGridData()
        DGCharges.Refresh()

        If DGCharges.Rows.Count > 0 Then btnDeleteCharge.Enabled = True _
        Else btnDeleteCharge.Enabled = False

        objXrewseis = Nothing
    End Sub


    Private Sub LoadChargesGridData()
        ' Lists the charges of objPromitheftis, newest first, including the ParalaviID that
        ' DGCharges_InitializeRow reads. CLng makes a non-numeric ID throw before any SQL is
        ' built.
        Dim strQuery As String = "SELECT ID, " & _
                                 "ImerominiaKataxwrisis, " & _
                                 "Poso, " & _
                                 "Notes, ParalaviID " & _
                                 "FROM PromitheftiXrewseis " & _
                                 "WHERE HostID=" & CLng(objPromitheftis.ID).ToString() & _
                                 " ORDER BY ImerominiaKataxwrisis Desc"
        Dim oDS As DataSet = PubObjDB.GetDataSet(strQuery)
        ' The table is renamed so that Merge lands in the PromitheftiXrewseis table the grid is
        ' bound to.
        oDS.Tables(0).TableName = "PromitheftiXrewseis"
        PromitheftiXrewseisDataSet1.Merge(oDS.Tables(0))
    End Sub

    ''' <summary>
    ''' Mirrors LoadCharges for payments. It keeps the sum in txtPaymentsSum.Tag, refreshes the
    ''' balance, reloads the grid and enables delete only when payment rows exist.
    ''' </summary>
    Public Sub LoadPayments()
        Dim objPayments As New cPromitheftiPlirwmi
        objPayments.objDB = PubObjDB
        txtPaymentsSum.Tag = objPayments.Sum(objPromitheftis.ID)

        txtPaymentsSum.Text = Format(CDbl(txtPaymentsSum.Tag), "C")
        LoadChargesAndPaymentsTotal()
        PromitheftiPlirwmesDataSet1.Clear()
        DGPayments.Refresh()
        LoadPlirwmesGridData()
        DGPayments.Refresh()

        If DGPayments.Rows.Count > 0 Then btnDeletePayment.Enabled = True _
        Else btnDeletePayment.Enabled = False

        objPayments = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as LoadChargesGridData, for the PromitheftiPlirwmes table, without a ParalaviID
    ''' column.
    ''' </summary>
    Private Sub LoadPlirwmesGridData()
        Dim strQuery As String = "SELECT ID, " & _
                                 "ImerominiaKataxwrisis, " & _
                                 "Poso, " & _
                                 "Notes " & _
                                 "FROM PromitheftiPlirwmes " & _
                                 "WHERE HostID=" & CLng(objPromitheftis.ID).ToString() & _
                                 " ORDER BY ImerominiaKataxwrisis DESC"
        Dim oDS As DataSet = PubObjDB.GetDataSet(strQuery)
        oDS.Tables(0).TableName = "PromitheftiPlirwmes"
        PromitheftiPlirwmesDataSet1.Merge(oDS.Tables(0))
    End Sub


    ''' <summary>
    ''' Balance is charges minus payments, shown in currency format. For example, charges 150 and
    ''' payments 100 show 50. Both Tags must hold numbers or be unset, or CDbl throws.
    ''' </summary>
    Private Sub LoadChargesAndPaymentsTotal()
        txtChargesPaymentsSum.Text = Format(CDbl(txtChargesSum.Tag) - CDbl(txtPaymentsSum.Tag), "C")
    End Sub


    ''' <summary>
    ''' A charge created here is never linked to a receipt, so its ParalaviID starts at "-1" and it
    ''' can be deleted later from the charges grid.
    ''' </summary>
    Private Sub btnNewCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCharge.Click
        Dim frmXrewsi As New frmPromitheftiXrewseis
        'Load Charge class
        Dim objXrewsi As New cPromitheftiXrewsi
        objXrewsi.objDB = PubObjDB
        objXrewsi.HostID = objPromitheftis.ID
        objXrewsi.ParalaviID = "-1"
        'Pass charge class to ParagelieXrewsiForm
        frmXrewsi.StartPosition = FormStartPosition.CenterScreen
        frmXrewsi.objPromitheftiXrewsi = objXrewsi

        frmXrewsi.CallerForm = Me
        frmXrewsi.DataSaved = True
        frmXrewsi.NewRecord = True
        frmXrewsi.ShowDialog()
    End Sub

    Private Sub DGCharges_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGCharges.AfterSortChange
        SaveGridSort(Me, DGCharges, 0)
    End Sub

    ''' <summary>
    ''' Opens the selected charge for editing in the same way the other grids open their rows.
    ''' </summary>
    Private Sub DGCharges_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGCharges.DoubleClick
        Try
            Cursor.Current = Cursors.WaitCursor
            If DGCharges.ActiveRow Is Nothing Then Exit Sub

            Dim frmXrewsi As New frmPromitheftiXrewseis
            Dim XrewsiID As String = DGCharges.ActiveRow.Cells("ID").Text
            Dim objXrewsi As New cPromitheftiXrewsi
            objXrewsi.objDB = PubObjDB
            objXrewsi.LoadObjectWithData(XrewsiID)
            frmXrewsi.StartPosition = FormStartPosition.CenterScreen
            frmXrewsi.objPromitheftiXrewsi = objXrewsi
            frmXrewsi.NewRecord = False
            frmXrewsi.CallerForm = Me
            frmXrewsi.FillFormWithObjectData()
            frmXrewsi.DataSaved = True
            frmXrewsi.ShowDialog()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the item description only for charges linked to a receipt. Rows with ParalaviID
    ''' "-1" keep an empty description cell.
    ''' </summary>
    Private Sub DGCharges_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DGCharges.InitializeRow
        Try
            Dim sTemp As String = e.Row.Cells("ParalaviID").Text
            If sTemp <> "-1" Then
                Dim objXrewsi As New cPromitheftiXrewsi
                e.Row.Cells("UBDescriptionYlikou").Value = _
                    objXrewsi.LipsiDescriptionYlikou(sTemp, PubObjDB)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A charge linked to a receipt (ParalaviID &gt; 0) is not deleted here. The user only gets a
    ''' message listing other ways to proceed. Any other charge is deleted after a Yes/No prompt
    ''' that defaults to No, and then the charges are reloaded.
    ''' </summary>
    Private Sub btnDeleteCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCharge.Click
        Dim objXrewsi As New cPromitheftiXrewsi
        objXrewsi.objDB = PubObjDB
        Try
            Dim ID As String
            ID = DGCharges.ActiveRow.Cells("ID").Text
            objXrewsi.LoadObjectWithData(ID)

            If CLng(objXrewsi.ParalaviID) > 0 Then
                Dim msgText As String
                msgText = rm.GetString("CANNOT_DELETE_CHARGE_REL_RECEIPT") & vbCrLf & vbCrLf & _
                        rm.GetString("PROPOSED_SOLUTIONS") & vbCrLf & _
                        rm.GetString("SET_CHARGE_TO_ZEO") & vbCrLf & _
                        rm.GetString("2_DELETE_REL_ORDER")
                Dim msgTitle As String = rm.GetString("DEL_CHARGE")

                Dim msgStyle As MsgBoxStyle
                msgStyle = MsgBoxStyle.Information
                MsgBox(msgText, msgStyle, msgTitle)
            Else
                Dim msgStyle As MsgBoxStyle
                msgStyle = MsgBoxStyle.YesNo Or _
                            MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
                If MsgBox(rm.GetString("Q_DELETE_CHARGE"), msgStyle, rm.GetString("DEL_CHARGE")) = MsgBoxResult.No Then
                    objXrewsi = Nothing
                    Exit Sub
                End If

                objXrewsi.Delete(ID)
                LoadCharges()
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected payment after a Yes/No prompt that defaults to No, then reloads
    ''' payments, which also updates the balance. With no active row, the ActiveRow access throws
    ''' and the error is shown.
    ''' </summary>
    Private Sub btnDeletePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePayment.Click
        Dim objPlirwmes As New cPromitheftiPlirwmi
        objPlirwmes.objDB = PubObjDB
        Try
            Dim ID As String
            ID = DGPayments.ActiveRow.Cells("ID").Text

            Dim msgStyle As MsgBoxStyle
            msgStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or _
                        MsgBoxStyle.DefaultButton2
            If MsgBox(rm.GetString("Q_DELETE_PAYMENT"), msgStyle, rm.GetString("DELETE_PAYMENT")) = MsgBoxResult.No Then
                objPlirwmes = Nothing
                Exit Sub
            End If

            objPlirwmes.Delete(ID)
            LoadPayments()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Creates an unsaved payment for objPromitheftis and opens it in a new-record dialog.
    ''' </summary>
    Private Sub btnNewPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewPayment.Click
        Dim frmPlirwmi As New frmPromitheftiPlirwmi
        'Load Charge class
        Dim objPlirwmi As New cPromitheftiPlirwmi
        objPlirwmi.objDB = PubObjDB
        objPlirwmi.HostID = objPromitheftis.ID
        'Pass charge class to ParagelieXrewsiForm
        frmPlirwmi.StartPosition = FormStartPosition.CenterScreen
        frmPlirwmi.objPromitheftiPlirwmi = objPlirwmi

        frmPlirwmi.CallerForm = Me
        frmPlirwmi.DataSaved = True
        frmPlirwmi.NewRecord = True
        frmPlirwmi.ShowDialog()
    End Sub

    ''' <summary>
    ''' While the record is new, any tab after the first is refused. The control is hidden while the
    ''' index is set back to 0, and a "save first" message follows. For a saved record, each tab
    ''' loads its data only the first time it is selected, guarded by its flag. DataSaved is put
    ''' back afterwards, so loading a tab does not change the form's saved state.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Me.NewRecord And (Me.TabControl1.SelectedIndex > 0) Then
            Me.TabControl1.Visible = False
            Me.TabControl1.SelectedIndex = 0
            Me.TabControl1.Visible = True
            Dim msgbodyTSI As String = rm.GetString("SAVE_RECORD_FIRST_P1") + vbCrLf + rm.GetString("SAVE_RECORD_FIRST_P2")
            MessageBox.Show(msgbodyTSI, PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Not Me.NewRecord Then
            Dim blnDataSaved As Boolean = Me.DataSaved
            Select Case Me.TabControl1.SelectedIndex
                Case 1
                    If Not Me.tabYlika Then
                        LoadYlika()
                        Me.tabYlika = True
                    End If
                Case 2
                    If Not Me.tabParageliesParalaves Then
                        LoadParagelies()
                        LoadParalaves()
                        Me.tabParageliesParalaves = True
                    End If
                Case 3
                    If Not Me.tabLogariasmoi Then
                        LoadCharges()
                        LoadPayments()
                        Me.tabLogariasmoi = True
                    End If
            End Select
            Me.DataSaved = blnDataSaved
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Sets the four phone label captions from localised resources.
    ''' </summary>
    Public Sub InitControlValues()
        Me.lblPerTil1.Text = rm.GetString("OIKIAS")
        Me.lblPerTil2.Text = rm.GetString("ERGASIAS")
        Me.lblPerTil3.Text = rm.GetString("KINITO")
        Me.lblPerTil4.Text = rm.GetString("FAX")
    End Sub

    ''' <summary>
    ''' Restores the saved window position and registers the form in PubFormsCollection. The Closed
    ''' handler undoes both steps.
    ''' </summary>
    Private Sub frmPromitheftis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PubObjFrm.LoadFormPosition(Me)
        PubFormsCollection.Add(Me)
    End Sub

    Private Sub DGPayments_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles DGPayments.AfterSortChange
        SaveGridSort(Me, DGPayments, 0)
    End Sub

    Private Sub DGPayments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGPayments.DoubleClick
        Try
            Cursor.Current = Cursors.WaitCursor

            If DGPayments.ActiveRow Is Nothing Then Exit Sub
            Dim frmPlirwmi As New frmPromitheftiPlirwmi
            Dim objPlirwmi As New cPromitheftiPlirwmi

            objPlirwmi.objDB = PubObjDB
            objPlirwmi.LoadObjectWithData(DGPayments.ActiveRow.Cells("ID").Text)
            frmPlirwmi.StartPosition = FormStartPosition.CenterScreen
            frmPlirwmi.objPromitheftiPlirwmi = objPlirwmi
            frmPlirwmi.NewRecord = False
            frmPlirwmi.CallerForm = Me
            frmPlirwmi.FillFormWithObjectData()
            frmPlirwmi.DataSaved = True
            frmPlirwmi.ShowDialog()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Read-only access to the record the form edits.
    ''' </summary>
    Public ReadOnly Property frmObjPromitheftis() As cPromitheftis
        Get
            Return objPromitheftis
        End Get
    End Property

    Private Sub frmPromitheftis_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)
        PubFormsCollection.Remove(Me)
    End Sub

#Region "to pwlisi me thn allagh toy megethous twn epimerous forms"


    ''' <summary>
    ''' Each grid's Resize event calls ResizeUltraGridCollumn with the column named in the call and
    ''' a numeric argument.
    ''' </summary>
    Private Sub DGYlika_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGYlika.Resize
        ResizeUltraGridCollumn(DGYlika, "Description", 1)
    End Sub

    Private Sub DGParagelies_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGParagelies.Resize
        ResizeUltraGridCollumn(DGParagelies, "Simioseis", 1)
    End Sub

    Private Sub DGParalaves_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGParalaves.Resize
        ResizeUltraGridCollumn(DGParalaves, "Simioseis", 100)
    End Sub

    Private Sub DGCharges_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGCharges.Resize
        ResizeUltraGridCollumn(DGCharges, "Notes", 1)
    End Sub

    Private Sub DGPayments_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGPayments.Resize
        ResizeUltraGridCollumn(DGPayments, "Notes", 1)
    End Sub
#End Region

    ''' <summary>
    ''' A tab page's handle is created when the page is first needed, so the saved sorts are applied
    ''' before its grids are used. The same pattern is used for TabPage4 and TabPage5.
    ''' </summary>
    Private Sub TabPage2_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.HandleCreated
        LoadGridSort(Me, DGParagelies, 0, True)
        LoadGridSort(Me, DGParalaves, 0, True)
    End Sub

    Private Sub TabPage4_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.HandleCreated
        LoadGridSort(Me, DGCharges, 0, True)
        LoadGridSort(Me, DGPayments, 0, True)
    End Sub

    Private Sub TabPage5_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.HandleCreated
        LoadGridSort(Me, DGYlika, 0, True)
    End Sub

    ''' <summary>
    ''' Shares the receipt path, but passes True so the new record is set up as a return.
    ''' </summary>
    Private Sub btnParalavesEpistrofi_Click(sender As System.Object, e As System.EventArgs) Handles btnParalavesEpistrofi.Click
        NewPromitheftiParageliaParalaviEpistrofi(True)
    End Sub
End Class
