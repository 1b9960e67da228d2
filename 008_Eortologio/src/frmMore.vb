''' <summary>
''' Sends the rows of the PubEortes dataset tables into appointments through GenLib.cOutlook,
''' deletes them again, and edits colour, tray, language and database settings kept in PubSettings.
''' The owner must set CallerFrm and call initControls to fill the year, language and database
''' combos; the Load handler then reads the stored settings. btnSave.Enabled doubles as an
''' unsaved-changes flag: DataChanged sets it, Load, SaveFormData and btnSave_Click clear it, and
''' the Closing handler checks it. Transfer and delete both read the six checkboxes and the year
''' range, disable both buttons, drive ProgressBar1 and lblPercent, and reset them in a Finally
''' block.
''' </summary>
Public Class frmMore
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Owning form. btnSave_Click calls back into it to recolour and refill, so it must be set
    ''' before Save is clicked; otherwise the null reference ends up in that handler's Catch.
    ''' </summary>
    Public CallerFrm As frmEortologio

    ''' <summary>
    ''' Fills the two year lists, the language and database combos and the version label. No handler
    ''' in this class calls it, so it has to be called from outside the form.
    ''' </summary>
    Public Sub initControls()

        '
        ' Years
        '

        '-- Current year
        Dim YearOffset As Integer
        Dim FromYear As Integer
        Dim UntilYear As Integer
        Dim oFrom As GenLib.cGeneralObject
        Dim oUntil As GenLib.cGeneralObject

        YearOffset = 0

        ' Runs for offsets 0 through 20, so each combo gets 21 years: cboFrom counts down from the
        ' current year and cboUntil counts up from it. Each item stores the year text as both
        ' constructor arguments, and the handlers later pass its Id on as the year.
        Do
            FromYear = Now.Year - YearOffset
            UntilYear = Now.Year + YearOffset

            oFrom = New GenLib.cGeneralObject(FromYear.ToString, FromYear.ToString)
            oUntil = New GenLib.cGeneralObject(UntilYear.ToString, UntilYear.ToString)

            cboFrom.Items.Add(oFrom)
            cboUntil.Items.Add(oUntil)
            YearOffset = YearOffset + 1
        Loop While YearOffset <= 20

        ' Index 1 of cboFrom is the current year minus 1, and index 3 of cboUntil is the current
        ' year plus 3, so the default range covers five years.
        cboFrom.SelectedIndex = 1
        cboUntil.SelectedIndex = 3


        '
        'Combos
        '
        LoadLangAndDataCombos(Me.cboLanguage, Me.cboDatabase)

        '
        ' Version
        '
        lblVersion.Text = "ver." & System.Reflection.Assembly.GetEntryAssembly.GetName.Version.ToString
    End Sub

    ''' <summary>
    ''' Only the Kinites group uses the year range, so the range controls follow that checkbox.
    ''' </summary>
    Private Sub chKinites_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chKinites.CheckedChanged
        lblFrom.Enabled = chKinites.Checked
        cboFrom.Enabled = chKinites.Checked
        lblUntil.Enabled = chKinites.Checked
        cboUntil.Enabled = chKinites.Checked
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        Dim sMessage As String
        Dim sTitle As String
        Try
            ' The resource text takes a line break as its {0} placeholder.
            sMessage = String.Format(rm.GetString("MSG_CONFIRM_TRANSFER"), vbCrLf)
            sTitle = rm.GetString("MSG_CONFIRM_TRANSFER_TITLE")
            ' Only a Yes answer starts the transfer. The Id values of the selected year items
            ' become iFrom and iUntil.
            If MessageBox.Show(sMessage, sTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = _
                Windows.Forms.DialogResult.Yes Then

                '-- TRANSFER TO ALL VIEW
                TransferToOutlook(chOnomastikes.Checked, chThriskeftikes.Checked, chEthnikes.Checked, chPagosmies.Checked, chSimeiwseis.Checked, chKinites.Checked, CType(cboFrom.SelectedItem, GenLib.cGeneralObject).Id, CType(cboUntil.SelectedItem, GenLib.cGeneralObject).Id)

            End If

        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Creates one appointment for each row of each checked table, plus one for each movable entry
    ''' in each year from iFrom to iUntil. A single running counter feeds both the bar and the
    ''' percentage label.
    ''' </summary>
    Private Sub TransferToOutlook(ByVal Onomastikes As Boolean, ByVal Thriskeftikes As Boolean, _
                    ByVal Ethnikes As Boolean, ByVal Pagosmies As Boolean, _
                    ByVal Simeioseis As Boolean, ByVal Kinites As Boolean, _
                    ByVal iFrom As Integer, ByVal iUntil As Integer)
        Dim OutlookAll As New GenLib.cOutlook
        ' Every row outside Kinites is dated in the year ten before the current one, using only
        ' the row's month and day. Kinites entries get the loop year instead.
        Dim CurrentYear As Integer = Now.Year - 10
        Dim sMessage As String
        Dim sTitle As String
        Dim i As Integer = 1
        Dim maxProgress As Integer
        Dim kinitesEtous() As cEortiKiniti

        ' When no group is chosen, nothing is created and the buttons and progress bar are never
        ' touched.
        If (Onomastikes = False) And (Thriskeftikes = False) And _
            (Ethnikes = False) And (Pagosmies = False) And _
            (Kinites = False) And (Simeioseis = False) Then
            MessageBox.Show(rm.GetString("MSG_NOTHING_TO_ADD"), rm.GetString("MSG_NOTHING_TO_ADD_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            Dim startTime As Date = Now

            Try
                ' Lets the closed confirmation box repaint away before the long loop starts.
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Disabling both buttons stops the DoEvents calls in Percent from starting a
                ' second transfer or a delete while this one is running.
                btnTransfer.Enabled = False
                btnDelete.Enabled = False

                ' maxProgress is the expected number of appointments. Kinites adds its row count
                ' times the number of years: 10 rows over a range from one year back to three
                ' ahead gives 10 * 5 = 50.
                If Onomastikes Then maxProgress += PubEortes.Onomastiki.DBDataset.Onomastikes.Count
                If Thriskeftikes Then maxProgress += PubEortes.Onomastiki.DBDataset.Thriskeftikes.Count
                If Ethnikes Then maxProgress += PubEortes.Onomastiki.DBDataset.Ethnikes.Count
                If Pagosmies Then maxProgress += PubEortes.Onomastiki.DBDataset.Pagosmies.Count
                If Simeioseis Then maxProgress += PubEortes.Onomastiki.DBDataset.Simeiwseis.Count
                If Kinites Then maxProgress += PubEortes.Onomastiki.DBDataset.Kinites.Count * (iUntil - iFrom + 1)

                ' i is the 1-based number of the appointment being created. It keeps counting
                ' across all groups, so the bar climbs from one group straight into the next.
                i = 1
                ProgressBar1.Enabled = True
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = maxProgress

                If Onomastikes Then
                    Dim rOnomastiki As DSEortologio.OnomastikesRow

                    For Each rOnomastiki In PubEortes.Onomastiki.DBDataset.Onomastikes
                        ProgressBar1.Value = i
                        Percent(maxProgress, i)
                        ProgressBar1.Text = i.ToString
                        ' Fixed-date groups use the all-day call, running from 00:00:00 to
                        ' 23:59:59 on the same day. Only this group passes Paragwga as the first
                        ' argument; the others pass an empty string. Each group passes its own
                        ' final string.
                        OutlookAll.CreateAllDayAppointment(rOnomastiki.Paragwga, _
                                        rOnomastiki.Name, _
                                        New Date(CurrentYear, rOnomastiki.Month, rOnomastiki.Day, 0, 0, 0), _
                                        New Date(CurrentYear, rOnomastiki.Month, rOnomastiki.Day, 23, 59, 59), _
                                        "onomastikes@eortologio")
                        i += 1
                    Next
                End If

                If Thriskeftikes Then
                    Dim rThriskeftiko As DSEortologio.ThriskeftikesRow

                    For Each rThriskeftiko In PubEortes.Onomastiki.DBDataset.Thriskeftikes
                        ProgressBar1.Value = i
                        Percent(maxProgress, i)
                        OutlookAll.CreateAllDayAppointment("", _
                                    rThriskeftiko.Name, _
                                    New Date(CurrentYear, rThriskeftiko.Month, rThriskeftiko.Day, 0, 0, 0), _
                                    New Date(CurrentYear, rThriskeftiko.Month, rThriskeftiko.Day, 23, 59, 59), _
                                    "thriskeftikes@eortologio")
                        i += 1
                    Next
                End If

                If Ethnikes Then
                    Dim rEthniki As DSEortologio.EthnikesRow

                    For Each rEthniki In PubEortes.Onomastiki.DBDataset.Ethnikes

                        ProgressBar1.Value = i
                        Percent(maxProgress, i)
                        OutlookAll.CreateAllDayAppointment("", _
                                    rEthniki.Name, _
                                    New Date(CurrentYear, rEthniki.Month, rEthniki.Day, 0, 0, 0), _
                                    New Date(CurrentYear, rEthniki.Month, rEthniki.Day, 23, 59, 59), _
                                    "ethnikes@eortologio")
                        i += 1
                    Next

                End If

                If Pagosmies Then
                    Dim rPagosmio As DSEortologio.PagosmiesRow

                    For Each rPagosmio In PubEortes.Onomastiki.DBDataset.Pagosmies

                        ProgressBar1.Value = i
                        Percent(maxProgress, i)
                        OutlookAll.CreateAllDayAppointment("", _
                                    rPagosmio.Name, _
                                    New Date(CurrentYear, rPagosmio.Month, rPagosmio.Day, 0, 0, 0), _
                                    New Date(CurrentYear, rPagosmio.Month, rPagosmio.Day, 23, 59, 59), _
                                    "pagosmies@eortologio")
                        i += 1
                    Next

                End If

                If Simeioseis Then
                    Dim rSimeiwsi As DSEortologio.SimeiwseisRow
                    For Each rSimeiwsi In PubEortes.Onomastiki.DBDataset.Simeiwseis

                        ProgressBar1.Value = i
                        Percent(maxProgress, i)
                        OutlookAll.CreateAllDayAppointment("", _
                                        rSimeiwsi.Name, _
                                        New Date(CurrentYear, rSimeiwsi.Month, rSimeiwsi.Day, 0, 0, 0), _
                                        New Date(CurrentYear, rSimeiwsi.Month, rSimeiwsi.Day, 23, 59, 59), _
                                        "simeiwseis@eortologio")
                        i += 1
                    Next

                End If

                If Kinites Then
                    Dim year As Integer
                    For year = iFrom To iUntil

                        ' A Nothing result from LipsiKinitwnEtous ends the whole year loop, not
                        ' just this year. Later years are then skipped, and the bar stops short of
                        ' its maximum.
                        kinitesEtous = PubEortes.Kiniti.LipsiKinitwnEtous(year)
                        If kinitesEtous Is Nothing Then Exit For
                        Dim kiniti As cEortiKiniti
                        For Each kiniti In kinitesEtous
                            ProgressBar1.Value = i
                            Percent(maxProgress, i)
                            ' Unlike the other groups, these entries go through CreateAppointment
                            ' with their own Paragwga text and the loop's year.
                            OutlookAll.CreateAppointment(kiniti.Paragwga, kiniti.Name, _
                                                         New Date(year, kiniti.Month, kiniti.Day, 0, 0, 0), _
                                                         New Date(year, kiniti.Month, kiniti.Day, 23, 59, 59), _
                                                         "kinites@eortologio")
                            i += 1
                        Next
                    Next
                End If

                ' Reached only when every chosen group finished without an exception; failures go
                ' to ShowBadError instead.
                sMessage = rm.GetString("MSG_TRANSFER_COMPLETED")
                sTitle = rm.GetString("MSG_TRANSFER_COMPLETED_TITLE")
                MessageBox.Show(sMessage, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                PubErr.ShowBadError(ex, "")
            Finally
                ' Runs on success and failure alike, returning the cursor, buttons, bar and label
                ' to their idle state.
                System.Windows.Forms.Cursor.Current = Cursors.Default
                btnTransfer.Enabled = True
                btnDelete.Enabled = True
                ProgressBar1.Value = 0
                ProgressBar1.Enabled = False
                lblPercent.Text = ""

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Pumps pending messages so the form repaints and stays responsive, then shows current as a
    ''' rounded percentage of total. CInt rounds halves to even: 1 of 8 is 12.5 and shows 12%, while
    ''' 1 of 3 shows 33%.
    ''' </summary>
    Private Sub Percent(ByVal total As Integer, ByVal current As Integer)
        System.Windows.Forms.Application.DoEvents()
        lblPercent.Text = CInt(current / total * 100).ToString & "%"

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then hands the chosen groups, the year range and the progress
    ''' controls to DeleteOutlookAppointments. That method does the deletion and reports the outcome
    ''' through its return code.
    ''' </summary>
    Private Sub DeleteFromOutlook(ByVal Onomastikes As Boolean, ByVal Thriskeftikes As Boolean, _
                       ByVal Ethnikes As Boolean, ByVal Pagosmies As Boolean, _
                       ByVal Simeiwseis As Boolean, ByVal Kinites As Boolean, _
                       ByVal iFrom As Integer, ByVal iUntil As Integer)
        Dim OutlookAll As New GenLib.cOutlook
        Try
            If (Onomastikes = False) And (Thriskeftikes = False) And _
            (Ethnikes = False) And (Pagosmies = False) And _
            (Kinites = False) And (Simeiwseis = False) Then
                MessageBox.Show(rm.GetString("MSG_NOTHING_TO_DELETE"), rm.GetString("MSG_NOTHING_TO_DELETE_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Exit Sub here still passes through Finally, which re-enables buttons that were
                ' never disabled.
                If MessageBox.Show(rm.GetString("MSG_DELETE_CONFIRMATION"), rm.GetString("MSG_DELETE_CONFIRMATION_TITLE"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then Exit Sub

                btnTransfer.Enabled = False
                btnDelete.Enabled = False

                ' A return of -1 or 0 each gets its own message; any other return value ends
                ' without one.
                Select Case OutlookAll.DeleteOutlookAppointments(Onomastikes, Thriskeftikes, Ethnikes, Pagosmies, Simeiwseis, Kinites, ProgressBar1, lblPercent, iFrom, iUntil)
                    Case -1
                        MessageBox.Show(rm.GetString("MSG_NO_APPOINTMENTS_TO_DELETE"), rm.GetString("MSG_NO_APPOINTMENTS_TO_DELETE_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case 0
                        MessageBox.Show(rm.GetString("MSG_DELETE_SUCCESFULL"), rm.GetString("MSG_DELETE_SUCCESFULL_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
            End If

        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        Finally
            btnDelete.Enabled = True
            btnTransfer.Enabled = True
            ProgressBar1.Enabled = False
            ProgressBar1.Value = 0
            lblPercent.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' Passes the same checkbox states and year Ids that the transfer button uses.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            DeleteFromOutlook(chOnomastikes.Checked, chThriskeftikes.Checked, _
                                chEthnikes.Checked, chPagosmies.Checked, chSimeiwseis.Checked, _
                                chKinites.Checked, CType(cboFrom.SelectedItem, GenLib.cGeneralObject).Id, _
                                CType(cboUntil.SelectedItem, GenLib.cGeneralObject).Id)

        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Stored colours are ARGB integers kept as strings, with a default for each group when none is
    ''' saved. Each value is mapped through ArgbToKnownColor before it becomes the combo's colour.
    ''' </summary>
    Private Sub frmMore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objColors As New GenLib.cColors

        cboOnomastikes.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CType(PubSettings.Options.GetOption("ONOMASTIKES_COLOR", Color.DarkOrange.ToArgb.ToString), Integer)))
        cboThriskeftikes.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CType(PubSettings.Options.GetOption("THRISKEFTIKES_COLOR", Color.ForestGreen.ToArgb.ToString), Integer)))
        cboEthnikes.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CType(PubSettings.Options.GetOption("ETHNIKES_COLOR", Color.RoyalBlue.ToArgb.ToString), Integer)))
        cboPagosmies.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CType(PubSettings.Options.GetOption("PAGOSMIES_COLOR", Color.Goldenrod.ToArgb.ToString), Integer)))
        cboKinites.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CType(PubSettings.Options.GetOption("KINITES_COLOR", Color.ForestGreen.ToArgb.ToString), Integer)))
        cboSimeiwseis.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CType(PubSettings.Options.GetOption("SIMEIWSEIS_COLOR", Color.Sienna.ToArgb.ToString), Integer)))
        chTray.Checked = CType(PubSettings.Options.GetOption("SYSTEM_TRAY", "False"), Boolean)

        ' Setting the colours and the tray box fires DataChanged, which enables Save. Clearing it
        ' here means that opening the form does not count as an unsaved change.
        btnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes every setting back to PubSettings. Colours are stored as ARGB strings to match how
    ''' Load reads them, and the language and database are stored as the Id of the selected combo
    ''' item.
    ''' </summary>
    Private Sub SaveFormData()
        PubSettings.Options.SetOption("ONOMASTIKES_COLOR", cboOnomastikes.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("THRISKEFTIKES_COLOR", cboThriskeftikes.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("ETHNIKES_COLOR", cboEthnikes.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("PAGOSMIES_COLOR", cboPagosmies.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("KINITES_COLOR", cboKinites.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("SIMEIWSEIS_COLOR", cboSimeiwseis.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("SYSTEM_TRAY", chTray.Checked.ToString)
        PubSettings.Languages.SetOption(csettingsLanguages.iKey.Active, CType(cboLanguage.SelectedItem, GenLib.cGeneralObject).Id)
        PubSettings.Database.SetOption(cSettingsDatabase.iKey.Active, CType(cboDatabase.SelectedItem, GenLib.cGeneralObject).Id)


        ' Marks the form as having no pending changes, which the Closing handler relies on.
        btnSave.Enabled = False

    End Sub
    ''' <summary>
    ''' Any edit to a colour, the tray box, the language or the database turns on btnSave, which
    ''' serves as the unsaved-changes flag.
    ''' </summary>
    Private Sub DataChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOnomastikes.SelectedColorChanged _
    , cboThriskeftikes.SelectedColorChanged, cboEthnikes.SelectedColorChanged, cboPagosmies.SelectedColorChanged _
    , cboSimeiwseis.SelectedColorChanged, cboKinites.SelectedColorChanged _
    , chTray.CheckedChanged, cboLanguage.SelectedIndexChanged, cboDatabase.SelectedIndexChanged
        btnSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Prompts only while unsaved changes exist. No is the default button. Yes lets the form close
    ''' without saving, and No cancels the close.
    ''' </summary>
    Private Sub frmMore_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim iResult As Integer
        Dim sMessage, sTitle As String
        Dim iStyle As MsgBoxStyle
        iStyle = MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation
        If btnSave.Enabled = True Then
            sMessage = rm.GetString("MSG_DEN_APOTHIKEFSATE_ALAGES")
            sTitle = rm.GetString("MSG_DEN_APOTHIKEFSATE_TITLE")
            iResult = MsgBox(sMessage, iStyle, sTitle)
            Select Case iResult
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The order matters. Settings are saved first, then CreateEortologioFile runs and PubEortes is
    ''' pointed at pubEortologioFile and reloaded. Only after that is the owning form recoloured and
    ''' repainted with the new data.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveFormData()
            CreateEortologioFile()
            PubEortes.DatabaseFile = pubEortologioFile
            PubEortes.Onomastiki.LoadDatabase()
            CallerFrm.InitColors()
            CallerFrm.PaintMonthDays()

            ' Reloading the combos fires SelectedIndexChanged, which re-enables Save through
            ' DataChanged, so Save is disabled again at the end.
            LoadLangAndDataCombos(Me.cboLanguage, Me.cboDatabase)
            ' Refills the owner for the date it is showing at the moment.
            CallerFrm.FillfrmEortologio(CallerFrm.dtpDate.Value.Date)
            btnSave.Enabled = False
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Shows the Details of the selected database. The check skips any moment when the combo has no
    ''' selection. DataChanged handles this same event as well.
    ''' </summary>
    Private Sub cboDatabase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDatabase.SelectedIndexChanged
        If Not cboDatabase.SelectedItem Is Nothing Then
            txtDataDesc.Text = CType(cboDatabase.SelectedItem, GenLib.cGeneralObject).Details
        End If
    End Sub

    ''' <summary>
    ''' Marking every key press as handled discards typed characters, so the description cannot be
    ''' changed by typing.
    ''' </summary>
    Private Sub txtDataDesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDataDesc.KeyPress
        e.Handled = True
    End Sub
End Class
