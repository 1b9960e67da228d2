#Region "Imports"
Imports System.IO
Imports System.Windows.Forms
Imports System.Reflection
Imports System.Net
Imports System.String
Imports GenLib

#End Region

''' <summary>
''' Requests a trial activation from a web service and stores the returned licence data locally.
''' Energopoiisi hashes the email into a password, gets a machine ID, sends an 11-element key array
''' to CreateKeyFile and branches on the status string in the fourth returned element. On success it
''' writes encrypted values to Progman.pak beside the executing assembly, fires an asynchronous
''' confirmation, shows the trial period and closes with CloseFlag set. The Closing handler treats
''' any close without CloseFlag as a cancel: it invokes ExitFlagDel with True and exits the
''' application, so ExitFlagDel must be assigned before the form closes that way.
''' </summary>
Public Class frmWebReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only after a successful activation, just before closing, so the Closing handler
    ''' lets the application keep running.
    ''' </summary>
    Public CloseFlag As Boolean
    Public Delegate Sub ExitFlagDelegate(ByVal value As Boolean)
    ''' <summary>
    ''' Invoked without a Nothing check from the Closing handler, so the owner must assign it before
    ''' the form is shown.
    ''' </summary>
    Public ExitFlagDel As ExitFlagDelegate

    ''' <summary>
    ''' Status strings the server returns in element 3 of the CreateKeyFile result, matching the
    ''' literals tested in Energopoiisi.
    ''' </summary>
    Private Const REG_OK As String = "0"                    ' Activation ok
    Private Const REG_ID_EXISTS As String = "1"             ' user already registered
    Private Const REG_ERROR As String = "2"                 ' Other Error
    Private Const REG_NO_SUCH_USER As String = "3"          ' No such user ID

#Region "TrialActivation"

    Private Sub btnEnergopoiisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnergopoiisi.Click
        Try
            ' Energopoiisi catches its own errors inside its Try, so this handler only sees
            ' failures raised before that block; Finally restores the cursor either way.
            Cursor.Current = Cursors.WaitCursor
            Energopoiisi()

        Catch ex As Exception
            MessageBox.Show(rm.GetString("ERROR_DESCRIPTION") & vbCrLf & ex.ToString, rm.GetString("ACTIVATION_ERROR"))
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

#Region "EnergopoiisiClick"

    Public Sub Energopoiisi()
        Dim wsReg As New host_rennerix_Register.TrialActivationWS
        Dim infoReg As New cReg
        Dim i As Integer
        Dim PC_ID As String
        Dim retKey(10) As String
        Dim retFiles() As String
        Dim retPasw As String
        Dim rCrypt As New cCryptography

        'Set credentials.
        wsReg.Credentials = System.Net.CredentialCache.DefaultCredentials

        'create password using Email and requesting pcid
        retPasw = rCrypt.HashText(txtEmail.Text & txtEmail.Text)

        'WEB SERVICES---------------------------------------------------------------------------------------------------------
        Try
            'retrieve PC_ID only first
            PC_ID = ""

            ' GetPCID fills PC_ID and i by reference; i is sent as element 9 and stored under "e".
            ' An empty PC_ID stops here, before any network call.
            infoReg.GetPCID(PC_ID, i)

            'control
            If PC_ID = "" Then
                MessageBox.Show(rm.GetString("UNABLE_TO_CREATE_ID") & rm.GetString("TRIAL_CANNOT_ACTIVATED"), rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            'assign values to string array
            retKey(0) = Application.ProductName
            ' Elements 6 and 10 are sent empty and element 8 is always "False".
            retKey(1) = Application.ProductVersion
            retKey(2) = retPasw
            retKey(3) = PC_ID
            ' Ties the machine ID to the email-derived password, so the same email on another PC
            ' gives a different value.
            retKey(4) = rCrypt.HashText(PC_ID & retPasw)
            retKey(5) = txtEmail.Text.Trim
            retKey(6) = ""
            retKey(7) = rCrypt.GenerateMD5Hash(txtCode.Text)
            retKey(8) = Boolean.FalseString
            retKey(9) = i.ToString
            retKey(10) = ""

            'get from server
            ReDim retFiles(3)
            wsReg.RequestEncoding = System.Text.Encoding.UTF8
            ' Timeout is in milliseconds (20 s); a timed-out call surfaces as a WebException and
            ' gets the connection message below.
            wsReg.Timeout = 20000
            retFiles = wsReg.CreateKeyFile(retKey)

            ' Any status other than "0" to "3" shows nothing and leaves the form open. Element 2
            ' carries a server value shown for "1" and passed to the confirmation call for "0".
            Select Case retFiles(3)

                Case "3" ' No such ID
                    MessageBox.Show(rm.GetString("UNABLE_TO_CREATE_ID") & vbCrLf & rm.GetString("CHECK_EMAIL_AND_PASSWORD"), rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "2" ' Error
                    MessageBox.Show(rm.GetString("UNABLE_TO_CREATE_ID"), rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "1" ' ID exists
                    MessageBox.Show(rm.GetString("UNABLE_TO_CREATE_ID") & vbCrLf & rm.GetString("ACTIVATION_EXISTS") & "(" & retFiles(2) & ")", rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "0" 'Success
                    Dim NewFilePath As String
                    Dim infoXML As cINI_XML
                    Dim CTODate As Date
                    Dim ExpDate As Date
                    Dim DaysLeft As String
                    Dim retKey_2() As String
                    Dim PassStr As String

                    NewFilePath = (New FileInfo(Assembly.GetExecutingAssembly.Location)).Directory.ToString + "\" + "Progman.pak"

                    infoXML = New cINI_XML(NewFilePath)
                    ' Elements 0 and 1 are OLE date serials; CInt rounds fractional text, and
                    ' non-numeric text throws into the generic handler. With "100" and "130",
                    ' DaysLeft becomes "30".
                    CTODate = Date.FromOADate(CInt(retFiles(0)))
                    ExpDate = Date.FromOADate(CInt(retFiles(1)))

                    ' Hashing the password again gives a second value; both are passed to every
                    ' EncryptString call below.
                    PassStr = rCrypt.HashText(retPasw)
                    DaysLeft = (DateDiff(DateInterval.Day, CTODate, ExpDate)).ToString

                    'save - create xml file containing information
                    infoXML.WriteSetting("a", "a", "a", rCrypt.EncryptString(retFiles(0), PassStr, retPasw))
                    ' Settings "a" to "p" each use the same name for all three WriteSetting
                    ' arguments; "i" to "p" hold encrypted empty strings.
                    infoXML.WriteSetting("b", "b", "b", rCrypt.EncryptString(retFiles(1), PassStr, retPasw))
                    infoXML.WriteSetting("c", "c", "c", rCrypt.EncryptString(retKey(3), PassStr, retPasw))
                    infoXML.WriteSetting("d", "d", "d", rCrypt.EncryptString(Boolean.FalseString, PassStr, retPasw))
                    infoXML.WriteSetting("e", "e", "e", rCrypt.EncryptString(i.ToString, PassStr, retPasw))
                    infoXML.WriteSetting("f", "f", "f", rCrypt.EncryptString(retKey(2), PassStr, retPasw))
                    ' The only value written without encryption.
                    infoXML.WriteSetting("g", "g", "g", retPasw)
                    infoXML.WriteSetting("h", "h", "h", rCrypt.EncryptString(DaysLeft, PassStr, retPasw))
                    infoXML.WriteSetting("i", "i", "i", rCrypt.EncryptString("", PassStr, retPasw))
                    infoXML.WriteSetting("j", "j", "j", rCrypt.EncryptString("", PassStr, retPasw))
                    infoXML.WriteSetting("k", "k", "k", rCrypt.EncryptString("", PassStr, retPasw))
                    infoXML.WriteSetting("l", "l", "l", rCrypt.EncryptString("", PassStr, retPasw))
                    infoXML.WriteSetting("m", "m", "m", rCrypt.EncryptString("", PassStr, retPasw))
                    infoXML.WriteSetting("n", "n", "n", rCrypt.EncryptString("", PassStr, retPasw))
                    infoXML.WriteSetting("o", "o", "o", rCrypt.EncryptString("", PassStr, retPasw))
                    infoXML.WriteSetting("p", "p", "p", rCrypt.EncryptString("", PassStr, retPasw))

                    ReDim retKey_2(0)
                    retKey_2(0) = PC_ID
                    ' Started and not awaited, so the form closes without waiting for its result.
                    wsReg.ConfirmationAsync(retFiles(2))

                    ' CTODate is shown as a short date, while ExpDate uses the default
                    ' date-to-string conversion.
                    MessageBox.Show(rm.GetString("TRIAL_VERSION_ACTIVATED") & vbCrLf & String.Format("{0} : ", rm.GetString("APT_START_TIME")) & CTODate.ToShortDateString & "  " & String.Format("{0} : ", rm.GetString("APT_END_TIME")) & ExpDate & "  " & rm.GetString("DURATION") & DaysLeft & " " & rm.GetString("DAYS"), rm.GetString("ACTIVATION"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' Close the form and bypass closing event
                    CloseFlag = True
                    ' CloseFlag must be set before Close, because Closing reads it to decide
                    ' whether to exit the application.
                    Me.Close()
            End Select

        Catch we As WebException
            ' Covers connection failures and the 20-second timeout set above.
            MessageBox.Show(rm.GetString("UNABLE_TO_CREATE_ID") & vbCrLf & rm.GetString("PLEASE_CHECK_FOR_ACTIVE_CONNECTION"), rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Catch soapEx As Web.Services.Protocols.SoapException
            MessageBox.Show(rm.GetString("UNABLE_TO_CREATE_ID") & vbCrLf & soapEx.Message & " (SOAPException)", rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Catch ex As Exception
            MessageBox.Show(rm.GetString("UNABLE_TO_CREATE_ID") & vbCrLf & ex.Message, rm.GetString("ACTIVATION_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' CloseFlag is still False here, so the Closing handler signals exit and ends the
        ' application.
        Me.Close()
    End Sub

    Private Sub frmWebReg_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not CloseFlag Then
            ' The delegate is invoked before Application.Exit, so the owner is notified before the
            ' message loops stop.
            ExitFlagDel(True)
            Application.Exit()
        End If
    End Sub

    Private Sub lnkRegister_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRegister.LinkClicked
        Try
            ' Opens the site in the default browser; any failure is shown as the full exception
            ' text.
            System.Diagnostics.Process.Start("http://www.clinicsoft.example")

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

End Class
