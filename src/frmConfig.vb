' Builds and runs the options form, which keeps its settings in the registry under
' APP_REGISTRY_KEY. The Load handler applies the current language strings, fills the language and
' browser lists, then reads each stored value into its control. btnOk_Click writes the controls
' back, each in its own Try so one failed write does not stop the rest. A separate button
' registers this executable as the mailto handler under HKEY_CLASSES_ROOT, and CheckMailtoStatus
' decides whether that button starts enabled.
Imports Microsoft.Win32
Imports System.IO

Public Class frmConfig

    Private Const REG_AUTORUN_KEY = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
    Private Const REG_AUTORUN_VAL = "DorneNia"
    Private Const DEFAULT_BROWSER = "#DEFAULT_BROWSER#"
    Private Const DEFAULT_LANGUAGE = "#DEFAULT_LANGUAGE#"

    ''' <summary>
    ''' Stored as an integer under "NewMessageEvent", so these numbers must stay stable across
    ''' releases.
    ''' </summary>
    Public Enum NewMessageAction
        DoNothing = 0
        SystemBeep = 1
        SoundFile = 2
    End Enum

    ''' <summary>
    ''' LoadStrings runs first because the default browser item takes its caption from the current
    ''' language.
    ''' </summary>
    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStrings()
        GetLanguageFiles()

        Dim Browsers() As String
        Dim hkeyBrowsers As RegistryKey
        hkeyBrowsers = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Clients\StartMenuInternet", False)
        Browsers = hkeyBrowsers.GetSubKeyNames
        hkeyBrowsers.Close()
        cbbBrowsers.Items.Clear()
        ' The default entry comes first, so index 0 is the fallback selection below.
        cbbBrowsers.Items.Add(New ComboItem(Language.LanguageStrings.Options_DefaultBrowser, DEFAULT_BROWSER))

        Dim actProg As String
        For Each browser As String In Browsers
            Dim mainKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Clients\StartMenuInternet\" + browser
            Try
                Dim CBItem As New ComboItem
                CBItem.Text = My.Computer.Registry.GetValue(mainKey, "", String.Empty)
                CBItem.Tag = browser
                ' A browser whose key has no default value gets no display name and is left out.
                If Not CBItem.Text = String.Empty Then
                    cbbBrowsers.Items.Add(CBItem)
                End If
            Catch ex As Exception
            End Try
        Next

        ' An empty stored value matches no Tag: DEFAULT_BROWSER is not empty, and each subkey name
        ' is a real browser key. Index 0, the default entry, then stays selected, which matches
        ' how btnOk_Click saves that choice.
        actProg = My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "Browser", String.Empty)
        cbbBrowsers.SelectedIndex = 0
        For Each CBItem As ComboItem In cbbBrowsers.Items
            If CBItem.Tag = actProg Then
                cbbBrowsers.SelectedItem = CBItem
                Exit For
            End If
        Next

        Try
            numInterval.Value = CInt(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "Interval", "3"))
        Catch ex As Exception
        End Try

        ' The button is disabled when the mailto handler already points at this executable.
        btnMailto.Enabled = IIf(CheckMailtoStatus, False, True)

        Dim action As Integer = NewMessageAction.SystemBeep
        Try
            ' An unknown stored number, such as 7, falls to Case Else and selects the system beep.
            ' If the conversion throws, the Select is skipped and no button is set here.
            action = CInt(My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "NewMessageEvent", NewMessageAction.SystemBeep))
            Select Case action
                Case NewMessageAction.DoNothing
                    rbDoNothing.Checked = True
                Case NewMessageAction.SoundFile
                    rbSoundFile.Checked = True
                Case Else
                    rbSystemBeep.Checked = True
            End Select
        Catch ex As Exception
        End Try

        Try
            txtSoundFile.Text = My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "NewMessageSound", String.Empty)
        Catch ex As Exception
        End Try

        Try
            Dim inboxUrlType As String = My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "InboxUrlType", "default")
            If LCase(inboxUrlType) = "custom" Then
                rbCustomInboxUrl.Checked = True
            Else
                rbDefaultInboxUrl.Checked = True
            End If
            txtInboxUrl.Text = My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "InboxUrl", String.Empty)
        Catch ex As Exception
        End Try

        Try
            Dim ChkVal As String = My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "Check4Updates", "true")
            ' Only "false", in any case, clears the box. "no", "0" or an empty value all leave it
            ' checked.
            chkNewVersion.Checked = IIf(ChkVal.ToLower = "false", False, True)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnMailto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMailto.Click
        Try
            ' Writing under HKEY_CLASSES_ROOT usually needs administrator rights. Without them the
            ' first call throws and the Catch reports it.
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\mailto", "", "URL:MailTo Protocol", RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\mailto", "EditFlags", New Byte() {2, 0, 0, 0}, RegistryValueKind.Binary)
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\mailto", "URL Protocol", "", RegistryValueKind.String)
            ' The quoted "%1" passes the whole mailto URL as a single argument after "-mailto".
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\mailto\shell\open\command", "", """" + Application.ExecutablePath + """ -mailto ""%1""")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\mailto\DefaultIcon", "", """" + Application.ExecutablePath + """")
            btnMailto.Enabled = False
        Catch ex As Exception
            ' A failure, such as a user without the rights to write these keys, is shown.
            MessageBox.Show(String.Format(Language.LanguageStrings.Options_MsgMailtoFailed, My.Application.Info.Title, ex.Message), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Function CheckMailtoStatus() As Boolean
        Try

            ' Missing values fall back to placeholder text that can never equal the expected
            ' strings. For example, an absent "URL Protocol" gives "***", not "", so the check
            ' fails.
            Dim mt_val As String = LCase(My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\mailto", "", "***"))
            Dim mt_urlp As String = LCase(My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\mailto", "URL Protocol", "***"))
            Dim mt_cmd As String = LCase(My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\mailto\shell\open\command", "", "**"))
            Dim mt_ico As String = LCase(My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\mailto\DefaultIcon", "", "***"))
            ' Both sides are lowercased, so a path that differs only in letter case still counts
            ' as registered.
            If mt_val = LCase("URL:MailTo Protocol") And mt_urlp = "" And mt_cmd = LCase("""" + Application.ExecutablePath + """ -mailto ""%1""") And mt_ico = LCase("""" + Application.ExecutablePath + """") Then Return True

            Return False

        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' The default browser is saved as an empty string, which the Load handler reads back
            ' as "select index 0".
            If cbbBrowsers.SelectedItem.Tag = DEFAULT_BROWSER Then
                My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Browser", String.Empty, RegistryValueKind.String)
            Else
                My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Browser", cbbBrowsers.SelectedItem.Tag, RegistryValueKind.String)
            End If
        Catch ex As Exception
        End Try

        ' grpLanguage is disabled when GetLanguageFiles failed, so there is then no valid
        ' selection to save.
        If grpLanguage.Enabled Then
            Try
                If cbbLanguage.SelectedItem.Tag = DEFAULT_LANGUAGE Then
                    My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Language", String.Empty, RegistryValueKind.String)
                Else
                    My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Language", cbbLanguage.SelectedItem.Tag, RegistryValueKind.String)
                End If
                ' Runs only after the new Language value is stored.
                Call Language.LoadCurrentLanguage()
            Catch ex As Exception
            End Try
        End If

        Try
            My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Interval", CStr(numInterval.Value), RegistryValueKind.String)
        Catch ex As Exception
        End Try

        Try
            Dim action As Integer
            If rbDoNothing.Checked Then
                action = NewMessageAction.DoNothing
            ElseIf rbSoundFile.Checked Then
                action = NewMessageAction.SoundFile
                ' A missing sound file only shows a notice and keeps the previous
                ' "NewMessageSound" value. The action is still saved as SoundFile below.
                If Not File.Exists(txtSoundFile.Text) Then
                    MessageBox.Show(Language.LanguageStrings.Options_MsgNonexistingSound, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "NewMessageSound", txtSoundFile.Text, RegistryValueKind.String)
                End If
            Else
                action = NewMessageAction.SystemBeep
            End If
            My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "NewMessageEvent", action)
        Catch ex As Exception
        End Try

        Try
            Dim inboxUrlType As String = "default"
            ' Custom is stored only with non-blank text. A blank custom entry is saved as
            ' "default", and the old "InboxUrl" value is left untouched.
            If rbCustomInboxUrl.Checked And Not txtInboxUrl.Text.Trim = "" Then
                inboxUrlType = "custom"
                My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "InboxUrl", txtInboxUrl.Text)
            End If
            My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "InboxUrlType", inboxUrlType)
        Catch ex As Exception
        End Try

        Try
            Dim updAct As String = IIf(chkNewVersion.Checked, "true", "false")
            My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Check4Updates", updAct)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub numInterval_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numInterval.ValueChanged
        ' Picks the label form from the value, e.g. 1 gives Options_Minutes and 2 gives
        ' Options_MinutesPlural.
        If numInterval.Value > 1 Then
            lblMinutes.Text = Language.LanguageStrings.Options_MinutesPlural
        Else
            lblMinutes.Text = Language.LanguageStrings.Options_Minutes
        End If
    End Sub

    Private Sub LoadStrings()
        Me.Text = My.Application.Info.Title + " " + Language.LanguageStrings.Options_Title
        btnMailto.Text = String.Format(Language.LanguageStrings.Options_SetDefaultButton, My.Application.Info.Title)
        grpInterval.Text = Language.LanguageStrings.Options_IntervalGroup
        lblInterval.Text = String.Format(Language.LanguageStrings.Options_IntervalInfo, My.Application.Info.Title)
        grpBrowsers.Text = Language.LanguageStrings.Options_WebBrowserGroup
        lblBrowser.Text = Language.LanguageStrings.Options_BrowserInfo
        btnOk.Text = Language.LanguageStrings.Options_OkButton
        btnCancel.Text = Language.LanguageStrings.Options_CancelButton
        grpLanguage.Text = Language.LanguageStrings.Options_LanguageGroup
        lblLanguage.Text = String.Format(Language.LanguageStrings.Options_LanguageInfo, My.Application.Info.Title)
        tpGeneral.Text = Language.LanguageStrings.Options_TabGeneral
        tpEvents.Text = Language.LanguageStrings.Options_TabEvents
        grpNewMessage.Text = Language.LanguageStrings.Options_NewMessageGroup
        rbDoNothing.Text = Language.LanguageStrings.Options_OptDoNothing
        rbSoundFile.Text = Language.LanguageStrings.Options_OptSoundFile
        rbSystemBeep.Text = Language.LanguageStrings.Options_OptSystemBeep
        tpAdvanced.Text = Language.LanguageStrings.Options_TabAdvanced
        grpInboxUrl.Text = Language.LanguageStrings.Options_InboxUrlGroup
        chkNewVersion.Text = Language.LanguageStrings.Options_CheckForUpdates
        rbCustomInboxUrl.Text = Language.LanguageStrings.Options_InboxUrlCustom
        rbDefaultInboxUrl.Text = Language.LanguageStrings.Options_InboxUrlDefault
        lblInboxUrlInfo.Text = Language.LanguageStrings.Options_InboxUrlInfo

        ' Called directly because the Load handler may set numInterval to the value it already
        ' holds, which raises no ValueChanged. The label would then keep its designer text.
        numInterval_ValueChanged(numInterval, EventArgs.Empty)
    End Sub

    Private Sub GetLanguageFiles()
        Dim foundError As Boolean
        cbbLanguage.Items.Clear()

        Try
            ' Throws if the Language folder is missing. The Catch then disables the whole group
            ' and leaves the list empty.
            Dim files As String() = Directory.GetFiles(My.Application.Info.DirectoryPath + "\Language", "*.lng")

            cbbLanguage.Items.Add(New ComboItem("(Default - English)", DEFAULT_LANGUAGE))
            cbbLanguage.SelectedIndex = 0

            For Each _file As String In files
                ' foundError is passed in and read back after each call. Only files whose load
                ' left it False are listed.
                Dim lng As DorneNiaLanguage = DorneNiaLanguage.Load(_file, foundError)

                If Not foundError Then
                    ' The Tag is just the file name, which is the form saved under "Language" and
                    ' matched below.
                    cbbLanguage.Items.Add(New ComboItem(lng.LanguageName, Path.GetFileName(_file)))
                End If
            Next

            Dim actLang As String = My.Computer.Registry.GetValue(APP_REGISTRY_KEY, "Language", String.Empty)
            ' An empty stored value keeps index 0, the built-in English entry.
            If actLang <> String.Empty Then
                For Each CBItem As ComboItem In cbbLanguage.Items
                    If CBItem.Tag = actLang Then
                        cbbLanguage.SelectedItem = CBItem
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            grpLanguage.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons, so the sound controls follow rbSoundFile
    ''' whichever button changed.
    ''' </summary>
    Private Sub rbDoNothing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSoundFile.CheckedChanged, rbSystemBeep.CheckedChanged, rbDoNothing.CheckedChanged
        txtSoundFile.Enabled = rbSoundFile.Checked
        btnBrowseSound.Enabled = txtSoundFile.Enabled
    End Sub

    Private Sub btnBrowseSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseSound.Click
        Dim ofd As New OpenFileDialog()
        With ofd
            .Title = Language.LanguageStrings.Options_DlgSelectSoundFile
            ' The filter lists only .wav files.
            .Filter = Language.LanguageStrings.Options_DlgSoundFiles + "|*.wav"
        End With

        If ofd.ShowDialog = DialogResult.OK Then
            txtSoundFile.Text = ofd.FileName
        End If
        ofd.Dispose()
    End Sub

    Private Sub tpGeneral_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tpGeneral.MouseClick
        ' A disabled button does not receive mouse clicks, so clicks inside its bounds reach the
        ' tab page instead. This lets the user re-enable the button and register the handler
        ' again.
        If e.X > btnMailto.Left And e.Y > btnMailto.Top And e.Y < btnMailto.Top + btnMailto.Height And e.X < btnMailto.Left + btnMailto.Width And btnMailto.Enabled = False Then
            btnMailto.Enabled = True
        End If
    End Sub

    Private Sub rbInboxUrl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCustomInboxUrl.CheckedChanged, rbDefaultInboxUrl.CheckedChanged
        If rbCustomInboxUrl.Checked Then
            txtInboxUrl.Enabled = True
        Else
            txtInboxUrl.Enabled = False
        End If
    End Sub

    Private Sub txtInboxUrl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInboxUrl.Leave
        If Not txtInboxUrl.Text.Trim = "" And Not Mid(LCase(txtInboxUrl.Text.Trim), 1, 7) = "http://" And Not Mid(LCase(txtInboxUrl.Text.Trim), 1, 8) = "https://" Then
            txtInboxUrl.Text = txtInboxUrl.Text.Insert(0, "http://")
        End If
    End Sub

End Class
