''' <summary>
''' Holds every user-visible text of the program as public string fields whose initialisers are the
''' English texts, so a new instance is the built-in English language. Load reads a translated set
''' from an XML file through xml_access and Save writes one; both turn failures into defaults or
''' False instead of throwing. Strings containing {0}, {1} or {2} are composite-format templates
''' whose placeholders a translation has to keep.
''' </summary>
Public Class DorneNiaLanguage
    ''' <summary>
    ''' Name and file version of the language set; the defaults describe the built-in English texts.
    ''' </summary>
    Public LanguageName As String = "English"
    Public LanguageFileVersion As String = "1.0"

    '   OPTIONS DIALOG

    Public Options_Title As String = "Options"
    Public Options_SetDefaultButton As String = "Set {0} as default mailto handler"
    ''' <summary>
    ''' Two placeholders: {0} on the first line, {1} after the line break.
    ''' </summary>
    Public Options_MsgMailtoFailed As String = "{0} could not be set as default mailto handler." & vbNewLine & "{1}"
    Public Options_IntervalGroup As String = "Interval"
    Public Options_IntervalInfo As String = "Set how often {0} should check your inbox for new conversations."
    ''' <summary>
    ''' Minutes and MinutesPlural form a singular and plural pair, as do the two unread-conversation
    ''' tooltips below.
    ''' </summary>
    Public Options_Minutes As String = "minute."
    Public Options_MinutesPlural As String = "minutes."
    Public Options_WebBrowserGroup As String = "Web browser"
    ''' <summary>
    ''' These texts name the product in full rather than through a placeholder, so they stay as
    ''' written unless a translation changes them.
    ''' </summary>
    Public Options_BrowserInfo As String = "Please choose which web browser you would like EVRARO Gmail to use when displaying your inbox."
    Public Options_DefaultBrowser As String = "(System default)"
    Public Options_LanguageGroup As String = "Language"
    Public Options_LanguageInfo As String = "Select the language for {0}."
    Public Options_OkButton As String = "OK"
    Public Options_CancelButton As String = "Cancel"

    '   Options tabpage titles
    Public Options_TabGeneral As String = "General"
    Public Options_TabEvents As String = "Events"
    Public Options_TabAdvanced As String = "Advanced"

    Public Options_NewMessageGroup As String = "New message"
    Public Options_OptDoNothing As String = "Do nothing"
    Public Options_OptSystemBeep As String = "Play system beep"
    Public Options_OptSoundFile As String = "Play sound file"
    Public Options_DlgSelectSoundFile As String = "Select sound file"
    Public Options_DlgSoundFiles As String = "Sound files"
    Public Options_MsgNonexistingSound As String = "The selected sound file does not exist." & vbNewLine & "No sound will be played."
    Public Options_InboxUrlGroup As String = "Inbox URL"
    Public Options_InboxUrlInfo As String = "You may select a custom url you want EVRARO Gmail to use when opening your inbox."
    Public Options_InboxUrlDefault As String = "Default"
    Public Options_InboxUrlCustom As String = "Custom"
    Public Options_CheckForUpdates As String = "Automaticly check for new versions of EVRARO Gmail."

    '   MAIN FORM CONTEXT-MENUE

    Public Menu_ViewInbox As String = "View Inbox"
    Public Menu_ComposeMail As String = "Compose Mail"
    Public Menu_CheckMailNow As String = "Check Mail Now"
    Public Menu_TellMeAgain As String = "Tell me Again..."
    Public Menu_Options As String = "Options"
    Public Menu_ChangeAccount As String = "Change account..."
    Public Menu_About As String = "About..."
    Public Menu_Exit As String = "Exit"
    Public Menu_SearchMail As String = "Search Mail"
    Public Menu_NewVersionAvailable As String = "New version available"

    '   MAIN FORM NOTIFY-ICON TOOLTIP

    Public IconTip_CheckingMail As String = "Checking mail..."
    Public IconTip_CannotConnectToMailbox As String = "Cannot connect to your mailbox."
    Public IconTip_Offline As String = "Offline"
    Public IconTip_UnreadMessages As String = "You have {0} unread conversation"
    Public IconTip_UnreadMessagesPlural As String = "You have {0} unread conversations"
    Public IconTip_NoUnreadMail As String = "No unread mail"

    '   MAIN FORM BALLOON NOTIFIER

    Public Notifier_MsgNumberOfTotalTimeStamp As String = "{0} of {1} - {2}"
    Public Notifier_AboutVersion As String = "Version {0}"
    ''' <summary>
    ''' NewVersionInfo takes one value as {0}.
    ''' </summary>
    Public Notifier_NewVersion As String = "New version!"
    Public Notifier_NewVersionInfo As String = "A new version of {0} is available, click the link below to open the download page."
    Public Notifier_DownloadNowLink As String = "Download now!"

    '   LOGIN DIALOG (SCL)

    Public Login_Title As String = "Log in to your Gmail account"

    ''' <summary>
    ''' Same contract as AppVersion.Load: a path without a name part returns English defaults and
    ''' leaves LoadError as the caller set it, and any exception returns defaults with LoadError
    ''' True, so callers never see a throw.
    ''' </summary>
    Public Shared Function Load(ByVal ConfigFileName As String, Optional ByRef LoadError As Boolean = False) As DorneNiaLanguage
        Try
            If System.IO.Path.GetFileNameWithoutExtension(ConfigFileName) = "" Then
                Return New DorneNiaLanguage
            End If

            LoadError = False
            Return xml_access.XMLDeserializeObject(ConfigFileName, GetType(DorneNiaLanguage))
        Catch ex As Exception
            LoadError = True
            Return New DorneNiaLanguage

        End Try
    End Function

    ''' <summary>
    ''' Passes this instance to xml_access; any exception becomes False.
    ''' </summary>
    Public Function Save(ByVal ConfigFileName As String) As Boolean
        Try
            xml_access.XMLSerializeObject(ConfigFileName, Me, GetType(DorneNiaLanguage))
            Return True
        Catch
            Return False
        End Try
    End Function
End Class
