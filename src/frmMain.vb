Imports System.Web

''' <summary>
''' Mail checks run on the UI thread, started by tmrCheckMail's ticks or by menu items, and
''' tmrVersionCheck only polls whether the version check has finished.
''' </summary>
Public Class frmMain

    Private Enum TrayState
        Checking
        Unread
        NoUnread
        CannotConnect
        Offline
    End Enum

    ''' <summary>
    ''' Kept so LoadStrings can redraw the current state in a newly loaded language.
    ''' </summary>
    Private CurrTrayState As TrayState = TrayState.NoUnread
    Private Account As Creds

    ''' <summary>
    ''' The entries and full count of the last good check. Tell me Again shows them, and an entry
    ''' whose id is not among them is new mail.
    ''' </summary>
    Private LastEntries As New GmailAtomFeed.AtomFeedEntryCollection
    ''' <summary>
    ''' Zero until the first good check, and a failed check leaves both fields as they were.
    ''' </summary>
    Private LastFullCount As Integer

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStrings()
        Account = Credentials.GetLogin()

        Try
            Dim ChkVal As String = CStr(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "Check4Updates", "true"))
            ' Only "false", in any letter case, turns update checks off, as in frmConfig.
            If ChkVal.ToLower <> "false" Then
                VersionCheck.StartVersionCheck()
                ' tmrVersionCheck_Tick then polls until VersionCheckDone is set.
                tmrVersionCheck.Start()
            End If
        Catch ex As Exception
        End Try

        ' The first check finds LastEntries empty, so every unread entry counts as new and the
        ' sound and popup come at startup.
        CheckMail(True)
    End Sub

    ''' <summary>
    ''' The form only carries the tray icon, so it is hidden as soon as it is first shown.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Hide()
    End Sub

    Private Sub LoadStrings()
        tsmiViewInbox.Text = Language.LanguageStrings.Menu_ViewInbox
        tsmiComposeMail.Text = Language.LanguageStrings.Menu_ComposeMail
        tsmiSearchMail.Text = Language.LanguageStrings.Menu_SearchMail
        tsmiCheckMailNow.Text = Language.LanguageStrings.Menu_CheckMailNow
        tsmiTellMeAgain.Text = Language.LanguageStrings.Menu_TellMeAgain
        tsmiOptions.Text = Language.LanguageStrings.Menu_Options
        tsmiChangeAccount.Text = Language.LanguageStrings.Menu_ChangeAccount
        tsmiAbout.Text = Language.LanguageStrings.Menu_About
        tsmiNewVersion.Text = Language.LanguageStrings.Menu_NewVersionAvailable
        tsmiExit.Text = Language.LanguageStrings.Menu_Exit
        ' Reapplies the current state so the tooltip also takes the new language.
        SetTrayState(CurrTrayState)
    End Sub

    Private Sub SetTrayState(ByVal State As TrayState)
        CurrTrayState = State
        Select Case State
            Case TrayState.Checking
                niTray.Icon = My.Resources.ico_email_go
                niTray.Text = Language.LanguageStrings.IconTip_CheckingMail
            Case TrayState.Unread
                niTray.Icon = My.Resources.ico_email
                ' A count of exactly one takes the singular text, and a count of 3 goes into the
                ' plural format. CheckNow never sets this state for 0.
                If LastFullCount = 1 Then
                    niTray.Text = String.Format(Language.LanguageStrings.IconTip_UnreadMessages, LastFullCount)
                Else
                    niTray.Text = String.Format(Language.LanguageStrings.IconTip_UnreadMessagesPlural, LastFullCount)
                End If
            Case TrayState.NoUnread
                niTray.Icon = My.Resources.ico_gmail
                niTray.Text = Language.LanguageStrings.IconTip_NoUnreadMail
            Case TrayState.CannotConnect
                niTray.Icon = My.Resources.ico_email_error
                niTray.Text = Language.LanguageStrings.IconTip_CannotConnectToMailbox
            Case TrayState.Offline
                niTray.Icon = My.Resources.ico_email_disconn
                niTray.Text = Language.LanguageStrings.IconTip_Offline
        End Select
    End Sub

    ''' <summary>
    ''' True checks now and then every "Interval" minutes. False stops checking and shows the
    ''' offline state.
    ''' </summary>
    Public Sub CheckMail(ByVal Enable As Boolean)
        ' Stopping first makes the period count from now, so a manual check is not followed by a
        ' tick moments later.
        tmrCheckMail.Stop()
        If Enable Then
            ' Converts minutes to milliseconds, so an Interval of 3 gives 180000.
            tmrCheckMail.Interval = GetInterval() * 60000
            CheckNow()
            tmrCheckMail.Start()
        Else
            SetTrayState(TrayState.Offline)
        End If
    End Sub

    Private Function GetInterval() As Integer
        Try
            ' The registry may hold a number or text, and CInt takes both. A value it cannot
            ' convert falls back to 3.
            Return CInt(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "Interval", "3"))
        Catch ex As Exception
            Return 3
        End Try
    End Function

    Private Sub CheckNow()
        ' Offline skips the request and keeps the last entries for the next comparison.
        If Not CommonFunctions.IsConnectionAvailable Then
            SetTrayState(TrayState.Offline)
            Exit Sub
        End If

        SetTrayState(TrayState.Checking)
        Dim Feed As New GmailAtomFeed(Account.Username, Account.Password)
        Try
            Feed.GetFeed()
        Catch ex As Exception
            ' LastEntries stays as it was, so mail that arrived meanwhile still counts as new at
            ' the next good check.
            SetTrayState(TrayState.CannotConnect)
            Exit Sub
        End Try

        Dim NewEntries As New GmailAtomFeed.AtomFeedEntryCollection
        For Each Entry As GmailAtomFeed.AtomFeedEntry In Feed.Entries
            ' For example, last ids {1, 2} and fetched ids {2, 3} give NewEntries {3}. A message
            ' that has left the feed simply drops out.
            If Not LastEntries.Any(Function(Old) Old.Id = Entry.Id) Then NewEntries.Add(Entry)
        Next
        ' The new state is kept only now, because the comparison above needed the old one.
        LastEntries = Feed.Entries
        LastFullCount = Feed.FullCount
        ' The state is Unread whenever the full count is positive, even when the feed lists fewer
        ' entries.
        SetTrayState(IIf(LastFullCount > 0, TrayState.Unread, TrayState.NoUnread))

        ' The popup gets only the new entries, but the full unread count as TotalCount.
        If NewEntries.Count > 0 Then
            NewMessageAlert()
            ' The sound plays even over a full-screen window; only the popup is held back.
            If Not WinApi.IsFullscreen() Then ShowEntriesPopup(NewEntries, LastFullCount)
        End If
    End Sub

    Private Sub NewMessageAlert()
        Try
            ' A missing value means the system beep, and any value other than the two named here
            ' also beeps. An error such as non-numeric text drops the alert silently.
            Select Case CInt(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "NewMessageEvent", frmConfig.NewMessageAction.SystemBeep))
                Case frmConfig.NewMessageAction.DoNothing
                Case frmConfig.NewMessageAction.SoundFile
                    Dim SoundFile As String = CStr(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "NewMessageSound", String.Empty))
                    ' A missing sound file plays nothing instead of falling back to the beep.
                    If System.IO.File.Exists(SoundFile) Then My.Computer.Audio.Play(SoundFile, AudioPlayMode.Background)
                Case Else
                    WinApi.Beep(800, 200)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowEntriesPopup(ByVal Entries As GmailAtomFeed.AtomFeedEntryCollection, ByVal TotalCount As Integer)
        Dim Popup As New frmPopup(frmPopup.FormActions.NewMessages)
        Popup.Show()
        Popup.ShowEntries(Entries, TotalCount)
    End Sub

    ''' <summary>
    ''' The menu item stays once a new version is known. The popup opens only the first time.
    ''' </summary>
    Public Sub ShowNewVersionInfo()
        If Not VersionCheck.NewVersionAvailable Then Exit Sub
        tsmiNewVersion.Visible = True
        If Not VersionCheck.UserMessageShown Then
            ' The flag is set before the popup opens, so any later call only keeps the menu item
            ' visible.
            VersionCheck.UserMessageShown = True
            Call New frmPopup(frmPopup.FormActions.NewVersion).Show()
        End If
    End Sub

    Private Sub tmrVersionCheck_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrVersionCheck.Tick
        If VersionCheck.VersionCheckDone Then
            ' Stopping here means the version result is handled once.
            tmrVersionCheck.Stop()
            ShowNewVersionInfo()
        End If
    End Sub

    Private Sub tmrCheckMail_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCheckMail.Tick
        CheckNow()
    End Sub

    Private Sub tsmiViewInbox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiViewInbox.Click
        Constants.OpenMailbox()
    End Sub

    Private Sub tsmiComposeMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiComposeMail.Click
        Constants.Mailto(String.Empty)
    End Sub

    ''' <summary>
    ''' Enter in the text box, or a click on the item, searches for the words typed there. Blank
    ''' words open nothing.
    ''' </summary>
    Private Sub tsmiSearchMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSearchMail.Click
        ' Blank or all-space text does nothing and leaves the menu open.
        If tstbSearch.Text.Trim = String.Empty Then Exit Sub
        ' The trimmed words are URL-encoded before going into SEARCH_URL, so "a & b" becomes
        ' "a+%26+b".
        Constants.OpenUrl(String.Format(SEARCH_URL, HttpUtility.UrlEncode(tstbSearch.Text.Trim)))
        cmsTray.Close()
    End Sub

    Private Sub tstbSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tstbSearch.KeyDown
        ' Enter runs the same path as a click, including the blank check.
        If e.KeyCode = Keys.Enter Then tsmiSearchMail.PerformClick()
    End Sub

    Private Sub tsmiCheckMailNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCheckMailNow.Click
        ' This also restarts the timer, so the next automatic check comes a full interval after
        ' this one.
        CheckMail(True)
    End Sub

    Private Sub tsmiTellMeAgain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiTellMeAgain.Click
        ' Shows every entry of the last good check, not only the new ones, and before any good
        ' check the list is empty.
        ShowEntriesPopup(LastEntries, LastFullCount)
    End Sub

    Private Sub tsmiOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiOptions.Click
        Using Options As New frmConfig
            If Options.ShowDialog() = DialogResult.OK Then
                LoadStrings()
                ' This changes only the period, and no check runs now.
                tmrCheckMail.Interval = GetInterval() * 60000
            End If
        End Using
    End Sub

    Private Sub tsmiChangeAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiChangeAccount.Click
        ' GetLogin(True) opens the login dialog even when an account is saved, and the check that
        ' follows compares against the previous account's entries.
        Account = Credentials.GetLogin(True)
        CheckMail(True)
    End Sub

    Private Sub tsmiAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiAbout.Click
        Call New frmPopup(frmPopup.FormActions.About).Show()
    End Sub

    Private Sub tsmiNewVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNewVersion.Click
        Call New frmPopup(frmPopup.FormActions.NewVersion).Show()
    End Sub

    Private Sub tsmiExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiExit.Click
        ' Hiding the icon first removes it from the tray at once instead of leaving it until the
        ' mouse passes over.
        niTray.Visible = False
        Close()
    End Sub

End Class
