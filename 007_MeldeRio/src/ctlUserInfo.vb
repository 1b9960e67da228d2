Imports DevExpress.XtraEditors
Imports GenLib

''' <summary>
''' One user of the program (a PROVIDERS row): name, abbreviation, kind, role, password, phones,
''' appointment colour and working days. Saving refreshes the user list and the appointment book.
''' </summary>
Public Class ctlUserInfo
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents txtName As New TextEdit
    Friend WithEvents txtLastName As New TextEdit
    Friend WithEvents txtAbbreviation As New TextEdit
    Friend WithEvents cboProviderType As New ComboBoxEdit
    Friend WithEvents cboRole As New ComboBoxEdit
    Friend WithEvents txtPassword As New TextEdit
    Friend WithEvents txtPasswordConfirm As New TextEdit
    Friend WithEvents txtMobilePhone As New TextEdit
    Friend WithEvents txtLandline As New TextEdit
    Friend WithEvents cboAppointmentColor As New ColorEdit
    Friend WithEvents txtNotes As New MemoEdit
    Friend WithEvents chDefault As New CheckEdit
    Friend WithEvents chHide As New CheckEdit
    Friend WithEvents chNotInAppointment As New CheckEdit
    Friend WithEvents chActive As New CheckEdit
    ''' <summary>
    ''' Seven day ticks, Monday in slot 0 through Sunday in slot 6, the same order
    ''' FillFormWithObjectData and btnSave_Click use for the provider's day flags.
    ''' </summary>
    Friend chDays(6) As CheckEdit
    Friend WithEvents btnSave As New SimpleButton
    Friend WithEvents btnClose As New SimpleButton

    ''' <summary>
    ''' Starts True, so a control that has not been edited counts as saved.
    ''' </summary>
    Public mblnDataSaved As Boolean = True
    Private mblnNewRecord As Boolean
    ''' <summary>
    ''' True only while FillFormWithObjectData copies the provider into the editors, so
    ''' Field_Changed does not treat that copying as a user edit.
    ''' </summary>
    Private mblnFilling As Boolean

    Public Property objProvider() As MainWrk.cProvider
    Public Property CallerForm() As Form

    Public Sub New()
        MyBase.New()
        Dim y As Integer = 10
        ' Each caption and editor pair takes one row 26 pixels below the last, starting at y = 10,
        ' with the caption at x = 10 and the editor at x = 170; after the ten pairs y is 270.
        For Each pair As KeyValuePair(Of String, Control) In New KeyValuePair(Of String, Control)() { _
                New KeyValuePair(Of String, Control)(rm.GetString("NAME"), txtName), _
                New KeyValuePair(Of String, Control)(rm.GetString("DG_EPONYMO"), txtLastName), _
                New KeyValuePair(Of String, Control)(rm.GetString("ABBREVIATION"), txtAbbreviation), _
                New KeyValuePair(Of String, Control)(rm.GetString("TYPE"), cboProviderType), _
                New KeyValuePair(Of String, Control)(rm.GetString("ROLE"), cboRole), _
                New KeyValuePair(Of String, Control)(rm.GetString("PASSWORD"), txtPassword), _
                New KeyValuePair(Of String, Control)(rm.GetString("PASSWORD_CONFIRM"), txtPasswordConfirm), _
                New KeyValuePair(Of String, Control)(rm.GetString("KINITO"), txtMobilePhone), _
                New KeyValuePair(Of String, Control)(rm.GetString("DG_PHONE"), txtLandline), _
                New KeyValuePair(Of String, Control)(rm.GetString("APPOINTMENT_COLOR"), cboAppointmentColor)}
            Me.Controls.Add(New LabelControl With {.Text = pair.Key, .Location = New Point(10, y + 3)})
            pair.Value.SetBounds(170, y, 210, 20)
            Me.Controls.Add(pair.Value)
            y += 26
        Next
        txtPassword.Properties.PasswordChar = "*"c
        txtPasswordConfirm.Properties.PasswordChar = "*"c
        cboProviderType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboRole.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Dim days() As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.AbbreviatedDayNames
        For i As Integer = 0 To 6
            ' AbbreviatedDayNames starts with Sunday, so (i + 1) Mod 7 shifts it to start on
            ' Monday: i = 0 takes name 1, and i = 6 takes name 0, Sunday.
            chDays(i) = New CheckEdit With {.Text = days((i + 1) Mod 7), .Location = New Point(10 + i * 55, y), .Size = New Size(55, 20)}
            ' The day ticks are created in code as array items, so they are joined to
            ' Field_Changed here rather than through its Handles list.
            AddHandler chDays(i).CheckedChanged, AddressOf Field_Changed
            Me.Controls.Add(chDays(i))
        Next
        y += 26
        chDefault.Text = rm.GetString("DEFAULT")
        chHide.Text = rm.GetString("HIDE")
        chNotInAppointment.Text = rm.GetString("NOT_IN_APPOINTMENTS")
        chActive.Text = rm.GetString("ACTIVE")
        Dim x As Integer = 10
        For Each ch As CheckEdit In New CheckEdit() {chDefault, chHide, chNotInAppointment, chActive}
            ' Each tick starts 5 pixels after the right edge of the one before it; only
            ' chNotInAppointment gets the wider 150 pixels.
            ch.SetBounds(x, y, If(ch Is chNotInAppointment, 150, 90), 20)
            Me.Controls.Add(ch)
            x += ch.Width + 5
        Next
        y += 26
        txtNotes.SetBounds(10, y, 370, 60)
        btnSave.SetBounds(184, y + 70, 95, 25)
        btnClose.SetBounds(285, y + 70, 95, 25)
        btnSave.Text = rm.GetString("SAVE")
        btnClose.Text = rm.GetString("CLOSE")
        Me.Controls.AddRange(New Control() {txtNotes, btnSave, btnClose})
        ' The height reaches 10 pixels past the buttons, which start at y + 70 and are 25 high;
        ' the size also becomes the minimum that ctlUserInfo_ParentChanged enforces on the host.
        Me.Size = New Size(395, y + 105)
        Me.MinimumSize = Me.Size
        Me.Dock = DockStyle.Fill
    End Sub

    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal value As Boolean)
            mblnNewRecord = value
            ' Setting True presets a new user as active, white in appointments, with the first
            ' provider kind; setting False changes no editor. Index 0 is the first kind
            ' InitControls adds, so InitControls must run first.
            If value Then
                cboProviderType.SelectedIndex = 0
                chActive.Checked = True
                cboAppointmentColor.Color = Color.White
            End If
        End Set
    End Property

    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal value As Boolean)
            mblnDataSaved = value
            ' Save stays enabled for a new record even with no edits, so a new user can be saved
            ' with just its defaults.
            btnSave.Enabled = Not value OrElse NewRecord
        End Set
    End Property

    ''' <summary>Fills the provider kinds and the roles.</summary>
    Public Sub InitControls()
        Try
            cboProviderType.Properties.Items.Clear()
            ' Each kind's Id is its enum value as text, which btnSave_Click turns back into the
            ' enum with CInt and FillFormWithObjectData matches with the same text.
            cboProviderType.Properties.Items.Add(New cGeneralObject(CInt(MainWrk.modEnums.Provider.Doctor).ToString, rm.GetString("DOCTOR")))
            cboProviderType.Properties.Items.Add(New cGeneralObject(CInt(MainWrk.modEnums.Provider.Room).ToString, rm.GetString("ROOM")))
            cboProviderType.Properties.Items.Add(New cGeneralObject(CInt(MainWrk.modEnums.Provider.Partner).ToString, rm.GetString("PARTNER")))
            cboProviderType.Properties.Items.Add(New cGeneralObject(CInt(MainWrk.modEnums.Provider.Clinic).ToString, rm.GetString("CLINIC")))
            cboRole.Properties.Items.Clear()
            For Each row As DataRow In PubObjDB.GetDataSet("SELECT ID, DESCRIPTION FROM USER_ROLES ORDER BY ID").Tables(0).Rows
                ' A role with a null description is listed with empty text; its Id is the role ID
                ' as text, matching CStr(.Role) in FillFormWithObjectData.
                cboRole.Properties.Items.Add(New cGeneralObject(CStr(row("ID")), CStr(ConvertDBNull(row("DESCRIPTION"), ""))))
            Next
            ' Only an administrator gives roles.
            cboRole.Enabled = PubActiveUserRole Is Nothing OrElse PubActiveUserRole.IsAdministrator
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Public Sub FillFormWithObjectData()
        ' The flag is cleared in Finally, so a failing property read cannot leave later edits
        ' ignored by Field_Changed.
        mblnFilling = True
        Try
            ' objProvider must be set before this runs; the password boxes are not filled from it.
            With objProvider
                txtName.Text = .Name
                txtLastName.Text = .LastName
                txtAbbreviation.Text = .Abbreviation
                txtMobilePhone.Text = .MobilePhone
                txtLandline.Text = .Landline
                txtNotes.Text = .Notes
                ' The colour is kept as an ARGB integer, the same form btnSave_Click writes back
                ' with ToArgb.
                cboAppointmentColor.Color = Color.FromArgb(.AppointmentColor)
                chDefault.Checked = .DefaultProvider
                chHide.Checked = .HideProvider
                chNotInAppointment.Checked = .NotInAppointment
                ' Any status other than Active leaves the tick clear.
                chActive.Checked = .Status = MainWrk.cProvider.ProviderStatus.Active
                Dim flags() As Boolean = {.chMonday, .chTuesday, .chWednesday, .chThursday, .chFriday, .chSaturday, .chSunday}
                For i As Integer = 0 To 6
                    chDays(i).Checked = flags(i)
                Next
                SelectItemInCombo(CInt(.ProviderType).ToString, cboProviderType)
                SelectItemInCombo(CStr(.Role), cboRole)
            End With
        Finally
            mblnFilling = False
        End Try
    End Sub

    Private Sub Field_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtLastName.TextChanged, txtAbbreviation.TextChanged, _
        cboProviderType.SelectedIndexChanged, cboRole.SelectedIndexChanged, txtPassword.TextChanged, txtPasswordConfirm.TextChanged, txtMobilePhone.TextChanged, _
        txtLandline.TextChanged, cboAppointmentColor.EditValueChanged, txtNotes.TextChanged, chDefault.CheckedChanged, chHide.CheckedChanged, _
        chNotInAppointment.CheckedChanged, chActive.CheckedChanged
        ' Any user edit marks the data unsaved, and through the DataSaved setter this enables
        ' Save.
        If Not mblnFilling Then DataSaved = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' A name of only spaces counts as blank, and the save stops with a beep and no
            ' message.
            If txtName.Text.Trim = "" Then
                txtName.Focus()
                Beep()
                Exit Sub
            End If
            ' The two entries must match exactly, spaces included; two empty boxes pass and leave
            ' the stored password alone.
            If txtPassword.Text <> txtPasswordConfirm.Text Then
                MessageBox.Show(rm.GetString("PASSWORD_NOT_SAME"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtPassword.Focus()
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            With objProvider
                ' Name, last name and abbreviation are trimmed, while phones and notes are stored
                ' as typed.
                .Name = txtName.Text.Trim
                .LastName = txtLastName.Text.Trim
                .Abbreviation = txtAbbreviation.Text.Trim
                .MobilePhone = txtMobilePhone.Text
                .Landline = txtLandline.Text
                .Notes = txtNotes.Text
                .AppointmentColor = cboAppointmentColor.Color.ToArgb
                .DefaultProvider = chDefault.Checked
                .HideProvider = chHide.Checked
                .NotInAppointment = chNotInAppointment.Checked
                .Status = If(chActive.Checked, MainWrk.cProvider.ProviderStatus.Active, MainWrk.cProvider.ProviderStatus.Inactive)
                .chMonday = chDays(0).Checked
                .chTuesday = chDays(1).Checked
                .chWednesday = chDays(2).Checked
                .chThursday = chDays(3).Checked
                .chFriday = chDays(4).Checked
                .chSaturday = chDays(5).Checked
                .chSunday = chDays(6).Checked
                ' With no selection in either combo, the provider keeps its earlier kind or role.
                If cboProviderType.SelectedItem IsNot Nothing Then .ProviderType = CType(CInt(CType(cboProviderType.SelectedItem, cGeneralObject).Id), MainWrk.modEnums.Provider)
                If cboRole.SelectedItem IsNot Nothing Then .Role = CInt(CType(cboRole.SelectedItem, cGeneralObject).Id)
                ' A password is stored only as its hash, and only when one was typed.
                If txtPassword.Text <> "" Then .Password = .GetPasswordHash(txtPassword.Text)
                ' NewRecord decides between Insert and Update; it is set False after success, so a
                ' second save of the same provider updates it.
                If NewRecord Then
                    .Insert()
                Else
                    .Update()
                End If
            End With
            ' NewRecord is cleared before DataSaved is set, so the setter sees a saved, existing
            ' record and disables Save.
            NewRecord = False
            DataSaved = True
            ' Each open window that shows users is refreshed, the user list and the appointment
            ' book's resources, before the host window closes.
            If PubFrmUserPermissions IsNot Nothing Then PubFrmUserPermissions.CtlUserPermissionsTabContainer.CtlListUsers.LoadGridData()
            If PubFrmAsthenisRandevou IsNot Nothing Then PubFrmAsthenisRandevou.CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.Resources, True)
            If Me.ParentForm IsNot Nothing Then Me.ParentForm.Close()
        Catch ex As Exception
            ' On failure NewRecord and DataSaved keep their values, so the same save can be tried
            ' again.
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If Me.ParentForm IsNot Nothing Then Me.ParentForm.Close()
    End Sub

    ''' <summary>The window hosting the control grows to the control's size.</summary>
    Private Sub ctlUserInfo_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        If Me.Parent IsNot Nothing Then
            ' The host only grows: each side is raised to at least the minimum size and never
            ' shrunk, so a host 300 wide becomes 395 wide while a wider one keeps its width.
            Me.Parent.ClientSize = New Size(Math.Max(Me.Parent.ClientSize.Width, Me.MinimumSize.Width), Math.Max(Me.Parent.ClientSize.Height, Me.MinimumSize.Height))
        End If
    End Sub

End Class
