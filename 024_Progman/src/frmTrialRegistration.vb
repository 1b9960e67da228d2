Imports System.IO
Imports System.Net
Imports GenLib

''' <summary>
''' Trial-activation dialog: it collects an email and password, registers the trial with the server,
''' stores the returned trial data locally and reports the outcome to the caller through a delegate
''' or the Token property.
''' </summary>
Public Class frmTrialRegistration
    ''' <summary>
    ''' Set to True only after a successful activation, so that closing the form afterwards does not
    ''' shut down the application.
    ''' </summary>
    Public CloseFlag As Boolean
    Public Delegate Sub ExitFlagDelegate(ByVal value As Boolean)
    ''' <summary>
    ''' Must be assigned before the form can close without activating, because the closing handler
    ''' invokes it unconditionally in that case.
    ''' </summary>
    Public ExitFlagDel As ExitFlagDelegate
    Private _Token As String
    ''' <summary>
    ''' Holds the server's trial token after a successful activation, so the code that opened the
    ''' dialog can read it once the dialog closes.
    ''' </summary>
    Property Token() As String
        Get
            Return _Token
        End Get
        Set(ByVal value As String)
            _Token = value
        End Set
    End Property

    ''' <summary>
    ''' Any close that happens before a successful activation (the title-bar X, Alt+F4 or Close from
    ''' code) sends True through ExitFlagDel and then ends the whole application.
    ''' </summary>
    Private Sub frmTrialRegistration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'If form is closed without activation, whole application will be closed
        If CloseFlag = False Then
            ExitFlagDel.Invoke(True)
            Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' Gets the PC identifier, sends the registration request and dispatches on the server's result
    ''' string; on success it writes encrypted trial data to Progman.pak, confirms the registration
    ''' with the server and closes the form.
    ''' </summary>
    Public Sub ActivateTrial()
        Dim clsReg As New cReg
        Dim oCrypt As New cCryptography
        ' The email text is concatenated with itself before hashing, untrimmed, so "a@b" is hashed
        ' as "a@ba@b"; the same hash later derives the file encryption key.
        Dim strEmailText As String = txtEmail.Text + txtEmail.Text
        Dim strEmailHash As String = oCrypt.HashText(strEmailText)
        Try
            Dim clsTrialRegistration As New cTrialRegistration
            Dim PCID As String = ""
            Dim PCID_Type As Integer
            '********* Get PC ID *************
            clsReg.GetPCID(PCID, PCID_Type)
            ' With no PC identifier nothing is sent to the server and the form stays open.
            If PCID = "" Then
                MessageBox.Show(rm.GetString("UNABLE_TO_CREATE_ID") + rm.GetString("TRIAL_CANNOT_ACTIVATED"), rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            clsTrialRegistration.PC_ID = PCID
            clsTrialRegistration.PC_ID_Type = PCID_Type
            clsTrialRegistration.ProductName = Application.ProductName
            clsTrialRegistration.ProductVersion = Application.ProductVersion
            clsTrialRegistration.Email = txtEmail.Text.Trim
            clsTrialRegistration.Password = txtPassword.Text
            ' Send Trial Registration Request to Server
            Dim oServer As New cRegistrationManager
            Dim retTrialRegistration As cTrialRegistration = oServer.SendTrialRegistrationRequest(clsTrialRegistration)
            ' A result string not listed below shows no message and leaves the form open.
            Select Case retTrialRegistration.Result
                Case "RES_EMAIL_OR_PASSWORD_DOES_NOT_EXIST"
                    MessageBox.Show(rm.GetString("TRIAL_VERSION_COULD_NOT_BE_ACTIVATED") + ControlChars.CrLf + rm.GetString("CHECK_EMAIL_AND_PASSWORD"), rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case "RES_EMAIL_NOT_VERIFIED"
                    MessageBox.Show(rm.GetString("TRIAL_VERSION_COULD_NOT_BE_ACTIVATED") + ControlChars.CrLf + String.Format(rm.GetString("PLEASE_CONFIRM_YOUR_EMAIL"), Application.ProductName), rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case "RES_TRIAL_NOT_AVAILABLE_FOR_PRODUCT_VERSION"
                    MessageBox.Show(rm.GetString("TRIAL_VERSION_COULD_NOT_BE_ACTIVATED") + ControlChars.CrLf + String.Format(rm.GetString("TRIAL_DOWNLOAD_RECENT_VERSION"), Application.ProductName), rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case "RES_REACHED_MAXIMUM_TRIAL_REGISTRATIONS"
                    ' The server's ResultData is appended in parentheses to the message about
                    ' existing activations.
                    MessageBox.Show(rm.GetString("UNABLE_TO_CREATE_ID") + ControlChars.CrLf + rm.GetString("ACTIVATION_EXISTS") + "(" + retTrialRegistration.ResultData + ")", rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case "RES_SUCCESS"
                    Dim fiProgman As FileInfo
                    fiProgman = New FileInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
                    ' Progman.pak sits in the same folder as the running executable.
                    Dim oINI_XML As New cINI_XML(fiProgman.Directory.ToString & "\Progman.pak")
                    ' Truncating to .Date makes the day count ignore time of day: a start at 10:00
                    ' on the 1st and an end at 09:00 on the 31st give 30, not 29.
                    Dim dtTrialStartDate As DateTime = retTrialRegistration.StartDate.Date
                    Dim dtTrialEndDate As DateTime = retTrialRegistration.EndDate.Date
                    ' The encryption key is the hash of the email hash, and the email hash itself
                    ' is passed as the second argument to every EncryptString call below.
                    Dim strKey As String = oCrypt.HashText(strEmailHash)
                    ' DateDiff counts whole days between the two dates, e.g. the 1st to the 31st
                    ' of one month gives "30".
                    Dim strTrialLength As String = DateDiff(DateInterval.Day, dtTrialStartDate, dtTrialEndDate).ToString
                    ' save  registration data to Progman.pak
                    oINI_XML.WriteSetting("a", "a", "a", oCrypt.EncryptString(retTrialRegistration.StartDate.Date.ToOADate.ToString, strKey, strEmailHash))
                    oINI_XML.WriteSetting("b", "b", "b", oCrypt.EncryptString(retTrialRegistration.EndDate.Date.ToOADate.ToString, strKey, strEmailHash))
                    oINI_XML.WriteSetting("c", "c", "c", oCrypt.EncryptString(PCID, strKey, strEmailHash))
                    oINI_XML.WriteSetting("d", "d", "d", oCrypt.EncryptString(Boolean.FalseString, strKey, strEmailHash))
                    oINI_XML.WriteSetting("e", "e", "e", oCrypt.EncryptString(PCID_Type.ToString, strKey, strEmailHash))
                    oINI_XML.WriteSetting("f", "f", "f", oCrypt.EncryptString(retTrialRegistration.ID.ToString, strKey, strEmailHash))
                    ' The email hash is the only value stored without encryption; the key can be
                    ' derived again from it.
                    oINI_XML.WriteSetting("g", "g", "g", strEmailHash)
                    oINI_XML.WriteSetting("h", "h", "h", oCrypt.EncryptString(strTrialLength, strKey, strEmailHash))
                    ' Settings i through p are written as encrypted empty strings.
                    oINI_XML.WriteSetting("i", "i", "i", oCrypt.EncryptString("", strKey, strEmailHash))
                    oINI_XML.WriteSetting("j", "j", "j", oCrypt.EncryptString("", strKey, strEmailHash))
                    oINI_XML.WriteSetting("k", "k", "k", oCrypt.EncryptString("", strKey, strEmailHash))
                    oINI_XML.WriteSetting("l", "l", "l", oCrypt.EncryptString("", strKey, strEmailHash))
                    oINI_XML.WriteSetting("m", "m", "m", oCrypt.EncryptString("", strKey, strEmailHash))
                    oINI_XML.WriteSetting("n", "n", "n", oCrypt.EncryptString("", strKey, strEmailHash))
                    oINI_XML.WriteSetting("o", "o", "o", oCrypt.EncryptString("", strKey, strEmailHash))
                    oINI_XML.WriteSetting("p", "p", "p", oCrypt.EncryptString("", strKey, strEmailHash))
                    oINI_XML.WriteSetting("t", "t", "t", oCrypt.EncryptString(retTrialRegistration.Token, strKey, strEmailHash))
                    'save client registration to register table
                    Dim retConfirmTrial As cTrialRegistration = oServer.ConfirmTrialRegistration(retTrialRegistration)
                    Token = retTrialRegistration.Token
                    MessageBox.Show(rm.GetString("TRIAL_VERSION_ACTIVATED") + ControlChars.CrLf + String.Format("{0} : ", rm.GetString("APT_START_TIME")) + dtTrialStartDate.ToShortDateString + "  " + String.Format("{0} : ", rm.GetString("APT_END_TIME")) + dtTrialEndDate + "  " + rm.GetString("DURATION") + strTrialLength + " " + rm.GetString("DAYS"), rm.GetString("ACTIVATION"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The flag must be set before Close so that FormClosing does not exit the
                    ' application.
                    CloseFlag = True
                    Me.Close()
            End Select
        Catch Exp As System.Net.WebException
            ' Network failures are caught before the general handler so that the message can ask
            ' the user to check the connection.
            MessageBox.Show(rm.GetString("TRIAL_VERSION_COULD_NOT_BE_ACTIVATED") + ControlChars.CrLf + rm.GetString("PLEASE_CHECK_FOR_ACTIVE_CONNECTION") + ControlChars.CrLf + ControlChars.CrLf + Exp.Message, rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch exp As Exception
            MessageBox.Show(rm.GetString("TRIAL_VERSION_COULD_NOT_BE_ACTIVATED") + ControlChars.CrLf + exp.Message, rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub btnActivateTrial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateTrial.Click
        Try
            ' ActivateTrial handles its own failures; this outer catch reports anything else with
            ' the full exception text, and Finally puts the cursor back in every case.
            Cursor.Current = Cursors.WaitCursor
            ActivateTrial()
        Catch ex As Exception
            MessageBox.Show(rm.GetString("ERROR_DESCRIPTION") + ControlChars.CrLf + ex.ToString, rm.GetString("ACTIVATION_ERROR"))
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
