' Shared program state and helpers for settings held as delimited strings. The module stores the
' settings and data controllers, file handles, application path, error handler and display
' colours. PubSettings must be loaded before any method here runs. SetAppLanguage turns the
' language options into the thread's UI culture. The Create functions build file handles under
' PubAppPath. LoadLangAndDataCombos lists the available languages and data files with names in the
' current display language.
Imports System.IO
Imports System.Resources
Imports System.Reflection
Imports GenLib
Public Module modPub
    Public rm As ResourceManager
    Public PubEortes As cEortesControler
    Public PubSettings As cSettingsControler
    Public pubEortologioFile As FileInfo
    Public pubSettingsFile As FileInfo
    Public PubAppPath As String

    Public PubErr As cErrorHandling

#Region "Color Consts"
    Public ONOM_COLOR As System.Drawing.Color
    Public THRI_COLOR As System.Drawing.Color
    Public ETHN_COLOR As System.Drawing.Color
    Public PAGO_COLOR As System.Drawing.Color
    Public KINI_COLOR As System.Drawing.Color
    Public SIMEI_COLOR As System.Drawing.Color
#End Region

    Public Sub SetAppLanguage()
        Dim thrCulture As Globalization.CultureInfo

        ' An Active value of -1 means no language was chosen, so the system culture decides: any
        ' name starting with "el" gives el-GR and everything else gives en-US.
        If CInt(PubSettings.Languages.GetOption(csettingsLanguages.iKey.Active, "-1")) = -1 Then
            If System.Globalization.CultureInfo.CurrentCulture.Name.StartsWith("el") Then
                thrCulture = New System.Globalization.CultureInfo("el-GR")
            Else
                thrCulture = New System.Globalization.CultureInfo("en-US")
            End If
        Else
            Dim saAvail As String() = PubSettings.Languages.GetOption(csettingsLanguages.iKey.Available, "el").Split(",".ToCharArray)
            ' Active is an index into the comma-separated Available list, and only the code "el"
            ' selects Greek.
            Select Case saAvail(CInt(PubSettings.Languages.GetOption(csettingsLanguages.iKey.Active, "0")))
                Case "el"
                    thrCulture = New System.Globalization.CultureInfo("el-GR")
                Case Else
                    thrCulture = New System.Globalization.CultureInfo("en-US")
            End Select
        End If
        ' Only the UI culture changes, so resource lookups follow the choice while number and date
        ' formatting keep the system culture.
        System.Threading.Thread.CurrentThread.CurrentUICulture = thrCulture
    End Sub

    Public Function GetEortologioFilename() As String
        Dim saEort As String() = PubSettings.Database.GetOption(cSettingsDatabase.iKey.Filename, "").Split(",".ToCharArray)
        ' Active indexes the comma-separated Filename list. For example, Filename "a.xml,b.xml"
        ' with Active "1" returns "b.xml".
        Dim activeEort As String = saEort(CInt(PubSettings.Database.GetOption(cSettingsDatabase.iKey.Active, "0")))
        Return activeEort
    End Function

#Region "Files/Dirs"
    Public Function CreateEortologioFile() As FileInfo
        'Set the filename according to the active data file
        pubEortologioFile = New FileInfo(PubAppPath & "\" & GetEortologioFilename)

        Return pubEortologioFile
    End Function

    Public Function CreateEortologioFileByISOLang(ByVal ISOLang As String) As FileInfo
        'Set the filename acording to language
        pubEortologioFile = New FileInfo(PubAppPath & "\Eortologio." & ISOLang & ".xml")

        Return pubEortologioFile
    End Function

    Public Function CreateSettingsFile() As FileInfo
        pubSettingsFile = New FileInfo(PubAppPath & "\Settings.xml")

        Return pubSettingsFile
    End Function
#End Region

    Public Sub LoadLangAndDataCombos(ByVal cboLang As System.Windows.Forms.ComboBox, ByVal cboData As System.Windows.Forms.ComboBox)
        Dim idx As Integer
        Dim activeLang As Integer
        Dim descrLang As Integer
        Dim activeEort As Integer
        Dim saLanguages() As String
        Dim saAvail As String()
        Dim saAvailDescr As String()
        Dim saEort As String()
        Dim saEortDescr As String()

        cboLang.Items.Clear()
        saAvail = PubSettings.Languages.GetOption(csettingsLanguages.iKey.Available, "").Split(",".ToCharArray)
        saAvailDescr = PubSettings.Languages.GetOption(csettingsLanguages.iKey.Descripton, "").Split("~".ToCharArray)
        activeLang = CInt(PubSettings.Languages.GetOption(csettingsLanguages.iKey.Active, ""))
        ' With no language chosen (-1), the names follow the current interface culture.
        descrLang = activeLang
        ' IndexOf returns -1 for a culture not in the list, and Math.Max turns that into 0. For
        ' example, Available "el,en" with an English UI culture gives 1.
        If descrLang = -1 Then descrLang = Math.Max(0, Array.IndexOf(saAvail, System.Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName))
        ' Descriptions hold one set per display language separated by "~", with names in Available
        ' order separated by "#". For example, "A#B~C#D" with descrLang 1 yields C and D.
        saLanguages = saAvailDescr(descrLang).Split("#".ToCharArray)
        For Each s As String In saAvail
            ' Each item's key is its position as a string, so selection matches the stored Active
            ' index.
            Dim lang As New cGeneralObject(idx.ToString, saLanguages(idx))
            cboLang.Items.Add(lang)
            If activeLang = idx Then
                cboLang.SelectedItem = lang
            End If
            idx += 1
        Next

        cboData.Items.Clear()
        saEort = PubSettings.Database.GetOption(cSettingsDatabase.iKey.Filename, "").Split(",".ToCharArray)
        saEortDescr = PubSettings.Database.GetOption(cSettingsDatabase.iKey.Descripton, "").Split("~".ToCharArray)
        activeEort = CInt(PubSettings.Database.GetOption(cSettingsDatabase.iKey.Active, ""))
        ' Data file names are taken from the display language's set, not from the active data
        ' file.
        saLanguages = saEortDescr(descrLang).Split("#".ToCharArray)
        idx = 0
        For Each s As String In saEort
            ' Each entry pairs its index and file name with the description at the same position.
            Dim dta As New cGeneralObject(idx.ToString, saEort(idx), saLanguages(idx))
            cboData.Items.Add(dta)
            If activeEort = idx Then
                cboData.SelectedItem = dta
            End If
            idx += 1
        Next

    End Sub
End Module
