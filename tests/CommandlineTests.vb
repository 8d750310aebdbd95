''' <summary>
''' Checks that HandleArgs opens compose and inbox pages in the browser chosen by UseStandInBrowser
''' and returns False for these switches, which it matches in any letter case.
''' </summary>
Public Class CommandlineTests

    <Fact>
    Public Sub MailtoOpensComposePageForTheAddress()
        UseStandInBrowser()
        Assert.False(Commandline.HandleArgs({"-mailto", "mailto:kari@example.com"}))
        ' Waiting for the first logged URL keeps the two launches in order in the log.
        BrowserUrls(1)
        Assert.False(Commandline.HandleArgs({"-mailto", "MAILTO:kari@example.com?subject=Lunch%20%26%20coffee&body=At%2012?"}))
        ' The scheme matches in any case, the subject becomes su, %20 becomes + and the trailing ?
        ' becomes %3f.
        Assert.Equal({"https://mail.google.com/mail/?ui=1&view=cm&fs=1&tf=1&to=kari%40example.com",
                      "https://mail.google.com/mail/?ui=1&view=cm&fs=1&tf=1&to=kari%40example.com&su=Lunch+%26+coffee&body=At+12%3f"}, BrowserUrls(2))
    End Sub

    <Fact>
    Public Sub MailboxOpensDefaultOrCustomInbox()
        UseStandInBrowser()
        My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "InboxUrlType", "default")
        My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "InboxUrl", "http://mail.example/inbox")
        Assert.False(Commandline.HandleArgs({"-MAILBOX"}))
        BrowserUrls(1)
        My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "InboxUrlType", "Custom")
        Assert.False(Commandline.HandleArgs({"-mailbox"}))
        Assert.Equal({"http://mail.google.com/mail/", "http://mail.example/inbox"}, BrowserUrls(2))

        Assert.True(Commandline.HandleArgs({"mailbox"}))
    End Sub

End Class
