' Name-day look-up through the Eortologio (008) classes on a data file in the format that
' DSEortologio reads (Data\Eortologio.<lang>.xml): fixed feasts by day and month, movable ones
' by their distance from (Orthodox) Easter.
Public Class EortologioTests

    ''' <summary>
    ''' On 25 March there is both an Onomastikes row and a Thriskeftikes row, so each kind of feast
    ''' is looked up on its own. The two Kinites rows sit at offsets -48 and 0 from Easter.
    ''' </summary>
    Private Const Data As String =
        "<?xml version=""1.0"" standalone=""yes""?><DSEortologio>" &
        "<Onomastikes><Day>7</Day><Month>1</Month><Name>Ιωάννης</Name><Paragwga>Γιάννης, Ιωάννα</Paragwga></Onomastikes>" &
        "<Onomastikes><Day>25</Day><Month>3</Month><Name>Ευάγγελος</Name><Paragwga>Βαγγέλης, Ευαγγελία</Paragwga></Onomastikes>" &
        "<Thriskeftikes><Day>25</Day><Month>3</Month><Name>Ευαγγελισμός της Θεοτόκου</Name></Thriskeftikes>" &
        "<Ethnikes><Day>28</Day><Month>10</Month><Name>Επέτειος του «Όχι»</Name></Ethnikes>" &
        "<Kinites><ApoPasxa>-48</ApoPasxa><Name>Καθαρά Δευτέρα</Name><Paragwga></Paragwga><Calendar>2</Calendar></Kinites>" &
        "<Kinites><ApoPasxa>0</ApoPasxa><Name>Πάσχα</Name><Paragwga>Λάμπρος, Λαμπρινή</Paragwga><Calendar>2</Calendar></Kinites>" &
        "</DSEortologio>"

    <Fact>
    Public Sub LooksUpTheFeastsOfAGivenDate()
        ' Each run writes its own uniquely named file, because the note saved further down is
        ' written back into this same file.
        Dim file As String = Path.Combine(Path.GetTempPath(), "Eortologio-" & Guid.NewGuid.ToString("N") & ".xml")
        IO.File.WriteAllText(file, Data)
        Dim eortes As New Eortologio.cEortesControler
        eortes.DatabaseFile = New FileInfo(file)

        ' LipsiStoixeiwn returns True when the date matches a row and fills Name and Paragwga from
        ' that row.
        Assert.True(eortes.Onomastiki.LipsiStoixeiwn(New Date(2027, 1, 7)))
        Assert.Equal("Ιωάννης", eortes.Onomastiki.Name)
        Assert.Equal("Γιάννης, Ιωάννα", eortes.Onomastiki.Paragwga)
        Assert.True(eortes.Thriskeftiki.LipsiStoixeiwn(New Date(2027, 3, 25)))
        Assert.Equal("Ευαγγελισμός της Θεοτόκου", eortes.Thriskeftiki.Name)
        ' No Ethnikes row falls on 25 March, so the look-up returns False and Name is left empty.
        Assert.False(eortes.Ethniki.LipsiStoixeiwn(New Date(2027, 3, 25)))
        Assert.Equal("", eortes.Ethniki.Name)

        ' Orthodox Easter 2027 falls on 2 May, Clean Monday 48 days before it.
        Dim kinites As Eortologio.cEortiKiniti() = eortes.Kiniti.LipsiStoixeiwn(New Date(2027, 5, 2))
        ' Kiniti.LipsiStoixeiwn returns an array of the movable feasts on that date. Assert.Single
        ' requires exactly one of them.
        Assert.Equal("Πάσχα", Assert.Single(kinites).Name)
        ' Going back 48 days from 2 May: 2 days reach 30 April, 30 more reach 31 March, and the
        ' remaining 16 reach 15 March.
        Assert.Equal("Καθαρά Δευτέρα", Assert.Single(eortes.Kiniti.LipsiStoixeiwn(New Date(2027, 3, 15))).Name)
        ' When no movable feast falls on the date, the look-up returns Nothing rather than an
        ' empty array.
        Assert.Null(eortes.Kiniti.LipsiStoixeiwn(New Date(2027, 3, 16)))

        ' A note saved for a day is found again by a new reader of the same file.
        eortes.Simeiwsi.Day = 7 : eortes.Simeiwsi.Month = 1 : eortes.Simeiwsi.Name = "Τηλεφώνημα"
        ' Apothikefsi stores the note so that a second controller reading the same file finds it
        ' below.
        eortes.Simeiwsi.Apothikefsi()
        Dim again As New Eortologio.cEortesControler
        again.DatabaseFile = New FileInfo(file)
        ' The year 2030 differs from the year of the other look-ups, yet the note is still found
        ' by its day and month alone.
        Assert.True(again.Simeiwsi.LipsiStoixeiwn(New Date(2030, 1, 7)))
        Assert.Equal("Τηλεφώνημα", again.Simeiwsi.Name)
        ' The fixed feasts of the file are still found after the note was saved into it.
        Assert.True(again.Onomastiki.LipsiStoixeiwn(New Date(2030, 1, 7)))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ListsTheLanguagesAndDataFilesWhenNoLanguageIsChosen()
        ' The settings file as shipped (Data\Settings.xml), with Active -1 for the language.
        Dim file As String = Path.Combine(Path.GetTempPath(), "Settings-" & Guid.NewGuid.ToString("N") & ".xml")
        ' Two filenames and two language codes are given in comma lists. The language row is
        ' Active -1, and the data-file row is Active 1.
        IO.File.WriteAllText(file,
            "<?xml version=""1.0"" standalone=""yes""?><DSEortologio>" &
            "<Database><Filename>Eortologio.el.xml,Eortologio.en.xml</Filename><Description>Ελληνικό#Αγγλικό~Greek#English</Description><Active>1</Active></Database>" &
            "<Languages><Available>el,en</Available><Description>Ελληνικά#Αγγλικά~Greek#English</Description><Active>-1</Active><FirstRun>False</FirstRun></Languages>" &
            "</DSEortologio>")
        ' PubSettings is shared state, so the current value is kept here and put back in Finally,
        ' whatever the assertions do.
        Dim saved As Eortologio.cSettingsControler = Eortologio.modPub.PubSettings
        Eortologio.modPub.PubSettings = New Eortologio.cSettingsControler With {.DatabaseFile = New FileInfo(file)}
        Try
            Using cboLang As New System.Windows.Forms.ComboBox, cboData As New System.Windows.Forms.ComboBox
                ' Each combo is expected to get two items. With Active -1 no language is selected,
                ' and with Active 1 the second data file, at index 1, is selected.
                Eortologio.modPub.LoadLangAndDataCombos(cboLang, cboData)
                Assert.Equal(2, cboLang.Items.Count)
                Assert.Null(cboLang.SelectedItem)
                Assert.Equal(2, cboData.Items.Count)
                Assert.Same(cboData.Items(1), cboData.SelectedItem)
            End Using
        Finally
            Eortologio.modPub.PubSettings = saved
            IO.File.Delete(file)
        End Try
    End Sub
End Class
