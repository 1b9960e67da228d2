Imports System.Globalization
Imports System.Threading

' The string table (013): Localization.Language.GetResources, as modMain.Main takes it, answers in
' the UI culture that SetUILanguage sets: Greek from the neutral resources, English from the "en"
' satellite.
Public Class LocalizationTests

    <Fact>
    Public Sub StringLookUpFollowsTheUICulture()
        Dim rm As Resources.ResourceManager = Localization.Language.GetResources()
        Dim before As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("el-GR")
            Assert.Equal("Άκυρο", rm.GetString("CANCEL"))
            Assert.Equal("Μεταφορά στο Outlook", rm.GetString("MSG_CONFIRM_TRANSFER_TITLE"))
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
            Assert.Equal("Cancel", rm.GetString("CANCEL"))
            Assert.Equal("Transfer to Outlook", rm.GetString("MSG_CONFIRM_TRANSFER_TITLE"))
        Finally
            Thread.CurrentThread.CurrentUICulture = before
        End Try
    End Sub
End Class
