''' <summary>
''' The program's globals. modMain.Main and modPublicMethods set them at start; the single-instance
''' MDI children live in the PubFrm* variables and set theirs back to Nothing when they close.
''' </summary>
Public Module modPublicVariables

    ' String table of the chosen UI language (Localization.Language.GetResources).
    Public rm As System.Resources.ResourceManager

    Public PubObjErr As GenLib.cErrorHandling
    Public WithEvents PubObjDB As DataWrk.cData
    Public PubObjNINI As Nini.Config.XmlConfigSource
    Public pubObjLocaleNINI As Nini.Config.XmlConfigSource
    Public PubObjFrm As GenLib.cWinForms
    Public PubLicense As GenLib.cProgman
    Public PubObjEortes As Eortologio.cEortesControler
    Public AsyncServiceProvider As Elvovex.Async.AsyncServiceProvider

    ' Paths (SetRelativePaths)
    Public PubAppName As String
    Public PubCompanyName As String
    Public PubAppPath As String
    Public PubRootDirectory As IO.DirectoryInfo
    Public PubDatabasePath As String
    Public PubDatabaseLocation As String
    Public PubTmpPath As IO.DirectoryInfo
    Public PubUpdateFolderPath As String
    Public pubMapsPath As IO.DirectoryInfo
    Public pubPatientImagesPath As String
    Public pubEortologioFile As IO.FileInfo
    Public PubStrConnectionstring As String
    ' Keys typed on the options form; "BETA" offers beta updates.
    Public PubUpdateBETA As String = ""

    ' Session
    Public PubPracticeInfo As MainWrk.cPracticeInfo
    Public PubActiveUserRole As MainWrk.cUserRole
    Public PubActiveProvider As MainWrk.cProvider
    Public PubToothCollection As MainWrk.cToothCollection
    Public PubFormsCollection As cformsCollection
    Public PubEpilegmenosAsthenis As MainWrk.cAsthenis
    Public PubRestoringDatabase As Boolean
    Public PubBackingupDatabase As Boolean

    ' Single-instance forms
    Public PubFrmMain As frmMain
    Public PubFrmSplash As frmSplash
    Public pubFrmReg As Progman.frmWebReg
    Public PubFrmUpdater As Updater.frmUpdater
    Public PubFrmAbout As frmAbout
    Public PubFrmAsthenisRandevou As frmAppointments
    Public PubFrmBackup As frmBackup
    Public PubFrmRestore As frmRestore
    Public PubFrmCompactDB As frmCompactDB
    Public PubfrmEortologio As Eortologio.frmEortologio
    Public PubFrmEpiloges As frmEpiloges
    Public PubfrmEsodaEksoda As frmEsodaEksoda
    Public PubFrmExport As frmExport
    Public PubFrmImgAndScan As frmImagesScanerAndBrowser
    Public PubfrmListContacts As frmListContacts
    Public PubFrmListInvoices As frmListInvoices
    Public PubFrmLstAppointmentLabels As frmListAppointmentLabels
    Public PubFrmLstAsfalistikaTameia As frmListAsfalistikaTameia
    Public PubFrmLstAstheneis As frmListAstheneis
    Public PubFrmLstFarmaka As frmListFarmaka
    Public PubFrmLstOdontotexnites As frmListOdontotexnites
    Public PubFrmLstPromitheftes As frmListPromitheftes
    Public PubFrmLstProviders As frmListProviders
    Public PubFrmLstTreatmentCategories As frmListTreatmentCategories
    Public PubFrmLstTreatmentWorks As frmListTreatmentWorks
    Public PubFrmPractice As frmPracticeInfo
    Public PubFrmRecalls As frmRecalls
    Public PubFrmRoles As frmRoles
    Public PubFrmSyzytiseisOptions As frmSyzitiseisOptions
    Public PubFrmUserPermissions As frmUserPermissions

    ''' <summary>
    ''' cData raises this after its reconnection attempts have failed. Retry asks it to try again;
    ''' the user decides. The async receivers pass their own connection errors here too.
    ''' </summary>
    Public Sub PubObjDB_onConnectionError(ByVal ex As System.Exception, ByVal sSQL As String, ByRef Retry As Boolean) Handles PubObjDB.onConnectionError
        Retry = (MessageBox.Show(rm.GetString("CONNECTION_LOST_TO_DATABASE") & vbCrLf & vbCrLf & ex.Message, PubAppName, _
                                 MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = DialogResult.Retry)
    End Sub

    ''' <summary>
    ''' Runs once when the program ends: stops the background services, drops the chat, keeps
    ''' My.Settings and closes the database connection.
    ''' </summary>
    Public Sub Cleanup()
        Try
            If AsyncServiceProvider IsNot Nothing Then AsyncServiceProvider.Stop()
            If PubFrmMain IsNot Nothing AndAlso PubFrmMain.IRC.IRC.Winsock.Connected Then PubFrmMain.IRC.IRC.Disconnect()
            My.Settings.Save()
            If PubObjDB IsNot Nothing Then PubObjDB.CloseConnection()
        Catch ex As Exception
        End Try
    End Sub

End Module
