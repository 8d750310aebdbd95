Imports System.IO

Public Class FileTests

    <Fact>
    Public Sub LanguageFileIsReadThroughLoad()
        Dim FileName As String = Path.GetTempFileName()
        Dim Norsk As New DorneNiaLanguage
        Norsk.LanguageName = "Norsk"
        Norsk.Menu_Exit = "Avslutt"
        Assert.True(Norsk.Save(FileName))

        ' Starting at True shows that Load itself clears the flag on success.
        Dim LoadError As Boolean = True
        Dim Loaded As DorneNiaLanguage = DorneNiaLanguage.Load(FileName, LoadError)
        File.Delete(FileName)

        Assert.False(LoadError)
        Assert.Equal("Norsk", Loaded.LanguageName)
        Assert.Equal("Avslutt", Loaded.Menu_Exit)
        ' A member that was never set keeps its built-in English text through the save and the
        ' load.
        Assert.Equal("View Inbox", Loaded.Menu_ViewInbox)
    End Sub

    <Fact>
    Public Sub AppVersionFileIsReadThroughLoad()
        Dim FileName As String = Path.GetTempFileName()
        Dim Saved As New AppVersion
        Saved.CurrentVersion = "2.1.0.0"
        Saved.DownloadLink = "http://mailnotifier.example"
        Saved.ReleaseDate = New Date(2026, 12, 1)
        Assert.True(Saved.Save(FileName))

        Dim LoadError As Boolean = True
        Dim Loaded As AppVersion = AppVersion.Load(FileName, LoadError)
        File.Delete(FileName)

        Assert.False(LoadError)
        Assert.Equal("2.1.0.0", Loaded.CurrentVersion)
        Assert.Equal("http://mailnotifier.example", Loaded.DownloadLink)
        ' ReleaseDate must come back as the same date value after the XML round trip.
        Assert.Equal(New Date(2026, 12, 1), Loaded.ReleaseDate)
    End Sub

    <Fact>
    Public Sub MissingOrBrokenFileSetsLoadErrorAndGivesDefaults()
        Dim Missing As String = Path.Combine(Path.GetTempPath(), "no-such-language.lng")
        ' Starting at False shows that Load itself sets the flag on failure.
        Dim LoadError As Boolean = False
        ' A missing file gives a language object with its English defaults instead of throwing.
        Assert.Equal("English", DorneNiaLanguage.Load(Missing, LoadError).LanguageName)
        Assert.True(LoadError)

        Dim Broken As String = Path.GetTempFileName()
        ' An unfinished document makes the XML reader fail.
        File.WriteAllText(Broken, "<AppVersion><CurrentVersion>")
        LoadError = False
        ' The object returned for a broken file has no CurrentVersion.
        Assert.Null(AppVersion.Load(Broken, LoadError).CurrentVersion)
        File.Delete(Broken)
        Assert.True(LoadError)
    End Sub

End Class
