''' <summary>
''' Edits a single provider record in a dialog opened from a provider list form. The caller fills
''' the type list with InitControls, sets objProvider, CallerForm and NewRecord, and for an existing
''' record calls FillFormWithObjectData. Any edit to a control marks the form unsaved, which enables
''' Save. Save copies the controls back into the object, inserts or updates it, marks the form saved
''' and has the list form reload its grid. Delete removes the record, refreshes the list and closes,
''' and closing with unsaved edits asks the user first.
''' </summary>
Public Class frmProvider

#Region " Private Variables "

    Private mblnNewRecord As Boolean
    ''' <summary>
    ''' Starts True so a form that is opened and closed without edits skips the close prompt;
    ''' writing this public field directly bypasses the DataSaved setter and leaves the buttons
    ''' unchanged.
    ''' </summary>
    Public mblnDataSaved As Boolean = True

    Private mfrmListProviders As frmListProviders
    Private mobjProvider As MainWrk.cProvider

#End Region

    ''' <summary>
    ''' Must run before NewRecord is set to True, because that setter selects the first provider
    ''' type and needs the list already filled.
    ''' </summary>
    Public Sub InitControls()
        LoadProviderTypes()
    End Sub


#Region " Public Properties "

    Public Property NewRecord() As Boolean
        Get
            NewRecord = mblnNewRecord
        End Get
        Set(ByVal Value As Boolean)
            mblnNewRecord = Value

            ' True resets the form for a blank record: Doctor (the first item loaded) and white,
            ' with Delete and Save off since nothing exists or has changed yet; False only changes
            ' the flag.
            If Value Then

                btnDelete.Enabled = False
                btnSave.Enabled = False

                cboProviderType.SelectedIndex = 0

                cboAppointmentColor.SelectedColor = Color.White


            End If
        End Set
    End Property


    Public Property DataSaved() As Boolean
        Get
            DataSaved = mblnDataSaved
        End Get
        Set(ByVal Value As Boolean)
            mblnDataSaved = Value

            ' True means the record now exists, so Delete is enabled and NewRecord is cleared,
            ' making the next save an update instead of an insert.
            If Value = True Then
                btnSave.Enabled = False
                btnDelete.Enabled = True
                NewRecord = False
            Else
                btnSave.Enabled = True
            End If
        End Set
    End Property

    Public Property CallerForm() As frmListProviders
        Get
            Return mfrmListProviders
        End Get
        Set(ByVal value As frmListProviders)
            mfrmListProviders = value
        End Set
    End Property

    Public Property objProvider() As MainWrk.cProvider
        Get
            objProvider = mobjProvider
        End Get
        Set(ByVal Value As MainWrk.cProvider)
            mobjProvider = Value
        End Set
    End Property


#End Region

#Region " Controls' Events "

    ''' <summary>
    ''' One handler for every editable control; it also fires when code sets values, as in the
    ''' NewRecord setter and FillFormWithObjectData.
    ''' </summary>
    Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProviderType.SelectedIndexChanged, _
            txtName.TextChanged, txtAbbreviation.TextChanged, txtNotes.TextChanged, _
            chSunday.CheckedChanged, chMonday.CheckedChanged, chTuesday.CheckedChanged, chWednesday.CheckedChanged, _
            chThursday.CheckedChanged, chFriday.CheckedChanged, chSaturday.CheckedChanged, _
            cboAppointmentColor.SelectedColorChanged, chHide.CheckedChanged, chDefault.CheckedChanged
        DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The object is refreshed from the controls before writing, so Insert and Update see
            ' the current values.
            FillObjectWithData()

            If NewRecord Then
                objProvider.Insert()
            Else
                objProvider.Update()
            End If


            DataSaved = True

            ' Reached only after a successful write; if Insert or Update throws, DataSaved stays
            ' False and Save stays enabled so the user can retry.
            CallerForm.LoadListGrid()

        Catch Exc As Exception
            PubObjErr.ShowBadError(Exc, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub FillObjectWithData()
        With objProvider
            .Name = txtName.Text
            ' Each combo item holds the enum value as its Id, built in LoadProviderTypes.
            .ProviderType = DirectCast(cboProviderType.SelectedItem, GenLib.cGeneralObject).Id
            .Abbreviation = txtAbbreviation.Text
            ' Stored as a 32-bit ARGB integer, for example white gives -1; FillFormWithObjectData
            ' turns it back with Color.FromArgb.
            .AppointmentColor = cboAppointmentColor.SelectedColor.ToArgb
            .Notes = txtNotes.Text

            .chFriday = chFriday.Checked
            .chMonday = chMonday.Checked
            .chSaturday = chSaturday.Checked
            .chSunday = chSunday.Checked
            .chThursday = chThursday.Checked
            .chTuesday = chTuesday.Checked
            .chWednesday = chWednesday.Checked

            .DefaultProvider = chDefault.Checked
            .HideProvider = chHide.Checked

        End With
    End Sub

    Public Sub FillFormWithObjectData() 'Public in order to call it from Other subs
        With objProvider
            txtName.Text = .Name
            txtAbbreviation.Text = .Abbreviation
            cboAppointmentColor.SelectedColor = Color.FromArgb(.AppointmentColor)
            txtNotes.Text = .Notes

            chFriday.Checked = .chFriday
            chMonday.Checked = .chMonday
            chSaturday.Checked = .chSaturday
            chSunday.Checked = .chSunday
            chThursday.Checked = .chThursday
            chTuesday.Checked = .chTuesday
            chWednesday.Checked = .chWednesday

            chDefault.Checked = .DefaultProvider
            chHide.Checked = .HideProvider

            ' Passes the enum value as text, the same form given to each item's Id in
            ' LoadProviderTypes.
            SelectItemInCombo(CInt(.ProviderType).ToString, cboProviderType)
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Pairs with LoadFormPosition in the Load handler so the window reopens where it was left.
    ''' </summary>
    Private Sub frmProvider_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Save Form Position
        PubObjFrm.SaveFormPosition(Me)
    End Sub

    Private Sub frmProviders_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim intStyle As MsgBoxStyle

        intStyle = MsgBoxStyle.YesNo Or _
                    MsgBoxStyle.Question Or _
                    MsgBoxStyle.DefaultButton2

        ' With DefaultButton2, pressing Enter answers No, which cancels the close and keeps the
        ' edits; Yes closes without saving.
        If DataSaved = False Then
            Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), intStyle, "MeldeRio")
                Case MsgBoxResult.No
                    e.Cancel = True
                Case MsgBoxResult.Yes
                    e.Cancel = False
            End Select
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim blnDeleted As Boolean

        Try
            Cursor.Current = Cursors.WaitCursor

            blnDeleted = DeleteProvider(objProvider.ID)

            ' DeleteProvider returning False leaves the form open on the record.
            If Not blnDeleted Then Exit Sub

            CallerForm.LoadListGrid()

            ' Marking the form saved before Me.Close keeps FormClosing from asking about unsaved
            ' changes to a record that was just deleted.
            DataSaved = True

            Me.Close()
        Catch Exc As Exception
            PubObjErr.ShowBadError(Exc, "")
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Lookup Controls' Tables "

    Private Sub LoadProviderTypes()
        Dim objNewType As GenLib.cGeneralObject

        cboProviderType.Properties.Items.Clear()

        ' The order of the Add calls sets the combo indexes, so Doctor at index 0 is the default
        ' chosen for a new record.
        objNewType = New GenLib.cGeneralObject(CInt(MainWrk.modEnums.Provider.Doctor).ToString, rm.GetString("DOCTOR"))
        cboProviderType.Properties.Items.Add(objNewType)

        objNewType = New GenLib.cGeneralObject(CInt(MainWrk.modEnums.Provider.Room).ToString, rm.GetString("ROOM"))
        cboProviderType.Properties.Items.Add(objNewType)

        objNewType = New GenLib.cGeneralObject(CInt(MainWrk.modEnums.Provider.Partner).ToString, rm.GetString("PARTNER"))
        cboProviderType.Properties.Items.Add(objNewType)

        objNewType = New GenLib.cGeneralObject(CInt(MainWrk.modEnums.Provider.Clinic).ToString, rm.GetString("CLINIC"))
        cboProviderType.Properties.Items.Add(objNewType)
    End Sub

#End Region

    Private Sub frmProvider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load Form Position
        PubObjFrm.LoadFormPosition(Me)
    End Sub
End Class
