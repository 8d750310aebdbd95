Imports System.IO
Imports DorneNia.My

''' <summary>
''' The tray program as the program starts it: the language, then frmMain's default instance.
''' </summary>
Public Class frmMainTests

    Private Function StartMain(Optional ByVal CheckForUpdates As Boolean = False) As frmMain
        My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Check4Updates", If(CheckForUpdates, "true", "false"))
        My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "NewMessageEvent", 1)
        Return OnUi(Function()
                        MyProject.Forms.frmMain = Nothing
                        Language.LoadCurrentLanguage()
                        MyProject.Forms.frmMain.Show()
                        Return MyProject.Forms.frmMain
                    End Function)
    End Function

    Private Sub StopMain()
        CloseAll(Of frmPopup)()
        OnUi(Sub()
                 MyProject.Forms.frmMain.niTray.Visible = False
                 MyProject.Forms.frmMain = Nothing
             End Sub)
    End Sub

    <Fact>
    Public Sub CheckShowsUnreadCountAndPopsUpNewEntriesOnly()
        Using Server As New MailServer
            SaveAccount(MailServer.USER, MailServer.PASSWORD)
            Dim Main As frmMain = StartMain()
            Try
                Assert.Equal("You have 1 unread conversation", OnUi(Function() Main.niTray.Text))
                Dim First As frmPopup = Assert.Single(OpenForms(Of frmPopup)())
                Assert.Equal("Lunch on Friday?", OnUi(Function() First.lblSubject.Text))
                CloseAll(Of frmPopup)()

                OnUi(Sub() Main.tsmiCheckMailNow.PerformClick())
                Assert.Empty(OpenForms(Of frmPopup)())

                Server.WriteMailbox(MailServer.PASSWORD, MailServer.Message("1", "Lunch on Friday?", True), MailServer.Message("3", "Concert tickets", True))
                OnUi(Sub() Main.tsmiCheckMailNow.PerformClick())
                Assert.Equal("You have 2 unread conversations", OnUi(Function() Main.niTray.Text))
                Dim Second As frmPopup = Assert.Single(OpenForms(Of frmPopup)())
                Assert.Equal("Concert tickets", OnUi(Function() Second.lblSubject.Text))
                CloseAll(Of frmPopup)()

                OnUi(Sub() Main.tsmiTellMeAgain.PerformClick())
                Dim Again As frmPopup = Assert.Single(OpenForms(Of frmPopup)())
                Assert.Equal("Lunch on Friday?", OnUi(Function() Again.lblSubject.Text))
                Assert.StartsWith("1 of 2 - ", OnUi(Function() Again.lblSeqTime.Text))
            Finally
                StopMain()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RefusedOrUnreachableServerShowsItsState()
        Using Server As New MailServer
            SaveAccount(MailServer.USER, "wrong")
            Dim Main As frmMain = StartMain()
            Try
                Assert.Equal("Cannot connect to your mailbox.", OnUi(Function() Main.niTray.Text))
                Assert.Empty(OpenForms(Of frmPopup)())
                OnUi(Sub() Main.CheckMail(False))
                Assert.Equal("Offline", OnUi(Function() Main.niTray.Text))
                Assert.False(OnUi(Function() Main.tmrCheckMail.Enabled))
            Finally
                StopMain()
            End Try
        End Using
        OnUi(Sub() MyProject.Forms.frmMain.CheckMail(True))
        Assert.Equal("Offline", OnUi(Function() MyProject.Forms.frmMain.niTray.Text))
        StopMain()
    End Sub

    <Fact>
    Public Sub MenuItemsOpenTheirPagesInTheBrowser()
        Using Server As New MailServer
            SaveAccount(MailServer.USER, MailServer.PASSWORD)
            My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "InboxUrlType", "default")
            Dim Main As frmMain = StartMain()
            Try
                UseStandInBrowser()
                OnUi(Sub()
                         Main.tsmiViewInbox.PerformClick()
                         Main.tstbSearch.Text = "   "
                         Main.tsmiSearchMail.PerformClick()
                     End Sub)
                Assert.Equal({"http://mail.google.com/mail/"}, BrowserUrls(1))
                OnUi(Sub() Main.tsmiComposeMail.PerformClick())
                BrowserUrls(2)
                OnUi(Sub()
                         Main.tstbSearch.Text = "lunch & friday"
                         Main.tsmiSearchMail.PerformClick()
                     End Sub)
                Assert.Equal({"http://mail.google.com/mail/",
                              "https://mail.google.com/mail/?ui=1&view=cm&fs=1&tf=1&to=",
                              "http://mail.google.com/mail/?search=query&view=tl&start=0&init=1&fs=1&q=lunch+%26+friday"}, BrowserUrls(3))
            Finally
                StopMain()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OptionsAreSavedShownAgainAndTheLanguageTakesEffect()
        Dim LanguageDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Language")
        Directory.CreateDirectory(LanguageDir)
        Dim Norsk As New DorneNiaLanguage
        Norsk.LanguageName = "Norsk"
        Norsk.Menu_Exit = "Avslutt"
        Norsk.Save(Path.Combine(LanguageDir, "norsk.lng"))
        Dim SoundFile As String = Path.Combine(StubsDir, "..", "src", "My", "Resources", "boing_1.wav")
        UseStandInBrowser()
        My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Browser", "")

        Using Server As New MailServer
            SaveAccount(MailServer.USER, MailServer.PASSWORD)
            Dim Main As frmMain = StartMain(True)
            Try
                Assert.Equal("Exit", OnUi(Function() Main.tsmiExit.Text))
                PostToUi(Sub() Main.tsmiOptions.PerformClick())
                Dim Options As frmConfig = WaitForForm(Of frmConfig)()
                ' A file where the key's folder belongs keeps HKEY_CLASSES_ROOT\mailto from being written.
                Dim Blocker As String = Path.Combine(Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH"), "ClassesRoot", "mailto")
                Directory.CreateDirectory(Path.GetDirectoryName(Blocker))
                File.WriteAllText(Blocker, "")
                PostToUi(Sub() Options.btnMailto.PerformClick())
                WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType.Name = "MessageBoxForm" And f.Text = "EVRARO Gmail"))
                OnUi(Sub() Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType.Name = "MessageBoxForm").Close())
                Assert.True(OnUi(Function() Options.btnMailto.Enabled))
                File.Delete(Blocker)
                OnUi(Sub()
                         Options.cbbBrowsers.SelectedItem = Options.cbbBrowsers.Items.Cast(Of ComboItem).Single(Function(i) i.Text = "Stand-in browser")
                         Options.cbbLanguage.SelectedItem = Options.cbbLanguage.Items.Cast(Of ComboItem).Single(Function(i) i.Text = "Norsk")
                         Options.numInterval.Value = 7
                         Options.rbSoundFile.Checked = True
                         Options.txtSoundFile.Text = SoundFile
                         Options.rbCustomInboxUrl.Checked = True
                         Options.txtInboxUrl.Text = "http://mail.example/inbox"
                         Options.chkNewVersion.Checked = False
                         Options.btnMailto.PerformClick()
                         Options.btnOk.PerformClick()
                     End Sub)
                WaitFor(Function() Options.IsDisposed)
                Assert.Equal("Avslutt", OnUi(Function() Main.tsmiExit.Text))
                Assert.Equal(7 * 60000, OnUi(Function() Main.tmrCheckMail.Interval))

                PostToUi(Sub() Main.tsmiOptions.PerformClick())
                Options = WaitForForm(Of frmConfig)()
                OnUi(Sub()
                         Assert.Equal("Stand-in browser", Options.cbbBrowsers.SelectedItem.ToString)
                         Assert.Equal("Norsk", Options.cbbLanguage.SelectedItem.ToString)
                         Assert.Equal(7D, Options.numInterval.Value)
                         Assert.True(Options.rbSoundFile.Checked)
                         Assert.Equal(SoundFile, Options.txtSoundFile.Text)
                         Assert.True(Options.rbCustomInboxUrl.Checked)
                         Assert.Equal("http://mail.example/inbox", Options.txtInboxUrl.Text)
                         Assert.False(Options.chkNewVersion.Checked)
                         Assert.False(Options.btnMailto.Enabled)
                         Options.btnCancel.PerformClick()
                     End Sub)
                WaitFor(Function() Options.IsDisposed)
            Finally
                StopMain()
                My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Language", "")
                Directory.Delete(LanguageDir, True)
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("99.0.0.0", True)>
    <InlineData("0.9.0.0", False)>
    Public Sub VersionCheckShowsNewVersionOnlyWhenHigher(ByVal CurrentVersion As String, ByVal Expected As Boolean)
        VersionCheck.VersionCheckDone = False
        VersionCheck.NewVersionAvailable = False
        VersionCheck.UserMessageShown = False
        Using Server As New MailServer(CurrentVersion)
            Server.WriteMailbox(MailServer.PASSWORD)
            SaveAccount(MailServer.USER, MailServer.PASSWORD)
            Dim Main As frmMain = StartMain(True)
            Try
                WaitFor(Function() Not Main.tmrVersionCheck.Enabled)
                Assert.Equal(Expected, OnUi(Function() Main.tsmiNewVersion.Available))
                Dim Notices As List(Of frmPopup) = OpenForms(Of frmPopup)()
                Assert.Equal(Expected, Notices.Count = 1 AndAlso OnUi(Function() Notices(0).pnlNewVersion.Visible))
            Finally
                StopMain()
            End Try
        End Using
    End Sub

End Class
