Imports System.Net
Imports DorneNia.DorneNia

Public Class GmailAtomFeedTests

    <Fact>
    Public Sub FeedGivesUnreadCountAndEntries()
        Using Server As New MailServer
            ' Two of the three messages are unread, and the feed lists only those, so FullCount
            ' and Entries.Count are both 2.
            Server.WriteMailbox(MailServer.PASSWORD, MailServer.Message("tag:1", "Lunch", True), MailServer.Message("tag:2", "Read already", False), MailServer.Message("tag:3", "News & more", True))
            Dim Feed As New GmailAtomFeed(MailServer.USER, MailServer.PASSWORD)
            Feed.GetFeed()

            Assert.Equal(2, Feed.FullCount)
            Assert.Equal(2, Feed.Entries.Count)
            ' Index 1 is the third message, because the read one is left out.
            Dim Entry As GmailAtomFeed.AtomFeedEntry = Feed.Entries(1)
            Assert.Equal("tag:3", Entry.Id)
            Assert.Equal("News & more", Entry.Subject)
            Assert.Equal("About News & more", Entry.Summary)
            Assert.Equal("Kari Nordby", Entry.FromName)
            Assert.Equal("kari@example.com", Entry.FromEmail)
            ' Comparing as DateTimeOffset removes the local-time conversion that GetFeed applies,
            ' so the instant matches the UTC time written by MailServer.Message.
            Assert.Equal(New DateTimeOffset(2026, 12, 15, 9, 30, 0, TimeSpan.Zero), New DateTimeOffset(Entry.Received))
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordThrows()
        Using Server As New MailServer
            Dim Feed As New GmailAtomFeed(MailServer.USER, "wrong")
            ' The server refuses the login, so GetResponse throws.
            Assert.ThrowsAny(Of WebException)(Sub() Feed.GetFeed())
        End Using
    End Sub

End Class
