' Fills the settings form from the INI store, the practice record in the database and the bridge
' list, and on close saves the window position and clears the shared form reference. LoadSettings
' reads the "Settings" and "Database" sections into the controls. When LoadDatabaseObjects is set,
' it loads the practice's Google Calendar values, then hands PracticeInfo to the invoice settings
' control. It then localises the radio captions, fills the bridges list only while the database
' connection is open, and finally updates the Google Calendar controls.
Imports DevExpress.XtraEditors.Controls

Imports MeldeRio.modPublicVariables
Imports MainWrk

Partial Public Class frmEpiloges
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmEpiloges_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        PubObjFrm.SaveFormPosition(Me)

        ' Clearing the shared reference lets the next request for this form create a fresh
        ' instance rather than reuse the closed one.
        PubFrmEpiloges = Nothing
    End Sub

    ''' <summary>
    ''' When set to False, the database-backed practice info is not reloaded, so the invoice
    ''' settings control gets whatever PracticeInfo already holds, which is Nothing until a load
    ''' with this flag set.
    ''' </summary>
    Property LoadDatabaseObjects As Boolean = True
    Sub LoadSettings()
        Dim oBtn As Boolean

        ' Filling the controls below may change the save button, so its state is captured here and
        ' restored near the end; loading then leaves the button as it was.
        oBtn = btnSave.Enabled
        RadioStoixeiaAstheni.SelectedIndex = PubObjNINI.Configs("Settings").GetInt("StoixeiaAstheni", 1)
        RadioDiepafi.SelectedIndex = PubObjNINI.Configs("Settings").GetInt("UIStyle", 0)
        chLoadAppointments.Checked = PubObjNINI.Configs("Settings").GetBoolean("LoadAppointmentsOnStartup", True)
        chLoadPatients.Checked = PubObjNINI.Configs("Settings").GetBoolean("LoadPatientListOnStartup", False)
        chLoadInvoiceList.Checked = PubObjNINI.Configs("Settings").GetBoolean("LoadInvoiceListOnStartup", False)
        chPaymentRecall.Checked = PubObjNINI.Configs("Settings").GetBoolean("PaymentsRecall", False)
        ChRecall.Checked = PubObjNINI.Configs("Settings").GetBoolean("AppointmentsRecall", False)
        ' Missing keys fall back to the second argument, so both recall intervals start at 180
        ' days.
        NumPaymentRecallDays.EditValue = PubObjNINI.Configs("Settings").GetInt("PaymentsRecallDays", 180)
        NumRecallDays.EditValue = PubObjNINI.Configs("Settings").GetInt("AppointmentsRecallDays", 180)
        chPlanoShowTreatments.Checked = PubObjNINI.Configs("Settings").GetBoolean("ShowTreatmentWokrsForNewPatient", True)
        chPlanoShowPerio.Checked = PubObjNINI.Configs("Settings").GetBoolean("ShowPerioForNewPatient", False)
        RadioEpilogiFragmou.EditValue = PubObjNINI.Configs("Settings").GetString("EpilogiFragmou", "0")
        RadioScrollbarsPlanoy.EditValue = PubObjNINI.Configs("Settings").GetString("ScrollbarsPlanoy", "0")
        ' The default is stored as the enum member's name, so it matches the string values held in
        ' the radio items.
        RadioProvoliOdontPraksewn.EditValue = PubObjNINI.Configs("Settings").GetString("ProvoliOdontiatrikwnPraksewn", modEnums.ProvoliOdontiatrikwnPraksewn.ProtinomenesApoXamenesKaiThesi.ToString)

        Dim GREEK_LANG As New GenLib.cGeneralObject("el-GR", rm.GetString("LANG_GREEK"))
        Dim ENGLISH_LANG As New GenLib.cGeneralObject("en-US", rm.GetString("LANG_ENGLISH"))

        cboLanguage.Items.Clear()
        cboLanguage.Items.Add(ENGLISH_LANG)
        cboLanguage.Items.Add(GREEK_LANG)
        ' Only "el-GR", which is also the default for a missing key, selects Greek; every other
        ' stored value selects English.
        Select Case PubObjNINI.Configs("Settings").GetString("Locale", "el-GR")
            Case "el-GR"
                cboLanguage.SelectedItem = GREEK_LANG
            Case Else '"en-US"
                cboLanguage.SelectedItem = ENGLISH_LANG
        End Select
        ' Any location other than exactly "local" is treated as a remote database.
        If PubObjNINI.Configs("Database").GetString("DatabaseLocation", "local") = "local" Then
            radioLocalDB.Checked = True
        Else
            radioRemoteDB.Checked = True
        End If
        txtRemoteDBPath.Text = PubObjNINI.Configs("Database").GetString("DatabaseRemotePath", "")
        txtHost.Text = PubObjNINI.Configs("Database").GetString("DatabaseHost", "")
        chAutoBackup.Checked = PubObjNINI.Configs("Database").GetBoolean("AutomaticBackup", True)

        If LoadDatabaseObjects = True Then
            'Sync Google Calendar (Set Practice Info)
            PracticeInfo = New MainWrk.cPracticeInfo(PubObjDB)
            PracticeInfo.LoadPracticeInfoData()

            txtGoogleRefreshToken.Text = PracticeInfo.GooglePassword
            chSyncGoogleCalendar.Checked = PracticeInfo.GoogleCalendarSyncFlag
            spinSyncGoogleCalDaysBefore.EditValue = PracticeInfo.GoogleCalendarDaysBefore
            spinSyncGoogleCalDaysAfter.EditValue = PracticeInfo.GoogleCalendarDaysAfter

            ' A calendar entry is added only when a name is stored. Add returns the new item's
            ' index, which then becomes the selection.
            If PracticeInfo.GoogleCalendarName.Trim <> "" Then
                Dim oGCal As New GenLib.cGeneralObject(PracticeInfo.GoogleCalendarGUID, PracticeInfo.GoogleCalendarName)
                cboGoogleCalendar.SelectedIndex = cboGoogleCalendar.Properties.Items.Add(oGCal)
            End If
        End If


        With CtlInvoiceSettings1
            .LoadSettings(PracticeInfo)
        End With


        Dim oRadio As DevExpress.XtraEditors.Controls.RadioGroupItem

        ' Each radio item's caption is looked up in the resource manager by the item's value, so
        ' the stored values stay fixed whatever the display language. Items with other values keep
        ' their current captions.
        For Each oRadio In RadioStoixeiaAstheni.Properties.Items
            Select Case oRadio.Value.ToString
                Case "PrwtaOnoma"
                    oRadio.Description = rm.GetString("EPIL_PRWTA_ONOMA")
                Case "PrwtaEponymo"
                    oRadio.Description = rm.GetString("EPIL_PRWTA_EPONYMO")
            End Select
        Next

        For Each oRadio In RadioDiepafi.Properties.Items
            Select Case oRadio.Value.ToString
                Case "OptKarteles"
                    oRadio.Description = rm.GetString("EPIL_TABS")
                Case "OptWindows"
                    oRadio.Description = rm.GetString("EPIL_WINDOWS")
            End Select
        Next


        For Each oRadio In RadioEpilogiFragmou.Properties.Items
            Select Case oRadio.Value.ToString
                Case "0"
                    oRadio.Description = rm.GetString("SELECT_PERMANENT_DENTITION")
                Case "2"
                    oRadio.Description = rm.GetString("SELECT_PRIMARY_DENTITION")
            End Select
        Next

        For Each oRadio In RadioScrollbarsPlanoy.Properties.Items
            Select Case oRadio.Value.ToString
                Case "0"
                    oRadio.Description = rm.GetString("WITHOUT_SCROLLBARS")
                Case "1"
                    oRadio.Description = rm.GetString("WITH_SCROLLBARS")
                Case "2"
                    oRadio.Description = rm.GetString("WITHOUT_SCROLLBARS_AND_PROPORTIONS")
            End Select
        Next

        For Each oRadio In RadioProvoliOdontPraksewn.Properties.Items
            Select Case oRadio.Value.ToString
                Case "Sxetikes"
                    oRadio.Description = rm.GetString("SXETIKES_ME_KATIGORIA")
                Case "AnaKatigoria"
                    oRadio.Description = rm.GetString("ANA_KATIGORIA")
                Case "OlesPanta"
                    oRadio.Description = rm.GetString("OLES_PANTA")
            End Select
        Next


        'Load Bridges
        If PubObjDB.Connection.State = ConnectionState.Open Then

            lstBridges.Items.Clear()

            ' The "-1" entry always comes first and stands for creating a new bridge, ahead of the
            ' saved ones.
            Dim o1 As New GenLib.cGeneralObject("-1", "-=" & rm.GetString("NEW_RECORD") & "=-")
            lstBridges.Items.Add(o1)


            'Load Collection
            Dim PrBridges As New Bridges.cBridgesCollection
            PrBridges.oDB = PubObjDB
            PrBridges.LoadObjectsInCollection(True)

            'Populate List
            With Me.lstBridges

                For Each obj As Bridges.cBridge In PrBridges
                    ' Each bridge is listed by its ID and shown as "title (application)", for
                    ' example "X (Y)". The bridge object itself is kept in Obj for later use.
                    Dim o As New GenLib.cGeneralObject(obj.ID.ToString, String.Format("{0} ({1})", obj.ButtonTitle, obj.BridgeApplication))
                    o.Obj = obj
                    .Items.Add(o)
                Next
            End With

        Else
            'no database connection, no bridges loading
            TabGefyrwsi.PageVisible = False

        End If

        btnSave.Enabled = oBtn


        ' Clearing this flag after all controls are filled marks that the first load of the
        ' settings has finished.
        LoadingSettingsForFirstTime = False


        'SyncGoogleCalendar
        SetGoogleCalendarSyncUI()

    End Sub

    ''' <summary>
    ''' Holds the practice record between loads; LoadSettings sets it only when LoadDatabaseObjects
    ''' is True.
    ''' </summary>
    Private Property PracticeInfo As MainWrk.cPracticeInfo
End Class
