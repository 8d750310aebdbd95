''' <summary>
''' Holds the Gmail page templates and registry paths, and opens pages in a browser. OpenUrl
''' launches the browser named under the app's registry key and falls back to the system default on
''' a blank setting or any error. Mailto and OpenMailbox build the page address and hand it to
''' OpenUrl.
''' </summary>
Module Constants
    Public Const INBOX_URL As String = "http://mail.google.com/mail/"
    Public Const SEARCH_URL As String = "http://mail.google.com/mail/?search=query&view=tl&start=0&init=1&fs=1&q={0}"
    Public Const COMPOSE_URL As String = "https://mail.google.com/mail/?ui=1&view=cm&fs=1&tf=1&to={0}"
    Public Const DORNENIA_URL As String = "http://updates.example"
    Public Const FAMFAMFAM_URL As String = "http://www.famfamfam.com"
    Public Const APP_REGISTRY_KEY As String = "HKEY_CURRENT_USER\Software\EVRARO Teknikk\EVRARO Gmail"
    Public Const COMPANY_REGISTRY_KEY As String = "HKEY_CURRENT_USER\Software\EVRARO Teknikk"
    Public Sub OpenUrl(ByVal sURL As String)
        Dim AppName As String = String.Empty
        Dim BrowserExecutable As String = String.Empty
        Try
            ' The Browser value names a subkey under StartMenuInternet, whose open command's
            ' default value is taken as the program to run; an empty command makes Process.Start
            ' throw, which lands in the fallback.
            AppName = CStr(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "Browser", String.Empty))
            If AppName <> String.Empty Then
                BrowserExecutable = CStr(My.Computer.Registry.GetValue( _
                  String.Format("HKEY_LOCAL_MACHINE\SOFTWARE\Clients\StartMenuInternet\{0}\shell\open\command", AppName), "", String.Empty))
            Else
                OpenUrlInDefaultBrowser(sURL)
                Exit Sub
            End If
            ' The URL goes as one quoted argument, with inner quotes turned into %22 so they
            ' cannot end the argument early.
            System.Diagnostics.Process.Start(BrowserExecutable, """" & Replace(sURL, """", "%22") & """")
        Catch ex As Exception
            OpenUrlInDefaultBrowser(sURL)
        End Try
    End Sub
    Public Sub OpenUrlInDefaultBrowser(ByVal sURL As String)
        Try
            System.Diagnostics.Process.Start(sURL)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub Mailto(ByVal sMailAddr As String)
        Dim MAILTO_STRING As String = "mailto:"
        ' InStr gives a 1-based position or 0, so any position counts as found; only the first
        ' occurrence is removed, whatever its case.
        If InStr(LCase(sMailAddr), MAILTO_STRING) Then
            Dim index As Integer = LCase(sMailAddr).IndexOf(MAILTO_STRING)
            sMailAddr = sMailAddr.Remove(index, MAILTO_STRING.Length)
        End If

        ' A link's header fields (after "?") go on as fields of their own, the subject as "su". The
        ' address and each value are decoded from the link and encoded again for the query.
        Dim Fields As String = String.Empty
        Dim QueryStart As Integer = sMailAddr.IndexOf("?")
        If QueryStart >= 0 Then
            For Each Field As String In sMailAddr.Substring(QueryStart + 1).Split("&"c)
                ' Splitting into at most two parts keeps any later "=" inside the value; a field
                ' with no "=" is dropped.
                Dim Pair As String() = Field.Split(New Char() {"="c}, 2)
                If Pair.Length = 2 Then
                    If LCase(Pair(0)) = "subject" Then Pair(0) = "su"
                    Fields &= "&" & System.Web.HttpUtility.UrlEncode(LCase(Pair(0))) & "=" & System.Web.HttpUtility.UrlEncode(Uri.UnescapeDataString(Pair(1)))
                End If
            Next
            sMailAddr = sMailAddr.Remove(QueryStart)
        End If

        ' Example: "mailto:a%40b.com?subject=Hi%20there" gives to=a%40b.com followed by
        ' &su=Hi+there.
        Dim ComposeNewMessageUrl As String = String.Format(COMPOSE_URL, System.Web.HttpUtility.UrlEncode(Uri.UnescapeDataString(sMailAddr))) & Fields
        OpenUrl(ComposeNewMessageUrl)
    End Sub
    Public Sub OpenMailbox()
        Dim InboxUrl As String = String.Empty
        Try
            Dim InboxUrlType As String = CStr(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "InboxUrlType", "default"))
            ' Only a value of custom, in any case, together with a non-blank InboxUrl replaces the
            ' default; a registry error also falls back to it.
            If LCase(InboxUrlType) = "custom" Then
                InboxUrl = CStr(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "InboxUrl", String.Empty))
                If InboxUrl.Trim = "" Then InboxUrl = INBOX_URL
            Else
                InboxUrl = INBOX_URL
            End If
        Catch ex As Exception
            InboxUrl = INBOX_URL
        End Try
        OpenUrl(InboxUrl)
    End Sub
End Module
