Imports System.Net
Imports System.Xml

Namespace DorneNia
    ''' <summary>
    ''' Reads the inbox's Atom 0.3 feed with the account's user name and password. The request
    ''' goes through the default proxy.
    ''' </summary>
    Public Class GmailAtomFeed
        Private Const FEED_URL As String = "http://mail.google.com/mail/feed/atom"
        Private Const ATOM_NAMESPACE As String = "http://purl.org/atom/ns#"

        Private _Username As String
        Private _Password As String
        Private _FullCount As Integer
        ''' <summary>
        ''' One collection serves the object's whole life, and each GetFeed clears and refills it in
        ''' place, so a reference taken earlier sees the new entries.
        ''' </summary>
        Private _Entries As New AtomFeedEntryCollection

        Public Class AtomFeedEntry
            ''' <summary>
            ''' Text members start empty, so an element missing from the feed leaves an empty
            ''' string, never Nothing.
            ''' </summary>
            Public Id As String = String.Empty
            Public Subject As String = String.Empty
            Public Summary As String = String.Empty
            Public Received As Date
            Public FromName As String = String.Empty
            Public FromEmail As String = String.Empty
        End Class

        Public Class AtomFeedEntryCollection
            Inherits System.Collections.ObjectModel.Collection(Of AtomFeedEntry)
        End Class

        Public Sub New(ByVal Username As String, ByVal Password As String)
            _Username = Username
            _Password = Password
        End Sub

        ''' <summary>
        ''' The number of unread conversations, which can be more than the entries the feed lists.
        ''' </summary>
        Public ReadOnly Property FullCount() As Integer
            Get
                ' Zero until a GetFeed call succeeds.
                Return _FullCount
            End Get
        End Property

        Public ReadOnly Property Entries() As AtomFeedEntryCollection
            Get
                Return _Entries
            End Get
        End Property

        ''' <summary>
        ''' Fetches and parses the feed. A refused login, an unreachable server or a malformed feed
        ''' throws.
        ''' </summary>
        Public Sub GetFeed()
            Dim Request As HttpWebRequest = CType(WebRequest.Create(FEED_URL), HttpWebRequest)
            ' The credential is sent when the server asks for authentication, and a rejection
            ' comes out of GetResponse as a WebException.
            Request.Credentials = New NetworkCredential(_Username, _Password)
            Dim Doc As New XmlDocument
            Using Response As WebResponse = Request.GetResponse()
                Doc.Load(Response.GetResponseStream())
            End Using

            ' The feed's elements sit in the Atom namespace, and an XPath name without a prefix
            ' only matches elements in no namespace, so every path uses the "a" prefix bound here.
            Dim ns As New XmlNamespaceManager(Doc.NameTable)
            ns.AddNamespace("a", ATOM_NAMESPACE)
            ' A missing fullcount element or non-numeric text throws here, before _Entries is
            ' cleared, so the previous entries stay.
            _FullCount = CInt(Doc.SelectSingleNode("/a:feed/a:fullcount", ns).InnerText)
            _Entries.Clear()
            For Each Node As XmlNode In Doc.SelectNodes("/a:feed/a:entry", ns)
                Dim Entry As New AtomFeedEntry
                Entry.Id = NodeText(Node, "a:id", ns)
                Entry.Subject = NodeText(Node, "a:title", ns)
                Entry.Summary = NodeText(Node, "a:summary", ns)
                ' Local mode turns the timestamp into local time, so "09:30:00Z" read on a machine
                ' at UTC+1 gives 10:30.
                Entry.Received = XmlConvert.ToDateTime(NodeText(Node, "a:issued", ns), XmlDateTimeSerializationMode.Local)
                ' Nested paths reach the name and email inside each entry's author element.
                Entry.FromName = NodeText(Node, "a:author/a:name", ns)
                Entry.FromEmail = NodeText(Node, "a:author/a:email", ns)
                _Entries.Add(Entry)
            Next
        End Sub

        ''' <summary>
        ''' InnerText joins all text below the node, and a node that is not found gives an empty
        ''' string.
        ''' </summary>
        Private Shared Function NodeText(ByVal Parent As XmlNode, ByVal XPath As String, ByVal ns As XmlNamespaceManager) As String
            Dim Node As XmlNode = Parent.SelectSingleNode(XPath, ns)
            If Node Is Nothing Then Return String.Empty
            Return Node.InnerText
        End Function
    End Class
End Namespace
